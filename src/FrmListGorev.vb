' Lists the current user's tasks in two grids: GridControl1 holds tasks where the user is a
' related party, and GridControl2 holds tasks the user added for other people. Both lists are
' filled by liste through the shared Command object, using the user code as the parameter. When
' focus moves in either grid, the form's own connection is used to load the focused task's
' completion details and its related parties into GridControl3. Toolbar buttons open the add,
' edit, complete and export forms. In dialog mode, double-clicking a row in the first grid records
' its ID in Iresult and closes the form with OK.
Imports System.Data.SqlClient
Imports ObredexCommon.Islemler
Imports ObredexCommon.Obredex.Core
Imports ObredexCommon.Obredex.Data
Imports ObredexCommon.Obredex.Editors
Imports ObredexCommon.Obredex.Views
Public Class FrmListGorev
    ''' <summary>
    ''' This connection is separate from the shared Command and is used only by the two focus-change
    ''' handlers, which open and close it on every focus change.
    ''' </summary>
    Dim Baglanti As New SqlClient.SqlConnection(Command.Connection.ConnectionString)
    Dim Msg As New ObredexCommon.Obredex.Editors.Messages(ApplicationName)

    ''' <summary>
    ''' Carries a picked task ID back to the caller as text when the form runs in dialog mode.
    ''' </summary>
    Public Class Result
        Public Property GorevKod As String
    End Class

    ''' <summary>
    ''' Only GridControl1_DoubleClick adds to this list, and only when formdialog is True. Entries
    ''' are never removed here.
    ''' </summary>
    Public Iresult As New List(Of Result)

    Private formdialog As Boolean = False

    ''' <summary>
    ''' The parameter is untyped, so it is converted to Boolean when it is assigned to formdialog. A
    ''' value that cannot convert throws here.
    ''' </summary>
    Sub New(_formdialog)
        InitializeComponent()
        formdialog = _formdialog
    End Sub

    Private Sub BarButtonItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        Try
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' liste runs before the grid wrappers are created. Any exception in this handler is swallowed,
    ''' but liste reports its own errors through Msg.Hata.
    ''' </summary>
    Private Sub FrmListGorev_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            liste()

            Dim grid1 As New Grid(GridView2)
            grid1.ListeAyar(50, True)

            Dim grid2 As New Grid(GridView1)
            grid2.ListeAyar(50, True)

        Catch ex As Exception
        End Try
    End Sub

    Private Sub BarButtonItem1_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        Try
            Dim frm As New FrmGorevEkle

            frm.yeni_gorev()

            frm.ShowDialog()

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Ordering by BITIS lists the earliest end first. The same method is reused by the refresh
    ''' button.
    ''' </summary>
    Sub liste()
        Try
            Dim komut As String = "select * from TGOREV INNER JOIN TGOREVILG ON TGOREV.ID=GOREV_ID WHERE ILGILI=@KULKOD ORDER BY BITIS"


            ' Clearing the parameters matters because Command is shared; any parameters left over
            ' from an earlier use would otherwise still be sent with this query.
            Command.CommandText = komut
            ' Both queries below take the user code as @KULKOD.
            Command.Parameters.Clear()
            Command.Parameters.AddWithValue("@KULKOD", KulKod)

            GridControl1.DataSource = DataFill.Datatable(Command)

            ' The join yields one row per related party. DISTINCT over these columns collapses
            ' them, so a task added by the user with related parties A and B appears once, not
            ' twice.
            Dim komut2 As String = "select DISTINCT TGOREV.ID,TARIH,ONCELIK,ACIKLAMA,BASLANGIC,BITIS,TAMAMLANDI,EKLEYEN,EKLEYENADI " & _
                                   "from TGOREV " & _
                                   " INNER JOIN TGOREVILG ON TGOREV.ID=GOREV_ID " & _
                                   " WHERE EKLEYEN=@KULKOD AND ILGILI<>@KULKOD ORDER BY BITIS"

            ' Only the text changes; the @KULKOD parameter added above is still attached and is
            ' reused.
            Command.CommandText = komut2

            GridControl2.DataSource = DataFill.Datatable(Command)

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub


    Private Sub BarButtonItem4_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        Try
            liste()

        Catch ex As Exception
        End Try
    End Sub

    Private Sub BarButtonItem2_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Try
            ' The trimmed ID text is converted implicitly to Integer. If no row is focused, or the
            ' ID is not numeric, an exception is thrown and swallowed, so no form opens.
            Dim secilen As Integer = 0
            If XtraTabControl1.SelectedTabPage.Name.Trim = XtraTabPage1.Name Then
                secilen = GridView1.GetFocusedRowCellValue("ID").ToString.Trim
            Else
                secilen = GridView2.GetFocusedRowCellValue("ID").ToString.Trim
            End If
            Dim frm As New FrmGorevEkle

            frm.eski_gorev(secilen)
            ' The editor opens non-modally here, while the add button uses ShowDialog.
            frm.Show()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BarButtonItem8_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem8.ItemClick
        Try
            Dim secilen As Integer = 0
            ' The tab is identified by a literal name here, whereas BarButtonItem2 compares
            ' against XtraTabPage1.Name.
            If XtraTabControl1.SelectedTabPage.Name.Trim = "XtraTabPage1" Then
                secilen = GridView1.GetFocusedRowCellValue("ID").ToString.Trim
            Else
                secilen = GridView2.GetFocusedRowCellValue("ID").ToString.Trim
            End If
            Dim frm As New FrmGorevTamam(secilen)
            frm.Show()

        Catch ex As Exception
        End Try
    End Sub

    Private Sub GridView1_FocusedRowObjectChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowObjectChangedEventArgs) Handles GridView1.FocusedRowObjectChanged
        Try
            ' A negative handle means no data row is focused, so the detail fields and
            ' GridControl3 are cleared instead.
            If GridView1.FocusedRowHandle >= 0 Then

                ' Closing first prevents Open from failing if an earlier run left the connection
                ' open.
                If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
                Baglanti.Open()
                Dim command As New SqlClient.SqlCommand
                command.Connection = Baglanti
                command.Parameters.AddWithValue("@ID", GridView1.GetFocusedRowCellValue("ID").ToString.Trim)

                ' The TAMAMLANDI=1 filter means only completed tasks return a row; an incomplete
                ' task goes to the Else branch, which blanks the completion fields.
                command.CommandText = "select * from TGOREV WITH(NOLOCK) WHERE ID=@ID AND TAMAMLANDI=1"
                Dim dr As SqlClient.SqlDataReader = command.ExecuteReader
                If dr.Read Then
                    txttamamlayan.Text = dr.Item("TAMAMLAYAN").ToString.Trim
                    txttamammesaj.Text = dr.Item("TAMAMLAMA_MESAJI").ToString.Trim
                    ' The value is read as text and parsed with CDate, then shown as two-digit day
                    ' and month, a four-digit year and 24-hour time. If the text cannot be parsed,
                    ' execution jumps to the Catch, which closes the connection and reports the
                    ' error.
                    txttamamtar.Text = CDate(dr.Item("TAMAMLAMATAR").ToString.Trim).ToString("dd.MM.yyyy HH:mm:ss")
                    ' The reader must be closed before the adapter runs the next query on the same
                    ' connection; an open reader would block that command.
                    dr.Close()
                Else
                    dr.Close()
                    txttamamlayan.Text = ""
                    txttamammesaj.Text = ""
                    txttamamtar.Text = ""
                End If
                ' The @ID parameter already on the command is reused for the related-party query.
                command.CommandText = "select * from TGOREVILG where GOREV_ID=@ID order by ILGILI"
                Dim Dataadapter As New SqlClient.SqlDataAdapter(command)
                Dim Datatable As New DataTable
                Dataadapter.Fill(Datatable)
                GridControl3.DataSource = Datatable
                If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            Else
                txttamamlayan.Text = ""
                txttamammesaj.Text = ""
                txttamamtar.Text = ""
                ' Assigning an empty string clears the related-party grid.
                GridControl3.DataSource = ""
            End If
        Catch ex As Exception
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' This mirrors the GridView1 handler. The one difference is that it also clears GridControl3
    ''' when there is no completion row, just before the query below refills it.
    ''' </summary>
    Private Sub GridView2_FocusedRowObjectChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowObjectChangedEventArgs) Handles GridView2.FocusedRowObjectChanged
        Try
            If GridView2.FocusedRowHandle >= 0 Then
                If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
                Baglanti.Open()
                Dim command As New SqlClient.SqlCommand
                command.Connection = Baglanti
                command.Parameters.AddWithValue("@ID", GridView2.GetFocusedRowCellValue("ID").ToString.Trim)

                command.CommandText = "select * from TGOREV WITH(NOLOCK) WHERE ID=@ID AND TAMAMLANDI=1"
                Dim dr As SqlClient.SqlDataReader = command.ExecuteReader
                If dr.Read Then
                    txttamamlayan.Text = dr.Item("TAMAMLAYAN").ToString.Trim
                    txttamammesaj.Text = dr.Item("TAMAMLAMA_MESAJI").ToString.Trim
                    txttamamtar.Text = CDate(dr.Item("TAMAMLAMATAR").ToString.Trim).ToString("dd.MM.yyyy HH:mm:ss")
                    dr.Close()
                Else
                    dr.Close()
                    txttamamlayan.Text = ""
                    txttamammesaj.Text = ""
                    txttamamtar.Text = ""
                    GridControl3.DataSource = ""
                End If
                command.CommandText = "select * from TGOREVILG where GOREV_ID=@ID order by ILGILI"
                Dim Dataadapter As New SqlClient.SqlDataAdapter(command)
                Dim Datatable As New DataTable
                Dataadapter.Fill(Datatable)
                GridControl3.DataSource = Datatable
                If Baglanti.State = ConnectionState.Open Then Baglanti.Close()

            Else
                txttamamlayan.Text = ""
                txttamammesaj.Text = ""
                txttamamtar.Text = ""
                GridControl3.DataSource = ""
            End If
        Catch ex As Exception
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            Msg.Hata(ex)
        End Try
    End Sub
    Private Sub GridControl1_DoubleClick(sender As Object, e As EventArgs) Handles GridControl1.DoubleClick
        Try

            If GridView1.FocusedRowHandle >= 0 Then

                Dim rowgorev As Integer = CInt(GridView1.GetFocusedRowCellValue("ID").ToString.Trim)

                ' In dialog mode, setting DialogResult closes the modally shown form and returns
                ' OK to the caller, which can then read Iresult.
                If formdialog Then

                    Iresult.Add(New Result With {.GorevKod = rowgorev.ToString.Trim})

                    DialogResult = Windows.Forms.DialogResult.OK

                Else

                    Dim frm As New FrmGorevEkle()
                    frm.eski_gorev(rowgorev)
                    frm.ShowDialog()

                End If

            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Unlike the first grid, this grid ignores formdialog and always opens the editor non-modally.
    ''' </summary>
    Private Sub GridControl2_DoubleClick(sender As Object, e As EventArgs) Handles GridControl2.DoubleClick
        Try
            If GridView2.FocusedRowHandle >= 0 Then
                Dim rowgorev As Integer = CInt(GridView2.GetFocusedRowCellValue("ID").ToString.Trim)
                Dim frm As New FrmGorevEkle
                frm.eski_gorev(rowgorev)
                frm.Show()
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BarButtonItem5_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem5.ItemClick
        Try
            ' The export form is given whichever grid view belongs to the active tab.
            If XtraTabControl1.SelectedTabPage.Name.Trim = XtraTabPage1.Name Then
                Dim exportfrm As New ObredexForms.FrmExport(GridView1, "Görevlerim")
                exportfrm.Show()
            Else
                Dim exportfrm As New ObredexForms.FrmExport(GridView2, "Atamalarım")
                exportfrm.Show()
            End If
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' The form disposes itself as it closes, so it cannot be shown again afterwards.
    ''' </summary>
    Private Sub FrmListGorev_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            Me.Dispose()
        Catch ex As Exception
        End Try
    End Sub
End Class
