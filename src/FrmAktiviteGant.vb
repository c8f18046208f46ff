Imports ObredexCommon
Imports ZalmeRix.Helpers
Imports ZalmeRix.Services

''' <summary>
''' The open activities updated on one day, in time order with their time, customer and type.
''' </summary>
Public Class FrmAktiviteGant
    Dim Msg As New Obredex.Editors.Messages(Islemler.ApplicationName)
    Private ReadOnly AktiviteVerisi As New AktiviteService(Islemler.Command.Connection.ConnectionString)

    Public Sub New()
        InitializeComponent()
        ' Today by default; the form does not exist yet, so this lists nothing until Load.
        txtTarih.EditValue = Date.Today
    End Sub

    Private Async Sub FrmAktiviteGant_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Await ListeAsync()
    End Sub

    Private Async Function ListeAsync() As Task
        Using gosterici As New FormYuklemeGosterici(Me, "Günün aktiviteleri yükleniyor ...")
            Try
                GridControl1.DataSource = Nothing
                If txtTarih.EditValue Is Nothing Then Exit Function
                Dim dt As DataTable = Await AktiviteVerisi.GanttGetirAsync(CDate(txtTarih.EditValue))
                ' The query has no order; the day's rows are shown by update time.
                dt.DefaultView.Sort = "TEKAKTGUNCELLEMETAR"
                GridControl1.DataSource = dt.DefaultView.ToTable()
            Catch ex As Exception
                Msg.Hata(ex)
            End Try
        End Using
    End Function

    Private Async Sub txtTarih_EditValueChanged(sender As Object, e As EventArgs) Handles txtTarih.EditValueChanged
        ' Another day is listed as soon as it is picked.
        If Created Then Await ListeAsync()
    End Sub

    Private Async Sub btnYenile_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYenile.ItemClick
        Await ListeAsync()
    End Sub

    Private Async Sub GridControl1_DoubleClick(sender As Object, e As EventArgs) Handles GridControl1.DoubleClick
        Try
            ' A completed or changed activity leaves or moves in the list, so it is read again.
            If FrmAktiviteAtamalarim.AktiviteAc(GridView1) Then Await ListeAsync()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnKapat_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKapat.ItemClick
        Me.Close()
    End Sub
End Class
