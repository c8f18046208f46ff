' ObredexCariForms: the maker's customer forms, written from their callers in ZalmeRix (not a stand-in).
Imports System.Data.SqlClient
Imports ObredexCommon.Obredex.Ekranlar

Namespace ObredexCariForms

    ''' <summary>Customer picker over CARKART.</summary>
    Public Class FrmListCarKart
        Inherits FrmListe

        Public Class IResult
            Public Property CarKod As String
        End Class

        Public Result As New List(Of IResult)

        Public Sub New(formdialog As Boolean)
            MyBase.New("Cari Kartlar", "SELECT CARKOD,CARUNVAN FROM CARKART ORDER BY CARUNVAN", formdialog, False)
        End Sub

        Protected Overrides Sub Sec(satirlar As List(Of DataRow))
            Result = satirlar.Select(Function(r) New IResult With {.CarKod = Deger(r, "CARKOD")}).ToList()
        End Sub
    End Class

    ''' <summary>Customer picker over TBLCASABIT (the other ERP's customer table).</summary>
    Public Class FrmListNCarKart
        Inherits FrmListe

        Public Class IResult
            Public Property CARI_KOD As String
        End Class

        Public Result As New List(Of IResult)

        Public Sub New(formdialog As Boolean)
            MyBase.New("Cari Kartlar", "SELECT CARI_KOD,CARI_ISIM FROM TBLCASABIT ORDER BY CARI_ISIM", formdialog, False)
        End Sub

        Protected Overrides Sub Sec(satirlar As List(Of DataRow))
            Result = satirlar.Select(Function(r) New IResult With {.CARI_KOD = Deger(r, "CARI_KOD")}).ToList()
        End Sub
    End Class

    ''' <summary>Read-only card of a customer (module 2, CARKART) or a lead (module 43, SATKART).</summary>
    Public Class FrmCarKart
        Inherits FrmKart

        Public Sub New(kod As String, modul As Integer)
            If modul = 43 Then
                Yukle("Müşteri Adayı Kartı - " & kod, "SELECT * FROM SATKART WHERE SATKOD=@KOD", New SqlParameter("@KOD", kod))
            Else
                Yukle("Cari Kart - " & kod, "SELECT * FROM CARKART WHERE CARKOD=@KOD", New SqlParameter("@KOD", kod))
            End If
        End Sub
    End Class

End Namespace
