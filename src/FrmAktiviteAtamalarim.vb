Imports ObredexCommon
Imports DevExpress.XtraGrid.Views.Grid
Imports ZalmeRix.Helpers
Imports ZalmeRix.Services

''' <summary>
''' "Aktivite Atamalarım": the activities the user added and assigned to someone else, pending or
''' completed, with the involved persons of the focused one.
''' </summary>
Public Class FrmAktiviteAtamalarim
    Dim Msg As New Obredex.Editors.Messages(Islemler.ApplicationName)
    Private ReadOnly AktiviteVerisi As New AktiviteService(Islemler.Command.Connection.ConnectionString)

    Public Sub New()
        InitializeComponent()
        ' Both grids keep user codes and show the names.
        For Each sec In {secKulKod, secIlgili}
            sec.DataSource = Islemler.DtKullanicilar
            sec.ValueMember = "KULKOD"
            sec.DisplayMember = "KULADI"
        Next
    End Sub

    Private Async Sub FrmAktiviteAtamalarim_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Await ListeAsync()
    End Sub

    ''' <summary>Lists the pending ("0") or completed ("1") assignments, as the switch says.</summary>
    Private Async Function ListeAsync() As Task
        Using gosterici As New FormYuklemeGosterici(Me, "Aktivite atamaları yükleniyor ...")
            Try
                GridControl1.DataSource = Await AktiviteVerisi.AtamalariGetirAsync(Islemler.KulKod, RadioGroup1.EditValue.ToString = "1")
                If GridView1.DataRowCount = 0 Then GridControl2.DataSource = Nothing
            Catch ex As Exception
                Msg.Hata(ex)
            End Try
        End Using
    End Function

    Private Async Sub RadioGroup1_EditValueChanged(sender As Object, e As EventArgs) Handles RadioGroup1.EditValueChanged
        ' The designer's first value arrives before the form exists; Load lists then.
        If Created Then Await ListeAsync()
    End Sub

    Private Async Sub btnYenile_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYenile.ItemClick
        Await ListeAsync()
    End Sub

    Private Async Sub GridView1_FocusedRowObjectChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowObjectChangedEventArgs) Handles GridView1.FocusedRowObjectChanged
        Try
            If GridView1.FocusedRowHandle < 0 Then Exit Sub
            GridControl2.DataSource = Await AktiviteVerisi.IlgilileriGetirAsync(GridView1.GetFocusedRowCellValue("TEKAKTKOD").ToString.Trim,
                CInt(GridView1.GetFocusedRowCellValue("TEKAKTREFNO")), CInt(GridView1.GetFocusedRowCellValue("TEKAKTSIRANO")),
                CInt(GridView1.GetFocusedRowCellValue("TEKAKTMODUL")))
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Async Sub GridControl1_DoubleClick(sender As Object, e As EventArgs) Handles GridControl1.DoubleClick
        Try
            ' The list is read again afterwards, since the activity may have been completed there.
            If AktiviteAc(GridView1) Then Await ListeAsync()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the focused TEKAKT row of a view in FrmAktivite (Eski_teklifduz_activite), keyed as
    ''' FrmAktivitePano does: by code when the reference number is 0. False when no row is focused.
    ''' </summary>
    Friend Shared Function AktiviteAc(view As GridView) As Boolean
        If view.FocusedRowHandle < 0 Then Return False
        Dim RefNo As Integer = CInt(view.GetFocusedRowCellValue("TEKAKTREFNO"))
        Dim Modul As Integer = CInt(view.GetFocusedRowCellValue("TEKAKTMODUL"))
        Dim SiraNo As Integer = CInt(view.GetFocusedRowCellValue("TEKAKTSIRANO"))
        Dim Kod As String = If(RefNo = 0, view.GetFocusedRowCellValue("TEKAKTKOD").ToString.Trim, "")
        Dim Aktivite As New FrmAktivite(RefNo, Kod, Modul)
        Aktivite.Eski_teklifduz_activite(Modul, RefNo, SiraNo, Kod)
        Aktivite.ShowDialog()
        Return True
    End Function

    Private Sub GridView1_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView1.CustomColumnDisplayText
        Try
            ' An empty reminder date is stored as 1900-01-01 and shown blank.
            If e.Column.FieldName = "TEKAKTHATTAR" AndAlso (IsDBNull(e.Value) OrElse e.Value Is Nothing OrElse CDate(e.Value).Year = 1900) Then e.DisplayText = ""
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnKapat_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKapat.ItemClick
        Me.Close()
    End Sub
End Class
