' Enters and edits one task in TGOREV along with its involved persons in TGOREVILG. yeni_gorev
' resets the screen to a blank task, and eski_gorev loads a stored task by ID. The save handler
' inserts the task when txtid is empty and updates it otherwise, then rewrites the involved rows
' from GridView2. Persons reach GridView2 either as codes typed or picked into ButtonEdit1 (via
' gridekle) or as the members of a team chosen in txtEkip; both paths check each code against
' TKULDETAY in the MasterName database and skip codes already listed. Every database method uses
' the shared Baglanti connection, and the bekle flag tracks unsaved edits so that closing,
' starting a new task or opening the list asks for confirmation first.
Imports System.Data.SqlClient
Imports ObredexCommon.Islemler
Imports DevExpress.XtraEditors.Controls
Imports ObredexCommon.Obredex.Editors

Public Class FrmGorevEkle
    ''' <summary>
    ''' True while the screen holds edits not yet saved. The text, grid and ButtonEdit1 change
    ''' handlers set it; a successful save, yeni_gorev and eski_gorev clear it.
    ''' </summary>
    Dim bekle As Boolean = False
    ''' <summary>
    ''' One connection is shared by all database methods of the form. Each method closes it if it is
    ''' open before calling Open, because opening an already open SqlConnection throws.
    ''' </summary>
    Dim Baglanti As New SqlConnection(Command.Connection.ConnectionString)
    Dim Msg As New Messages(ApplicationName)
    Dim Con As New ObredexCommon.Obredex.Convert
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' The grid column editor turns each ILGILI code into a name by matching KULKOD in
        ' DtKullanicilar and showing KULADI. The save handler also reads this display text to fill
        ' ILGILIADI.
        RepositoryItemLookUpEdit1.DataSource = DtKullanicilar
        RepositoryItemLookUpEdit1.ValueMember = "KULKOD"
        RepositoryItemLookUpEdit1.DisplayMember = "KULADI"
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Serves both save buttons. A description and at least one involved row are required before
    ''' any database work starts.
    ''' </summary>
    Private Sub btnKaydet_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKaydet.ItemClick,
        btnKaydetYeni.ItemClick
        Try
            If txtaciklama.Text.Trim = "" Then
                Msg.Mesaj("Lütfen Görev Tanımı Giriniz ...", True)
                txtaciklama.Focus()
                Exit Sub
            End If
            If GridView2.DataRowCount = 0 Then
                Msg.Mesaj("Lütfen İlgili Seçimi Yapınız ...", True)
                ButtonEdit1.Focus()
                Exit Sub
            End If
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            Baglanti.Open()
            Dim cmd As New SqlCommand
            cmd.Connection = Baglanti
            ' A null priority is sent as an empty string rather than as a database null.
            cmd.Parameters.AddWithValue("@oncelik", If(txtoncelik.EditValue, "").ToString)
            cmd.Parameters.AddWithValue("@aciklama", txtaciklama.Text.Trim)
            cmd.Parameters.AddWithValue("@baslangic", CDate(txtbaslangic.EditValue).Date)
            ' Dates keep only their date part, while times are sent separately as HH:mm text. For
            ' example, a time editor holding 14:05:37 is stored as "14:05".
            cmd.Parameters.AddWithValue("@baslasaat", CDate(txtBaslaSaat.EditValue).ToString("HH:mm"))
            cmd.Parameters.AddWithValue("@bitis", CDate(txtbitis.EditValue).Date)
            cmd.Parameters.AddWithValue("@bitissaat", CDate(txtBitisSaat.EditValue).ToString("HH:mm"))
            Dim id As Integer
            ' An empty txtid means the task has never been saved, so it is inserted. Otherwise
            ' txtid holds the ID to update, and TAMAMLANDI and the adder columns are left as they
            ' are.
            If txtid.Text.Trim = "" Then
                ' A new task: not completed, added by the current user; SCOPE_IDENTITY gives its id.
                cmd.CommandText = "INSERT INTO TGOREV (TARIH,ONCELIK,ACIKLAMA,BASLANGIC,BASLANGICSAAT,BITIS,BITISSAAT,TAMAMLANDI,EKLEYEN,EKLEYENADI)" & vbCrLf &
                    "VALUES (@tarih,@oncelik,@aciklama,@baslangic,@baslasaat,@bitis,@bitissaat,0,@ekleyen,@ekleyenadi)" & vbCrLf &
                    "SELECT SCOPE_IDENTITY()"
                cmd.Parameters.AddWithValue("@tarih", Now)
                cmd.Parameters.AddWithValue("@ekleyen", If(KulKod, ""))
                cmd.Parameters.AddWithValue("@ekleyenadi", If(KulAdi, ""))
                ' ExecuteScalar returns the SCOPE_IDENTITY result of the batch's second statement.
                ' CInt turns it into the new ID that the involved rows below refer to.
                id = CInt(cmd.ExecuteScalar())
            Else
                ' CInt throws on non-numeric text. The Catch then reports the error before any
                ' statement has run.
                id = CInt(txtid.Text.Trim)
                cmd.CommandText = "UPDATE TGOREV SET ONCELIK=@oncelik,ACIKLAMA=@aciklama,BASLANGIC=@baslangic,BASLANGICSAAT=@baslasaat," & vbCrLf &
                    "BITIS=@bitis,BITISSAAT=@bitissaat WHERE ID=@id"
                cmd.Parameters.AddWithValue("@id", id)
                cmd.ExecuteNonQuery()
            End If
            ' The involved persons are replaced by the grid's rows; the name is the one the grid shows.
            cmd.Parameters.Clear()
            ' Clearing first keeps @id from being bound twice in the update path, where it was
            ' already added.
            cmd.Parameters.AddWithValue("@id", id)
            cmd.CommandText = "DELETE FROM TGOREVILG WHERE GOREV_ID=@id"
            cmd.ExecuteNonQuery()
            cmd.CommandText = "INSERT INTO TGOREVILG (GOREV_ID,ILGILI,ILGILIADI) VALUES (@id,@ilgili,@ilgiliadi)"
            ' Both parameters are created once with placeholder values. Only their Value changes
            ' for each grid row, so one command serves every insert.
            cmd.Parameters.AddWithValue("@ilgili", "")
            cmd.Parameters.AddWithValue("@ilgiliadi", "")
            For i As Integer = 0 To GridView2.DataRowCount - 1
                cmd.Parameters("@ilgili").Value = GridView2.GetRowCellValue(i, "ILGILI").ToString.Trim
                ' ILGILIADI takes the name the lookup editor shows for the code, so it depends on
                ' that code being present in DtKullanicilar.
                cmd.Parameters("@ilgiliadi").Value = RepositoryItemLookUpEdit1.GetDisplayText(GridView2.GetRowCellValue(i, "ILGILI"))
                cmd.ExecuteNonQuery()
            Next
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            ' Writing the ID back makes the next save of this screen an update rather than a
            ' second insert. It also refreshes the record number caption through
            ' txtid_EditValueChanged.
            txtid.Text = id
            bekle = False
            Msg.Mesaj(Msg.Saved, False)
            ' e.Item tells which of the two handled buttons was pressed.
            If e.Item Is btnKaydetYeni Then yeni_gorev()
        Catch ex As Exception
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Asks only while bekle is set. On OK, or when nothing is pending, the form is disposed and
    ''' closing goes ahead; otherwise closing is cancelled.
    ''' </summary>
    Private Sub FrmGorevEkle_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            If bekle = True Then
                If Msg.Sor("Ekrandaki Bilgi Kayıt Edilmemiş." & vbNewLine &
                "Yinede Çıkmak İstediğinizden Emin misiniz ...", True) = DialogResult.OK Then
                    Me.Dispose()
                    e.Cancel = False
                Else
                    e.Cancel = True
                End If
            Else
                Me.Dispose()
                e.Cancel = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The empty Then branch lets an OK answer fall through to yeni_gorev, while any other answer
    ''' leaves the screen untouched.
    ''' </summary>
    Private Sub btnYeni_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYeni.ItemClick
        Try
            If bekle = True Then
                If Msg.Sor("Ekrandaki Bilgi Kayıt Edilmemiş." & vbNewLine &
                "Yinede Yeni Görev Açmak İstediğinizden Eminmsiniz ...", True) = DialogResult.OK Then
                Else
                    Exit Sub
                End If

            End If
            yeni_gorev()

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Resets every field to a blank task dated today, and both time editors to midnight. Clearing
    ''' txtid makes the next save an insert. bekle is cleared last because the assignments above can
    ''' raise the change handlers that set it.
    ''' </summary>
    Sub yeni_gorev()
        Try
            txtid.Text = ""
            txtoncelik.EditValue = "Normal Öncelik"
            txtaciklama.Text = ""
            txtbaslangic.EditValue = Today
            txtbitis.EditValue = Today
            txtBaslaSaat.EditValue = Today
            txtBitisSaat.EditValue = Today
            ' A new task starts with the current user as its only involved person.
            Dim dt As New DataTable
            ' The table has a single ILGILI column, matching the one eski_gorev loads, so
            ' GridView2 binds the same way for new and stored tasks.
            dt.Columns.Add("ILGILI")
            dt.Rows.Add(KulKod)
            GridControl2.DataSource = dt
            txtekleyen.Text = KulAdi
            bekle = False
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the form from the TGOREV row with this ID. If no row matches, it returns and leaves
    ''' the screen as it was.
    ''' </summary>
    Sub eski_gorev(ByVal id As Integer)
        Try
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            Baglanti.Open()
            Dim cmd As New SqlCommand
            cmd.Connection = Baglanti
            cmd.CommandText = "SELECT * FROM TGOREV WITH(NOLOCK) WHERE ID=@id"
            cmd.Parameters.AddWithValue("@id", id)
            Dim rtr As SqlDataReader = cmd.ExecuteReader
            If Not rtr.Read Then
                rtr.Close()
                Baglanti.Close()
                Exit Sub
            End If
            txtoncelik.EditValue = rtr.Item("ONCELIK").ToString.Trim
            txtaciklama.Text = rtr.Item("ACIKLAMA").ToString.Trim
            txtbaslangic.EditValue = rtr.Item("BASLANGIC")
            txtbitis.EditValue = rtr.Item("BITIS")
            ' The times are stored as HH:mm text.
            txtBaslaSaat.EditValue = CDate(rtr.Item("BASLANGICSAAT").ToString)
            txtBitisSaat.EditValue = CDate(rtr.Item("BITISSAAT").ToString)
            txtekleyen.Text = rtr.Item("EKLEYENADI").ToString.Trim
            ' The reader must be closed before the same connection and command run the
            ' involved-persons query; that query reuses the @id parameter already bound.
            rtr.Close()
            cmd.CommandText = "SELECT ILGILI FROM TGOREVILG WITH(NOLOCK) WHERE GOREV_ID=@id ORDER BY ILGILI"
            Dim dt As New DataTable
            Dim ad As New SqlDataAdapter(cmd)
            ad.Fill(dt)
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            GridControl2.DataSource = dt
            ' txtid is set last so that a following save updates this task. bekle is cleared after
            ' all assignments, for the same reason as in yeni_gorev.
            txtid.Text = id
            bekle = False
        Catch ex As Exception
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            Msg.Hata(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Mirrors the ID into the caption; for example, ID 42 shows "Kayıt No:42".
    ''' </summary>
    Private Sub txtid_EditValueChanged(sender As Object, e As EventArgs) Handles txtid.EditValueChanged
        Try
            Me.txtkayitno.Caption = "Kayıt No:" & Me.txtid.Text.Trim()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Typing in ButtonEdit1 counts as an unsaved change.
    ''' </summary>
    Private Sub txtilgili_TextChanged(sender As Object, e As EventArgs) Handles ButtonEdit1.TextChanged
        Try
            bekle = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Adds each ";"-separated user code typed in ButtonEdit1 to the involved persons once, if it
    ''' is in TKULDETAY; a code that is not gets a message. Then clears the text.
    ''' </summary>
    Sub gridekle()
        Try
            If ButtonEdit1.Text.Trim <> "" Then
                If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
                Baglanti.Open()
                Dim cmd As New SqlCommand
                cmd.Connection = Baglanti
                ' MasterName is joined into the text as the database name, since a name cannot be
                ' a parameter; the code itself goes in as @kulkod.
                cmd.CommandText = "SELECT KULKOD FROM " & MasterName & "..TKULDETAY WITH(NOLOCK) WHERE KULKOD=@kulkod"
                ' Each part is trimmed before the lookup and the duplicate check. For example, "A;
                ' B" looks up "A" and then "B".
                For Each kod As String In ButtonEdit1.Text.Split(";"c)
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@kulkod", kod.Trim)
                    ' Only whether a row exists matters, so the reader is closed right after Read
                    ' in both branches, before the next part reuses the command.
                    Dim rtr As SqlDataReader = cmd.ExecuteReader
                    If rtr.Read Then
                        rtr.Close()
                        Dim sat As Integer = 0
                        ' sat becomes 1 at the first grid row whose trimmed ILGILI equals the
                        ' code, so a code already listed is not added again.
                        For s As Integer = 0 To GridView2.DataRowCount - 1
                            If GridView2.GetRowCellValue(s, "ILGILI").ToString.Trim = kod.Trim Then
                                sat += 1
                                Exit For
                            End If
                        Next
                        If sat = 0 Then
                            ' The new row gets only the code; its name appears through the
                            ' column's lookup editor.
                            GridView2.AddNewRow()
                            GridView2.SetFocusedRowCellValue("ILGILI", kod.Trim)
                            GridView2.RefreshData()
                            GridView2.FocusedRowHandle = 0
                        End If
                    Else
                        rtr.Close()
                        Msg.Mesaj("Seçmiş Olduğunuz İlgili Tabloda Kayıtlı Değil ...", True)
                    End If
                Next
                ' The text is cleared whether or not every code was found.
                ButtonEdit1.Text = ""
                If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            Else
                Msg.Mesaj("Lütfen İlgili Seçimi Yapınız ...", True)
                ButtonEdit1.Focus()
            End If
        Catch ex As Exception
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Button index 0 picks users from FrmListKulKart and adds them through gridekle. Index 2
    ''' removes the grid rows whose code equals the text. Index 4 adds the typed codes. Other
    ''' indices do nothing.
    ''' </summary>
    Private Sub txtilgili_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        Try
            If e.Button.Index = 0 Then
                Dim frm As New ObredexForms.FrmListKulKart()
                If frm.ShowDialog() = DialogResult.OK Then
                    ' A single pick replaces the text; several are appended, ";"-separated.
                    If frm.Result.Count = 1 Then ButtonEdit1.Text = ""
                    For Each row As ObredexForms.FrmListKulKart.IResult In frm.Result
                        ' For example, picking "A" and "B" into an empty box gives "A;B", and the
                        ' same two picks after "X" give "X;A;B".
                        ButtonEdit1.Text += If(ButtonEdit1.Text.Trim = "", "", ";") + row.KulKod.Trim
                    Next
                    gridekle()
                End If
            ElseIf e.Button.Index = 2 Then
                If ButtonEdit1.Text.Trim <> "" Then
                    ' Walks backwards so that deleting row i does not shift the rows still to be
                    ' checked. The whole trimmed text is compared, so a ";"-separated list matches
                    ' no row.
                    For i As Integer = GridView2.DataRowCount - 1 To 0 Step -1
                        If GridView2.GetRowCellValue(i, "ILGILI").ToString.Trim = ButtonEdit1.Text.Trim Then GridView2.DeleteRow(i)
                    Next
                    ButtonEdit1.Text = ""
                End If
            ElseIf e.Button.Index = 4 Then
                gridekle()
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub



    Private Sub GridControl1_DoubleClick(sender As Object, e As EventArgs)

    End Sub

    Private Sub BarButtonItem8_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        Try
            ' CInt throws on an empty txtid, and the Catch ignores the error, so nothing opens for
            ' an unsaved task.
            Dim frm As New FrmGorevTamam(CInt(Me.txtid.Text.Trim))
            frm.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FrmGorevEkle_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' The team lookup is filled as the form loads.
            hatirlat()
            EkipList()
        Catch ex As Exception
        End Try
    End Sub

    Sub hatirlat()
        Try
        Catch ex As Exception
        End Try
    End Sub

    Private Sub chkHatirlat_Toggled(sender As Object, e As EventArgs)
        Try
            hatirlat()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Lists the teams whose EKIPSATKOD equals KulKod, one entry per description and EKIPFISID
    ''' pair. The lookup stores EKIPFISID and shows EKIPACIKLAMA.
    ''' </summary>
    Sub EkipList()
        Try
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            Baglanti.Open()
            Dim cmd As New SqlCommand
            cmd.Connection = Baglanti

            cmd.CommandText = "SELECT EKIPACIKLAMA,EKIPFISID FROM TEKAKTEKIP WHERE EKIPSATKOD=@kulkod
GROUP BY EKIPACIKLAMA,EKIPFISID ORDER BY EKIPACIKLAMA"
            cmd.Parameters.AddWithValue("@kulkod", If(KulKod, ""))

            Dim ad As New SqlDataAdapter(cmd)
            Dim tablo As New DataTable
            ad.Fill(tablo)

            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            txtEkip.Properties.DataSource = tablo
            txtEkip.Properties.ValueMember = "EKIPFISID"
            txtEkip.Properties.DisplayMember = "EKIPACIKLAMA"
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    Private Sub txtEkip_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtEkip.ButtonClick
        Try
            ' Button index 2 opens FrmIlgiliEkip and reloads the team list when it returns OK, so
            ' teams defined there become selectable.
            If e.Button.Index = 2 Then
                Dim frm As New FrmIlgiliEkip(True)
                If frm.ShowDialog() = DialogResult.OK Then
                    Me.EkipList()

                End If
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Copies every member of the picked team into GridView2, once each. Members missing from
    ''' TKULDETAY are skipped, with one message per missing member.
    ''' </summary>
    Private Sub txtEkip_EditValueChanged(sender As Object, e As EventArgs) Handles txtEkip.EditValueChanged
        Try
            ' Nothing means no team is chosen. This includes the reset at the end of this handler,
            ' which re-enters here and does nothing.
            If Me.txtEkip.EditValue IsNot Nothing Then
                If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
                Baglanti.Open()
                Dim cmd As New SqlCommand
                cmd.Connection = Baglanti
                cmd.CommandText = "select * from TEKAKTEKIP WITH(NOLOCK) WHERE EKIPFISID=@fisid ORDER BY EKIPKULKOD"
                cmd.Parameters.AddWithValue("@fisid", Me.txtEkip.EditValue.ToString)
                Dim ad As New SqlDataAdapter(cmd)
                Dim dt As New DataTable
                ' All member rows are read into dt first, so the per-member reader below is the
                ' only one open on the connection.
                ad.Fill(dt)
                For v As Integer = 0 To dt.Rows.Count - 1
                    ' The text is reassigned inside the loop because the same command ran the team
                    ' query, and clearing the parameters drops @fisid.
                    cmd.CommandText = "SELECT KULKOD,KULADI FROM " & MasterName & "..TKULDETAY WITH(NOLOCK) WHERE KULKOD=@kulkod"
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@kulkod", dt(v).Item("EKIPKULKOD").ToString().Trim)
                    Dim rtr As SqlDataReader
                    rtr = cmd.ExecuteReader
                    ' As in gridekle, a member is added only if TKULDETAY has the code and the
                    ' grid does not yet list it; each missing member shows its own message.
                    If rtr.Read Then
                        rtr.Close()
                        Dim sat As Integer = 0
                        For s As Integer = 0 To Me.GridView2.DataRowCount - 1
                            If Me.GridView2.GetRowCellValue(s, "ILGILI").ToString.Trim = dt(v).Item("EKIPKULKOD").ToString.Trim Then
                                sat = sat + 1
                                Exit For
                            End If
                        Next
                        If sat = 0 Then

                            Me.GridView2.AddNewRow()
                            Me.GridView2.SetFocusedRowCellValue("ILGILI", dt(v).Item("EKIPKULKOD").ToString.Trim)
                            GridView2.RefreshRow(GridView2.FocusedRowHandle)
                            GridView2.RefreshRowCell(GridView2.FocusedRowHandle, GridView2.FocusedColumn)
                            GridView2.RefreshData()
                            GridView2.FocusedRowHandle = 0
                        End If
                        rtr.Close()
                    Else
                        rtr.Close()
                        Msg.Mesaj("Seçmiş Olduğunuz İlgili Listede Kayıtlı Değil ...", True)
                    End If
                Next
                ' Clearing the selection lets the same team be picked again later, since choosing
                ' it then counts as a new change.
                Me.txtEkip.EditValue = Nothing

                If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            End If

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub RepositoryItemButtonEdit1_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles RepositoryItemButtonEdit1.ButtonClick
        Try
            ' Deletes the focused grid row; GridView2_RowDeleted then marks the form as changed.
            Me.GridView2.DeleteRow(Me.GridView2.FocusedRowHandle)

        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnKapat_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKapat.ItemClick
        Try
            ' Closing runs FrmGorevEkle_FormClosing, which asks about unsaved edits.
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnListe_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnListe.ItemClick
        Try
            ' After confirming that pending edits may be lost, loads the first task chosen in
            ' FrmListGorev, converting its GorevKod with CInt to the ID eski_gorev expects.
            If bekle = True Then
                If Msg.Sor(Msg.AskAdd, True) = DialogResult.OK Then

                Else
                    Exit Sub
                End If

            End If
            Dim frm As New FrmListGorev(True)
            If frm.ShowDialog() = DialogResult.OK Then
                Me.eski_gorev(CInt(frm.Iresult.Item(0).GorevKod))
            End If

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub GridView2_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView2.CellValueChanged
        Try
            ' Any grid cell edit counts as an unsaved change.
            bekle = True

        Catch ex As Exception
        End Try
    End Sub

    Private Sub GridView2_RowDeleted(sender As Object, e As DevExpress.Data.RowDeletedEventArgs) Handles GridView2.RowDeleted
        Try
            ' Removing a grid row counts as an unsaved change.
            bekle = True

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Only the user whose code matches the trimmed EKLEYEN of the task may delete it. Anyone else
    ''' gets a message and nothing is removed.
    ''' </summary>
    Private Sub btnSil_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSil.ItemClick
        Try
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            Baglanti.Open()
            Dim cmd As New SqlCommand
            cmd.Connection = Baglanti

            cmd.CommandText = "select TOP 1 EKLEYEN,TAMAMLANDI from TGOREV where ID=@id"
            cmd.Parameters.AddWithValue("@id", Me.txtid.Text.Trim)
            Dim rtr As SqlDataReader = cmd.ExecuteReader

            If rtr.Read Then
                If rtr.Item("EKLEYEN").ToString.Trim = KulKod Then
                    ' The reader is closed before asking, because the delete runs on the same
                    ' connection.
                    rtr.Close()
                    If Msg.Sor(Msg.AskDelete, True) = DialogResult.OK Then
                        ' TGOREVILG rows go first and the task second, both under the @id already
                        ' bound. The form is then reset to a blank task.
                        cmd.CommandText = "DELETE FROM TGOREVILG WHERE GOREV_ID=@id" & vbCrLf & "DELETE FROM TGOREV WHERE ID=@id"
                        cmd.ExecuteNonQuery()
                        Baglanti.Close()
                        yeni_gorev()
                    End If
                Else
                    If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
                    Msg.Mesaj("Size Ait Olmayan Görevi Silemezsiniz ...", True)
                    Exit Sub
                End If
                rtr.Close()
            End If
            rtr.Close()
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()

        Catch ex As Exception
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub txtaciklama_TextChanged(sender As Object, e As EventArgs) Handles txtaciklama.TextChanged, txtBaslaSaat.TextChanged, txtBitisSaat.TextChanged
        Try
            ' Edits to the description or to either time editor mark the form as unsaved.
            bekle = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FrmGorevEkle_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            ' Focus moves to the priority editor once the form is visible.
            Me.txtoncelik.Focus()
        Catch ex As Exception
        End Try
    End Sub
End Class
