' Sets up the activity form's responsive layout once at runtime. It records row and minimum
' heights in 96-DPI units and wires control events to layout and state refreshes. On load it fits
' the form to the screen's working area and centres it, then recomputes rows and workspace.
' Resizes and activity-tab selection recompute the workspace again.
Imports System.ComponentModel
Imports DevExpress.XtraTab

Partial Public Class FrmAktivite
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    Private Sub InitializeActivityBehavior()
        ' Returning early keeps handlers from being attached twice and skips all of this in the
        ' designer.
        If workspaceReady OrElse LicenseManager.UsageMode = LicenseUsageMode.Designtime Then Return

        ' At 144 DPI the scale is 1.5, so a 60-pixel row is stored as 40.
        Dim scale = DeviceDpi / 96.0
        reminderDesignHeight = CInt(TableLayoutActivity.RowStyles(6).Height / scale)
        offerDesignHeight = CInt(TableLayoutActivity.RowStyles(2).Height / scale)
        ' The editor's minimum is what remains of the table's minimum after the reminder and offer
        ' rows.
        editorDesignMinimumHeight = CInt(TableLayoutActivity.MinimumSize.Height / scale) - reminderDesignHeight - offerDesignHeight
        workspaceReady = True

        AddHandler ClientSizeChanged, AddressOf ActivityWorkspaceSizeChanged
        AddHandler chkhatirlat.Toggled, AddressOf ActivityReminderChanged
        AddHandler txtTeklifDurum.VisibleChanged, AddressOf ActivityReminderChanged
        AddHandler txtaktivitenot.TextChanged, AddressOf ActivityDescriptionChanged
        AddHandler expandDescription.Click, AddressOf ToggleDescriptionArea
        AddHandler txtsirano.TextChanged, AddressOf ActivityRecordChanged
        AddHandler XtraTabControl2.SelectedPageChanged, AddressOf ActivityWorkspacePageChanged

        UpdateActivityRows()
        UpdateDescriptionCount()
        UpdateActivityRecordState()
    End Sub

    Private Function LayoutPixels(value As Integer) As Integer
        ' Inverse of the stored scaling: 40 at 144 DPI gives 60 pixels.
        Return CInt(value * DeviceDpi / 96.0)
    End Function

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        If Not workspaceReady Then Return

        Dim area = Screen.FromControl(If(Owner, Me)).WorkingArea
        MinimumSize = New Size(Math.Min(MinimumSize.Width, area.Width), Math.Min(MinimumSize.Height, area.Height))
        If WindowState = FormWindowState.Normal Then
            ' The 24-pixel margin applies only in the Normal state.
            Size = New Size(Math.Min(Width, area.Width - 24), Math.Min(Height, area.Height - 24))
            Location = New Point(area.Left + (area.Width - Width) \ 2, area.Top + (area.Height - Height) \ 2)
        End If
        UpdateActivityRows()
        UpdateActivityWorkspace()
    End Sub

    Private Sub ActivityWorkspaceSizeChanged(sender As Object, e As EventArgs)
        UpdateActivityWorkspace()
    End Sub

    Private Sub ActivityWorkspacePageChanged(sender As Object, e As TabPageChangedEventArgs)
        ' Page changes arriving while updatingWorkspace is set are ignored.
        If Not workspaceReady OrElse updatingWorkspace Then Return

        If XtraTabControl2.SelectedTabPage Is activityPage Then UpdateActivityWorkspace()
        LoadSelectedActivitySection()
    End Sub
End Class
