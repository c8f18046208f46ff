' ObredexStokForms: the maker's stock forms, written from their callers in ZalmeRix (not a stand-in).
Imports System.Data.SqlClient
Imports ObredexCommon.Obredex.Ekranlar

Namespace ObredexStokForms

    ''' <summary>Stock picker over STKKART.</summary>
    Public Class FrmListStk
        Inherits FrmListe

        Public Class IResult
            Public Property StkKod As String
        End Class

        Public Result As New List(Of IResult)

        Public Sub New(formdialog As Boolean)
            MyBase.New("Stok Kartları", "SELECT STKKOD,STKCINSI FROM STKKART ORDER BY STKCINSI", formdialog, False)
        End Sub

        Protected Overrides Sub Sec(satirlar As List(Of DataRow))
            Result = satirlar.Select(Function(r) New IResult With {.StkKod = Deger(r, "STKKOD")}).ToList()
        End Sub
    End Class

    ''' <summary>Read-only stock card (STKKART row).</summary>
    Public Class FrmStkKart
        Inherits FrmKart

        Public Sub New(kod As String)
            Yukle("Stok Kartı - " & kod, "SELECT * FROM STKKART WHERE STKKOD=@KOD", New SqlParameter("@KOD", kod))
        End Sub
    End Class

End Namespace
