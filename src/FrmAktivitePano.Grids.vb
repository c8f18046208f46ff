' Handlers for the activity dashboard form's two activity grids, its toolbar and its tab control.
' Focusing a row in either grid reads that row's reference number, code, module and sequence
' number, then passes them to ListAciklama and to the matching activity list control. Double-click
' or Enter on a grid calls Duzenle, and the toolbar buttons open export, new-activity and quote
' forms. Activity type icons load once into a shared dictionary on form load, and the cell-draw
' handler paints them over the status column.
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraTab
Imports ObredexCommon
Imports ObredexCommon.Obredex.Views
Imports ObredexCommon.Obredex.Data.TTech.MdlAktivite
Imports DevExpress.Skins

Partial Public Class FrmAktivitePano
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Shared by every instance of this form, so icons loaded once stay cached for later openings.
    ''' Keys are activity type descriptions and are matched against the trimmed TEKAKTDURUMU cell
    ''' text.
    ''' </summary>
    Private Shared AktiviteTipResimleri As New Dictionary(Of String, Byte())

    ''' <summary>
    ''' Runs only for GridView2. Unlike the GridView1 handler, it also fills the two memo editors,
    ''' and it clears them when no data row is focused or when reading fails.
    ''' </summary>
    Private Sub GridView2_FocusedRowObjectChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowObjectChangedEventArgs) Handles GridView2.FocusedRowObjectChanged

        Try
            If GridView2.FocusedRowHandle >= 0 Then
                MemoEdit1.Text = GridView2.GetFocusedRowCellValue("TEKAKTOKMESAJ").ToString.Trim
                MemoEdit2.Text = GridView2.GetFocusedRowCellValue("TEKAKTNOT").ToString.Trim
                Dim tekrefno As Integer = 0
                Dim tekkod As String = ""
                Dim tekModul As Integer = 0
                Dim Sirano As Integer = 0
                ' The trimmed text is converted implicitly to Integer. A null or non-numeric value
                ' throws, which ends in the Catch that clears both memos.
                tekrefno = GridView2.GetFocusedRowCellValue("TEKAKTREFNO").ToString.Trim
                tekkod = GridView2.GetFocusedRowCellValue("TEKAKTKOD").ToString.Trim
                tekModul = GridView2.GetFocusedRowCellValue("TEKAKTMODUL").ToString.Trim
                Sirano = GridView2.GetFocusedRowCellValue("TEKAKTSIRANO").ToString.Trim
                ' ListAciklama gets the same four key values that the activity list control
                ' receives on the next line.
                ListAciklama(tekkod, tekrefno, Sirano, tekModul)
                UserAktiviteList2.Getir(tekrefno, Sirano, tekkod, tekModul)
            Else
                MemoEdit1.Text = ""
                MemoEdit2.Text = ""
            End If
        Catch ex As Exception
            MemoEdit1.Text = ""
            MemoEdit2.Text = ""
        End Try
    End Sub

    Private Sub FrmAktivitePano_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Try
            Me.Dispose()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Exports whichever grid belongs to the selected tab. Any page other than XtraTabPage1 exports
    ''' GridView2.
    ''' </summary>
    Private Sub BarButtonItem17_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem17.ItemClick
        Try
            Dim gridX As GridView
            If Me.XtraTabControl1.SelectedTabPage.Name = Me.XtraTabPage1.Name Then
                gridX = Me.GridView1
            Else
                gridX = Me.GridView2
            End If

            With New ObredexForms.FrmExport(gridX, "Aktivite Listesi")
                .ShowDialog()
            End With
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shared by both views. A null value or a date in year 1900 shows an empty cell, so a stored 1
    ''' January 1900 appears blank.
    ''' </summary>
    Private Sub GridView1_CustomColumnDisplayText(sender As Object, e As CustomColumnDisplayTextEventArgs) Handles GridView1.CustomColumnDisplayText, GridView2.CustomColumnDisplayText
        Try
            If e.Column.FieldName = "TEKAKTHATTAR" Then
                e.DisplayText = If((IsDBNull(e.Value) Or e.Value Is Nothing), "", If(CDate(e.Value).Year = 1900, "", e.Value))
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Double-click and Enter, handled below, are two ways into the same Duzenle action for either
    ''' grid.
    ''' </summary>
    Private Sub GridControl1_DoubleClick(sender As Object, e As EventArgs) Handles GridControl1.DoubleClick, GridControl2.DoubleClick
        Try
            Duzenle()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub GridControl1_KeyDown(sender As Object, e As KeyEventArgs) Handles GridControl1.KeyDown, GridControl2.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                Duzenle()
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Colours only GridView1. Positive row handles are data rows, and group or special rows have
    ''' negative handles.
    ''' </summary>
    Private Sub GridView1_RowCellStyle(sender As Object, e As RowCellStyleEventArgs) Handles GridView1.RowCellStyle
        Try
            If e.RowHandle >= 0 Then
                If e.Column.FieldName = "TEKAKTTAR" Then
                    If e.CellValue.ToString = "" Then
                    ElseIf CDate(e.CellValue.ToString).ToString("yyyyMMdd") < Now.ToString("yyyyMMdd") Then
                        e.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.ForeColors.Critical
                        e.Appearance.ForeColor = Color.White
                    End If
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The default cell content is drawn first, then the cached icon for the status text is painted
    ''' on top at the cell's top-left corner. A status with no cached image, or an empty byte array,
    ''' shows only the default text.
    ''' </summary>
    Private Sub GridView1_CustomDrawCell(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowCellCustomDrawEventArgs) Handles GridView1.CustomDrawCell, GridView2.CustomDrawCell

        Try
            e.DefaultDraw()
            If e.RowHandle >= 0 AndAlso e.Column.FieldName = "TEKAKTDURUMU" Then
                Dim aktiviteTipDurumu As String = e.CellValue.ToString().Trim()
                If AktiviteTipResimleri.ContainsKey(aktiviteTipDurumu) Then
                    Dim resim = AktiviteTipResimleri(aktiviteTipDurumu)
                    If resim IsNot Nothing AndAlso resim.Length > 0 Then
                        Using kaynakStream As New IO.MemoryStream(resim)
                            Dim kaynakResim As Image = Image.FromStream(kaynakStream)
                            ' Every icon is rescaled to 16x16 before drawing, whatever size it was
                            ' stored at.
                            Using bmp As New Bitmap(16, 16)
                                Using graph = Graphics.FromImage(bmp)
                                    graph.DrawImage(kaynakResim, 0, 0, 16, 16)

                                End Using

                                e.Cache.DrawImage(bmp, e.Bounds.Location)

                            End Using
                            kaynakResim.Dispose()
                        End Using
                    End If

                End If


            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fills the shared cache from the activity type list. Descriptions already cached are not
    ''' fetched again. A null image is not added, so that type is queried again the next time the
    ''' form loads.
    ''' </summary>
    Private Sub YukleAktiviteTipResimleri()
        Dim tmpAktivite As Obredex.Data.TTech.Manage.ManageAktivite
        Dim lst As List(Of AktiviteTip)
        Try
            tmpAktivite = New Obredex.Data.TTech.Manage.ManageAktivite(Islemler.Command, Islemler.SirketName)
            lst = tmpAktivite.GetAktiviteTip
            For Each itx In lst
                If Not AktiviteTipResimleri.ContainsKey(itx.ACIKLAMA) Then
                    Dim resim As Byte() = tmpAktivite.GetAktiviteTipResim(itx.ACIKLAMA)
                    If resim IsNot Nothing Then
                        AktiviteTipResimleri.Add(itx.ACIKLAMA, resim)
                    End If
                End If
            Next
        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub
    Private Sub btnAktivite_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAktivite.ItemClick

        Try
            ' After a card is chosen, the new activity is opened with reference 0 for the first
            ' selected card code.
            Dim frmCari As New ObredexCariForms.FrmListCarKart(True)
            If frmCari.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim frm As New FrmAktivite(0, frmCari.Result(0).CarKod, Obredex.Enums.Moduller.Cari)
                frm.ShowDialog()
                frm.Dispose()
            End If
            frmCari.Dispose()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub

    Private Sub BarButtonItem6_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem6.ItemClick
        Try
            Dim tmpKod As String = ""
            ' Uses the tab page name as a literal string, whereas the export handler compares
            ' against XtraTabPage1.Name.
            If Me.XtraTabControl1.SelectedTabPage.Name = "XtraTabPage1" Then
                tmpKod = Me.GridView1.GetFocusedRowCellValue("TEKAKTKOD").ToString.Trim
            Else
                tmpKod = Me.GridView2.GetFocusedRowCellValue("TEKAKTKOD").ToString.Trim
            End If
            Dim frm As New FrmAktivite(0, tmpKod, Obredex.Enums.Moduller.Cari)
            ' The activity form is shown modeless and is not disposed here.
            frm.Yeni_teklifduz_activite()
            frm.Show()

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' BarButtonItem4 is visible only while the first tab page is selected.
    ''' </summary>
    Private Sub XtraTabControl1_SelectedPageChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles XtraTabControl1.SelectedPageChanged
        Try

            If e.Page.Name = Me.XtraTabPage1.Name Then
                Me.BarButtonItem4.Visibility = BarItemVisibility.Always

            Else
                Me.BarButtonItem4.Visibility = BarItemVisibility.Never
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Mirrors the GridView2 handler for the first tab but leaves the memo editors untouched.
    ''' Nothing is refreshed when the focus moves to a non-data row.
    ''' </summary>
    Private Sub GridView1_FocusedRowObjectChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowObjectChangedEventArgs) Handles GridView1.FocusedRowObjectChanged
        Try
            Dim tekrefno As Integer = 0
            Dim tekkod As String = ""
            Dim tekModul As Integer = 0
            Dim Sirano As Integer = 0
            If Me.GridView1.FocusedRowHandle >= 0 Then
                tekrefno = Me.GridView1.GetFocusedRowCellValue("TEKAKTREFNO").ToString.Trim
                tekkod = Me.GridView1.GetFocusedRowCellValue("TEKAKTKOD").ToString.Trim
                tekModul = Me.GridView1.GetFocusedRowCellValue("TEKAKTMODUL").ToString.Trim
                Sirano = Me.GridView1.GetFocusedRowCellValue("TEKAKTSIRANO").ToString.Trim
                ListAciklama(tekkod, tekrefno, Sirano, tekModul)
                Me.UserAktiviteList1.Getir(tekrefno, Sirano, tekkod, tekModul)
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Adds a description to the activity focused in GridView1. The description list is reloaded
    ''' only when the dialog returns OK.
    ''' </summary>
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click

        Try
            Dim tekrefno As Integer = 0
            Dim tekkod As String = ""
            Dim tekModul As Integer = 0
            Dim Sirano As Integer = 0
            If Me.GridView1.FocusedRowHandle >= 0 Then
                tekrefno = Me.GridView1.GetFocusedRowCellValue("TEKAKTREFNO").ToString.Trim
                tekkod = Me.GridView1.GetFocusedRowCellValue("TEKAKTKOD").ToString.Trim
                tekModul = Me.GridView1.GetFocusedRowCellValue("TEKAKTMODUL").ToString.Trim
                Sirano = Me.GridView1.GetFocusedRowCellValue("TEKAKTSIRANO").ToString.Trim
                Dim frm As New FrmAktiviteAciklama(tekkod, tekrefno, tekModul, Sirano)
                frm.yeni()
                If frm.ShowDialog() = DialogResult.OK Then
                    ListAciklama(tekkod, tekrefno, Sirano, tekModul)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The company configuration flag decides which of the two quote form implementations opens. A
    ''' reference of 0 or less opens nothing, and a null cell throws and is silently ignored.
    ''' </summary>
    Private Sub btnTeklifDetayi_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnTeklifDetayi.ItemClick
        Try
            If Islemler.Config(0).MdlObredexTeklif Then
                Dim RefNo As Integer = Me.GridView1.GetFocusedRowCellValue("TEKAKTREFNO")
                If RefNo > 0 Then
                    Dim xfrm As New ObredexMacTeklif.FrmTeklif
                    xfrm.Eski(RefNo)
                    xfrm.Show()
                End If
            Else
                Dim RefNo As Integer = Me.GridView1.GetFocusedRowCellValue("TEKAKTREFNO")
                If RefNo > 0 Then
                    Dim xfrm As New ObredexTeklif.FrmTeklif
                    xfrm.Eski(RefNo)
                    xfrm.Show()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Order matters: editors and layout persistence are wired up before the data is loaded by
    ''' GetirAsync. The date range is fixed after that await, and the icon cache is filled last.
    ''' </summary>
    Private Async Sub FrmAktivitePano_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            GridColumn25.ColumnEdit = Me.secKulKod
            GridColumn26.ColumnEdit = Me.secKulKod

            ' Registers the grids and splitters so their layouts are saved and restored per user
            ' under the layout path.
            Dim sr As New Obredex.Editors.SaveRestore(Islemler.LayoutPath, Islemler.KulKod)
            sr.EventObject(Me.GridView1, Me.Name)
            sr.EventObject(Me.GridView2, Me.Name)
            sr.EventObject(Me.SplitContainerControl1, Me.Name)
            sr.EventObject(Me.SplitContainerControl2, Me.Name)
            sr.EventObject(Me.SplitContainerControl5, Me.Name)
            sr.EventObject(Me.SplitContainerControl4, Me.Name)
            sr.EventObject(Me.SplitContainerCrm, Me.Name)
            Dim ix As New Grid(Me.GridView1, Me.BarManager1)
            ix.ListeAyar(50, True)
            Dim ix2 As New Grid(Me.GridView2, Me.BarManager1)
            ix2.ListeAyar(50, True)

            Await GetirAsync()

            Me.txttar.EditValue = Now
            Me.txttar2.EditValue = Now

            Me.GridView1.OptionsView.RowAutoHeight = True
            Me.GridView2.OptionsView.RowAutoHeight = True
            GridColumn21.ColumnEdit = Me.RepositoryItemMemoEdit1

            ' The range runs from the first to the last day of the current month. For example,
            ' February of a leap year gives DaysInMonth 29. This replaces the Now values set just
            ' above.
            Me.txttar.EditValue = New DateTime(Now.Year, Now.Month, 1)
            Me.txttar2.EditValue = New DateTime(Now.Year, Now.Month, DateTime.DaysInMonth(Now.Year, Now.Month))

            YukleAktiviteTipResimleri()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

End Class
