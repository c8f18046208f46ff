' ObredexTeklif: the maker's quote form, written from its callers in ZalmeRix (not a stand-in).
Imports System.Data.SqlClient
Imports ObredexCommon.Obredex.Ekranlar

Namespace ObredexTeklif

    ''' <summary>A quote (TTEKFIS row) shown read-only.</summary>
    Public Class FrmTeklif
        Inherits FrmKart

        Public Sub Eski(refNo As Integer)
            Yukle("Teklif - " & refNo, "SELECT * FROM TTEKFIS WHERE TEKFISID=@ID", New SqlParameter("@ID", refNo))
        End Sub
    End Class

End Namespace
