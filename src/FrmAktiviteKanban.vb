' Shows activities on a tile board, loaded asynchronously from an activity service for a date
' range, date kind and representative, with optional periodic refresh. The load handler sets up
' the grouping choices and default values. The list button runs ListeAsync and, if auto-refresh is
' on, arms a System.Timers timer whose Elapsed handler switches to the UI thread to reload without
' the loading indicator. The Yukleniyor flag is shared by manual and timed loads, so a load
' requested while another is running is dropped. Double-clicking a tile opens the focused
' activity, and other buttons export the board or add an activity for a chosen customer.
Imports System.Data.SqlClient
Imports ObredexCommon.Obredex.Editors
Imports DevExpress.Utils
Imports ObredexCariForms
Imports ObredexCommon.Islemler
Imports ZalmeRix.Helpers
Imports Timer = System.Timers.Timer
'Imports ElapsedEventHandler = System.Timers.ElapsedEventHandler
Imports ElapsedEventArgs = System.Timers.ElapsedEventArgs
Imports ZalmeRix.Services

Public Class FrmAktiviteKanban
    Dim Baglan As New SqlConnection(Command.Connection.ConnectionString)

    Private Sub FrmAktiviteKanban_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The combo holds the column objects, and the tile's group column is chosen by matching
        ' captions.
        txtGroup.Properties.Items.AddRange(TileView1.Columns)
        txtGroup.SelectedItem = TileView1.ColumnSet.GroupColumn.Caption
        txtIlkTar.EditValue = Now
        txtSonTar.EditValue = Now
        txtDakika.EditValue = 5
    End Sub

    Private Sub GridControl1_DoubleClick(sender As Object, e As EventArgs) Handles GridControl1.DoubleClick
        Try
            ' Code, module and sequence number come from the focused tile as strings, so an empty
            ' tile makes CInt throw, and the error is shown to the user.
            Dim Aktivite As New FrmAktivite(0, TileView1.GetFocusedRowCellValue("TEKAKTKOD").ToString, CInt(TileView1.GetFocusedRowCellValue("TEKAKTMODUL").ToString))
            Aktivite.Eski_teklifduz_activite(0, CInt(TileView1.GetFocusedRowCellValue("TEKAKTSIRANO").ToString), TileView1.GetFocusedRowCellValue("TEKAKTKOD").ToString)
            Aktivite.ShowDialog()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub txtGroup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtGroup.SelectedIndexChanged
        Try
            Dim SecilenAlan As String = ""
            ' Maps the chosen caption back to a field name. If no caption matches, SecilenAlan
            ' stays empty and any failure is swallowed by the empty catch.
            For Each Kolon As DevExpress.XtraGrid.Columns.GridColumn In TileView1.Columns
                If Kolon.Caption = txtGroup.SelectedItem.ToString Then
                    SecilenAlan = Kolon.FieldName
                    Exit For
                End If
            Next
            TileView1.ColumnSet.GroupColumn = TileView1.Columns(SecilenAlan)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        Try
            ' The file goes to the current working directory, named after the form's caption, and
            ' is then opened with its associated program.
            TileView1.ExportToXls(".\" & Text & ".xls")
            Process.Start(".\" & Text & ".xls")
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        Try
            Dim CariKartliste As New FrmListCarKart(True)
            If CariKartliste.ShowDialog = DialogResult.OK Then
                ' Only the first selected customer is used for the new activity.
                Dim Aktivite As New FrmAktivite(0, CariKartliste.Result.Item(0).CarKod, ObredexCommon.Obredex.Enums.Moduller.Cari)
                Aktivite.ShowDialog()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs)
        TileView1.ShowFilterEditor(TileViewColumn2)
    End Sub

    Dim Yukleniyor As Boolean
    Private Msg As New Messages(ApplicationName)
    Private ReadOnly AktiviteVerisi As New AktiviteService(Command.Connection.ConnectionString)

    Private Async Function ListeAsync(Optional yuklemeGoster As Boolean = True) As Task
        ' Guard against overlapping loads: a button click during a timed refresh, or the reverse,
        ' simply returns.
        If Yukleniyor Then Exit Function
        Yukleniyor = True

        Dim yukleyici As FormYuklemeGosterici = Nothing

        Try
            If yuklemeGoster Then
                yukleyici = New FormYuklemeGosterici(Me, "Kanban aktiviteleri yükleniyor ...")
            End If

            ' Users whose KULACIKLAMA1 is "1" pass "%" instead of their own code.
            Dim temsilci = If(KulInfo.KULACIKLAMA1 = "1", "%", KulKod)

            ' SelectedIndex 0 is "Ekleme Tarihi", so True means filtering on the update date.
            ' "Tümü" (value TEKAKTTAMAM) lists the pending ones, then the completed ones.
            Dim tumu As Boolean = RadioGroup1.EditValue.ToString = "TEKAKTTAMAM"
            Dim liste = Await AktiviteVerisi.KanbanGetirAsync(Not tumu AndAlso CBool(RadioGroup1.EditValue), CDate(txtIlkTar.EditValue), CDate(txtSonTar.EditValue), txtTarihSekli.SelectedIndex <> 0, temsilci, MasterName)
            ' With "Tümü" the first query ran with False, and this second query with True is
            ' merged into the same list before binding.
            If tumu Then liste.Merge(Await AktiviteVerisi.KanbanGetirAsync(True, CDate(txtIlkTar.EditValue), CDate(txtSonTar.EditValue), txtTarihSekli.SelectedIndex <> 0, temsilci, MasterName))
            GridControl1.DataSource = liste
        Catch ex As Exception
            Msg.Hata(ex)
        Finally
            ' The indicator exists only when yuklemeGoster was True.
            yukleyici?.Dispose()
            Yukleniyor = False
        End Try
    End Function
    ''' <summary>
    ''' This timer raises Elapsed on a worker thread, not the UI thread.
    ''' </summary>
    Dim Timer As New Timers.Timer
    Private Async Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Try
            Await ListeAsync()

            ' Removing first keeps a single subscription however often the button is clicked. With
            ' auto-refresh off, the timer is not stopped, but no handler runs on its ticks.
            RemoveHandler Timer.Elapsed, AddressOf TimerStart
            If chkOtomatik.IsOn Then
                If CInt(txtDakika.EditValue) > 0 Then
                    ' Minutes to milliseconds, e.g. 5 gives 5*60*1000 = 300000.
                    Timer.Interval = CInt(txtDakika.EditValue) * 60 * 1000
                    Timer.Start()
                    AddHandler Timer.Elapsed, AddressOf TimerStart
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub
    Private Sub TimerStart(sender As Object, e As ElapsedEventArgs)
        Try
            ' Skips the refresh once the form is closed or has no handle, since BeginInvoke would
            ' fail there.
            If Me.IsHandleCreated AndAlso Not Me.IsDisposed Then
                Me.BeginInvoke(New Action(Async Sub()
                                              Await ListeAsync(False)
                                          End Sub))
            End If
        Catch ex As Exception
        End Try

    End Sub
End Class
