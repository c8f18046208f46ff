' Loads pending activities for the current user and company into the first grid, and lets a
' toolbar button reload them while keeping both grids' focused rows.
Imports ObredexCommon.Islemler
Imports ObredexComponents.TypesComponents
Imports ZalmeRix.CRMYazdirmaIslemleri
Imports ZalmeRix.Helpers
Imports ZalmeRix.Model
Imports ZalmeRix.Services

Partial Public Class FrmAktivitePano
    Inherits DevExpress.XtraEditors.XtraForm

    Private Async Function GetirAsync() As Task
        ' A call made while a load is still running returns at once, so two loads never overlap.
        If Yukleniyor Then Exit Function
        Yukleniyor = True

        Dim ld As FormYuklemeGosterici = Nothing
        Try
            ld = New FormYuklemeGosterici(Me, "Bekleyen aktiviteler yükleniyor ...")

            GridControl1.DataSource = Await AktiviteVerisi.BekleyenAktiviteleriGetirAsync(MasterName, KulKod, KulAdi, SirketName, Nothing)
        Catch ex As Exception
            Msg.Hata(ex)
        Finally
            ' Runs even when the load fails, so the indicator closes and the flag clears for later
            ' reloads.
            If ld IsNot Nothing Then ld.Dispose()
            Yukleniyor = False
        End Try
    End Function

    Private Async Sub BarButtonItem4_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        Try
            ' Handles are saved before the reload and restored afterwards, because replacing the
            ' data source can reset focus.
            Dim currentRowHandle As Integer = GridView1.FocusedRowHandle
            Dim currentRowHandle2 As Integer = GridView2.FocusedRowHandle
            Await GetirAsync()
            GridView1.FocusedRowHandle = currentRowHandle
            GridView2.FocusedRowHandle = currentRowHandle2
        Catch ex As Exception
        End Try
    End Sub

End Class
