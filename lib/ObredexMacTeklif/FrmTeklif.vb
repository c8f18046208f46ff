' ObredexMacTeklif: the maker's quote form, written from its callers in ZalmeRix (not a stand-in).
Imports System.Data.SqlClient
Imports ObredexCommon.Obredex.Ekranlar

Namespace ObredexMacTeklif

    ''' <summary>A quote (TMACTEKFIS row) shown read-only.</summary>
    Public Class FrmTeklif
        Inherits FrmKart

        Public Sub Eski(refNo As Integer)
            Yukle("Obredex Teklif - " & refNo, "SELECT * FROM TMACTEKFIS WHERE TEKFISID=@ID", New SqlParameter("@ID", refNo))
        End Sub
    End Class

End Namespace
