' ObredexCommon: the maker's shared library, written from its callers in ZalmeRix (not a stand-in).
Imports System.ComponentModel
Imports System.Data.SqlClient

Namespace ObredexCommon.Obredex

    Public Class Convert
        ''' <summary>One row per member: ID (its Integer value) and NAME (its Description, else its name).</summary>
        Public Function EnumToDatatable(enumType As Type) As DataTable
            Dim dt As New DataTable
            dt.Columns.Add("ID", GetType(Integer))
            dt.Columns.Add("NAME", GetType(String))
            For Each f In enumType.GetFields(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Static)
                Dim d = CType(Attribute.GetCustomAttribute(f, GetType(DescriptionAttribute)), DescriptionAttribute)
                dt.Rows.Add(System.Convert.ToInt32(f.GetValue(Nothing)), If(d Is Nothing, f.Name, d.Description))
            Next
            Return dt
        End Function

        ''' <summary>The date as SQL text, culture-neutral: yyyyMMdd.</summary>
        Public Function DateToSting(tarih As Date) As String
            Return tarih.ToString("yyyyMMdd")
        End Function
    End Class

End Namespace

Namespace ObredexCommon.Obredex.Yetki

    ''' <summary>The rights of one permission code, read from MasterName..TKULYETKI (YETKIKOD, YETKI).</summary>
    Public Class Controls
        Private ReadOnly yetkiKod As Integer
        Private ReadOnly cmd As SqlCommand

        Public Sub New(yetkiKod As Integer, cmd As SqlCommand)
            Me.yetkiKod = yetkiKod
            Me.cmd = cmd
        End Sub

        ''' <summary>True when the code has the right; otherwise False, with a message when mesajGoster.</summary>
        Public Function PDKS(yetki As Global.ObredexCommon.Obredex.Yetki.PDKS, mesajGoster As Boolean) As Boolean
            Dim sorgu As New SqlCommand("SELECT YETKI FROM " & Islemler.MasterName & "..TKULYETKI WHERE YETKIKOD=@KOD AND YETKI=@YETKI", cmd.Connection)
            sorgu.Parameters.AddWithValue("@KOD", yetkiKod)
            sorgu.Parameters.AddWithValue("@YETKI", CInt(yetki))
            If Data.DataFill.Datatable(sorgu).Rows.Count > 0 Then Return True
            If mesajGoster Then Call New Editors.Messages(Islemler.ApplicationName).Mesaj("Bu işlem için yetkiniz yok.", True)
            Return False
        End Function
    End Class

End Namespace
