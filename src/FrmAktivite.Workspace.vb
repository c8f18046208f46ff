' Arranges the activity form's workspace and loads its secondary sections on demand.
' UpdateActivityWorkspace moves three detail tab pages between XtraTabControl1 and
' XtraTabControl2, depending on window width or an expanded description. UpdateActivityRows sizes
' the entry table for the reminder and offer rows. LoadSelectedActivitySection fills the history
' grid or the documents control for the selected page. Shared flags (workspaceReady,
' updatingWorkspace and the loaded/loading pairs) make each routine do nothing before setup and
' keep it from re-entering or reloading. A record change clears the document path, so documents
' are fetched again only when their page is shown with a record number.
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraLayout
Imports DevExpress.XtraTab
Imports ObredexCommon
Imports ObredexCommon.Obredex.Editors
Imports ObredexCommon.Obredex.Yetki
Imports ObredexCommon.Obredex

Partial Public Class FrmAktivite
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    Private Sub UpdateActivityWorkspace()
        ' The updatingWorkspace flag blocks re-entry while pages are being moved.
        ' LoadSelectedActivitySection also returns while it is set, so the page moves cannot start
        ' a load.
        If Not workspaceReady OrElse updatingWorkspace Then Return
        updatingWorkspace = True
        Try
            ' Details go to XtraTabControl2 when the window is narrower than 1020 design pixels
            ' (scaled by LayoutPixels) or when the description area is expanded.
            Dim showDetailsInMainTabs = ClientSize.Width < LayoutPixels(1020) OrElse descriptionExpanded
            If showDetailsInMainTabs <> detailsInMainTabs Then
                ' The selection is captured before any page is removed, because removing pages
                ' changes the control's selected page.
                Dim selectedDetailPage = If(detailsInMainTabs, XtraTabControl2.SelectedTabPage, XtraTabControl1.SelectedTabPage)
                For Each detailPage In {XtraTabPage1, XtraTabPage2, recordInfoPage}
                    If showDetailsInMainTabs Then
                        XtraTabControl1.TabPages.Remove(detailPage)
                        XtraTabControl2.TabPages.Add(detailPage)
                    Else
                        XtraTabControl2.TabPages.Remove(detailPage)
                        XtraTabControl1.TabPages.Add(detailPage)
                    End If
                Next

                ' When the details return to XtraTabControl1, the previously selected detail page
                ' is reselected there and XtraTabControl2 goes back to the activity page.
                If Not showDetailsInMainTabs AndAlso XtraTabControl1.TabPages.Contains(selectedDetailPage) Then
                    XtraTabControl1.SelectedTabPage = selectedDetailPage
                    XtraTabControl2.SelectedTabPage = activityPage
                End If

                detailsInMainTabs = showDetailsInMainTabs
            End If

            ' In the narrow or expanded mode the details live in XtraTabControl2, so the side
            ' panel is hidden.
            SplitContainerTop.PanelVisibility = If(showDetailsInMainTabs,
                DevExpress.XtraEditors.SplitPanelVisibility.Panel1,
                DevExpress.XtraEditors.SplitPanelVisibility.Both)
            ' When the window is narrow the details are in XtraTabControl2 whatever
            ' descriptionExpanded is, so toggling would change nothing and the button is hidden.
            expandDescription.Visible = ClientSize.Width >= LayoutPixels(1020)
            expandDescription.Text = If(descriptionExpanded, "Yan paneli göster", "Yazı alanını genişlet")
        Finally
            ' This runs even if a page move throws, so later updates are not blocked forever.
            updatingWorkspace = False
        End Try
    End Sub

    Private Sub ToggleDescriptionArea(sender As Object, e As EventArgs)
        ' The caret and selection are saved because rearranging the tabs can move focus away from
        ' the note editor. They are restored after it is refocused.
        Dim selectionStart = txtaktivitenot.SelectionStart
        Dim selectionLength = txtaktivitenot.SelectionLength
        descriptionExpanded = Not descriptionExpanded
        UpdateActivityWorkspace()
        txtaktivitenot.Focus()
        txtaktivitenot.SelectionStart = selectionStart
        txtaktivitenot.SelectionLength = selectionLength
    End Sub

    Private Sub ShowActivityEntry()
        If Not workspaceReady Then Return
        XtraTabControl2.SelectedTabPage = activityPage
        UpdateActivityRows()
    End Sub

    Protected Overrides Sub OnDpiChanged(e As DpiChangedEventArgs)
        MyBase.OnDpiChanged(e)
        UpdateActivityRows()
        UpdateActivityWorkspace()
    End Sub

    Private Sub ActivityReminderChanged(sender As Object, e As EventArgs)
        UpdateActivityRows()
    End Sub

    Private Sub UpdateActivityRows()
        If Not workspaceReady Then Return
        ' Suspending layout applies all the row and size changes in one layout pass.
        TableLayoutActivity.SuspendLayout()
        Try
            Dim reminderVisible = chkhatirlat.IsOn
            LabelControl4.Visible = reminderVisible
            txthattar.Visible = reminderVisible
            reminderDetails.Visible = reminderVisible
            txthattar.Enabled = reminderVisible
            txthatnot.Enabled = reminderVisible

            ' Row 6 holds the reminder editors and row 2 holds the offer status; a height of 0
            ' collapses the row.
            TableLayoutActivity.RowStyles(6).Height = If(reminderVisible, LayoutPixels(reminderDesignHeight), 0)
            TableLayoutActivity.RowStyles(2).Height = If(txtTeklifDurum.Visible, LayoutPixels(offerDesignHeight), 0)
            ' The minimum height is the editor minimum plus each visible optional row, all in
            ' design units before scaling. For example, with only the reminder on, it is
            ' LayoutPixels(editorDesignMinimumHeight + reminderDesignHeight).
            TableLayoutActivity.MinimumSize = New Drawing.Size(
                0,
                LayoutPixels(
                    editorDesignMinimumHeight +
                    If(reminderVisible, reminderDesignHeight, 0) +
                    If(txtTeklifDurum.Visible, offerDesignHeight, 0)))
            ' The scroll panel gets scroll bars once the window is smaller than the table's
            ' minimum size.
            activityScrollPanel.AutoScrollMinSize = TableLayoutActivity.MinimumSize
        Finally
            TableLayoutActivity.ResumeLayout(True)
        End Try
    End Sub

    Private Sub ActivityDescriptionChanged(sender As Object, e As EventArgs)
        UpdateDescriptionCount()
    End Sub

    Private Sub UpdateDescriptionCount()
        If Not workspaceReady Then Return
        ' N0 uses the current culture's group separator, for example "1,234 / 4,000" for 1234
        ' characters out of a MaxLength of 4000.
        descriptionCount.Text = String.Format("{0:N0} / {1:N0}",
            txtaktivitenot.Text.Length,
            txtaktivitenot.Properties.MaxLength)
    End Sub

    Private Sub ActivityRecordChanged(sender As Object, e As EventArgs)
        ' A record change drops the document path and hides the documents control, so documents of
        ' the previous record are not left on screen.
        SetActivityDocumentPath(Nothing)
        UpdateActivityRecordState()
    End Sub

    Private Sub UpdateActivityRecordState()
        If Not workspaceReady Then Return
        ' A record counts as saved once txtsirano holds a non-blank value. Until then the hints
        ' show and the document actions stay disabled.
        Dim recordExists = Not String.IsNullOrWhiteSpace(txtsirano.Text)
        documentHint.Visible = Not recordExists
        commentHint.Visible = Not recordExists
        SimpleButton1.Enabled = recordExists
        UserDocument1.Enabled = recordExists
    End Sub

    Private Sub InvalidateActivityHistory()
        activityHistoryLoaded = False
        ' The grid is cleared and then reloaded immediately if the history page is the selected
        ' page.
        If GridControl2 IsNot Nothing Then GridControl2.DataSource = Nothing
        LoadSelectedActivitySection()
    End Sub

    Private Sub SetActivityDocumentPath(documentPath As String)
        activityDocumentPath = documentPath
        activityDocumentsLoaded = False
        If UserDocument1 IsNot Nothing Then UserDocument1.Visible = False
    End Sub

    Private Sub LoadSelectedActivitySection()
        If Not workspaceReady OrElse updatingWorkspace OrElse Not Visible OrElse IsDisposed Then Return

        If XtraTabControl2.SelectedTabPage Is XtraTabPage4 Then
            ' The loading flag stops a second load during a running one. The loaded flag holds
            ' LoadActivityHistory's result, so a load that returns False is retried the next time.
            If activityHistoryLoaded OrElse activityHistoryLoading Then Return
            activityHistoryLoading = True
            Dim previousCursor = Cursor.Current
            Try
                Cursor.Current = Cursors.WaitCursor
                ' The Using block disposes the loading indicator even if loading throws.
                Using New Helpers.FormYuklemeGosterici(Me, "Geçmiş aktiviteler yükleniyor ...")
                    activityHistoryLoaded = LoadActivityHistory()
                End Using
            Finally
                activityHistoryLoading = False
                Cursor.Current = previousCursor
            End Try

        ElseIf XtraTabControl2.SelectedTabPage Is XtraTabPage3 Then
            ' Documents need both a path and a saved record number; without either the page stays
            ' empty.
            If activityDocumentsLoaded OrElse activityDocumentsLoading OrElse
               String.IsNullOrWhiteSpace(activityDocumentPath) OrElse
               String.IsNullOrWhiteSpace(txtsirano.Text) Then
                Return
            End If
            activityDocumentsLoading = True
            Dim previousCursor = Cursor.Current
            Try
                Cursor.Current = Cursors.WaitCursor
                activityDocumentsLoaded = LoadActivityDocuments(activityDocumentPath)
                ' The documents control is shown only when loading succeeded.
                UserDocument1.Visible = activityDocumentsLoaded
            Finally
                activityDocumentsLoading = False
                Cursor.Current = previousCursor
            End Try
        End If
    End Sub


    ''' <summary>
    ''' These field initializers run before the constructor body and take their settings from the
    ''' shared Islemler state, which must already be set up.
    ''' </summary>
    Private Baglanti As New SqlConnection(Islemler.Command.Connection.ConnectionString)
    Private Msg As New ObredexCommon.Obredex.Editors.Messages(Islemler.ApplicationName)
    Private Bekle As Boolean = False
    Private Yetki As New ObredexCommon.Obredex.Yetki.Controls(Islemler.KulInfo.KULYETKIKOD, Islemler.Command)
    Private con As New ObredexCommon.Obredex.Convert

    Public Sub New(ByVal frefno As Integer, ByVal fkod As String, ByVal fmodul As Integer)

        ' Bu çağrı Tasarımcı için gereklidir.
        InitializeComponent()
        ' This runs right after InitializeComponent, so the controls created by the designer
        ' already exist when it runs.
        InitializeActivityBehavior()
        ' InitializeComponent() çağrısından sonra başlangıç işlemlerinizi ekleyin.
        teklifrefno = frefno
        Kod = fkod
        modul = fmodul

        ' Parametreler is called last, after the reference number, code and module have been
        ' stored.
        Parametreler()
    End Sub
    Public Sub New(ByVal frefno As Integer, ByVal fkod As String, ByVal fmodul As Integer, flantek As Boolean)

        ' Bu çağrı Tasarımcı için gereklidir.
        InitializeComponent()
        InitializeActivityBehavior()
        ' InitializeComponent() çağrısından sonra başlangıç işlemlerinizi ekleyin.
        teklifrefno = frefno
        Kod = fkod
        modul = fmodul
        ' Only this overload sets lantek; the other constructor leaves it at its default value.
        lantek = flantek
        Parametreler()
    End Sub
End Class
