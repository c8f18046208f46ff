' Shows the open activities of a record and lets the user create, edit, save, complete and delete
' an activity and its list of involved users. The key of the current activity is held in the form
' fields modul, teklifrefno and Kod, with the number in txtsirano. AktiviteKomut binds that key
' into every read and write, so Eski_teklifduz_activite sets the fields before it reads, and
' Yeni_teklifduz_activite keeps them. Bekle marks unsaved edits: editing handlers set it, and
' load, new and save clear it. While it is set, opening another activity or starting a new one
' asks the user first. After each write, getir refreshes the history grid, and AktiviteNoGoster
' makes the saved number current so the next save updates that row instead of inserting a new one.
Imports System.IO
Imports System.Data.SqlClient
Imports ObredexCommon.Islemler
Imports ObredexCommon.Obredex.Data
Imports ObredexCommon.Obredex.Editors
Imports ObredexCommon.Obredex.Enums
Imports ObredexForms

Partial Public Class FrmAktivite
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    ''' <summary>
    ''' Prepares the form once. GridView2 is handed to SaveRestore with the layout path, the user
    ''' code and the form name. Any exception here is swallowed, so the form still opens if a step
    ''' fails.
    ''' </summary>
    Private Sub FrmAktivite_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            EkipList()
            ' The involved-users grid holds a single column of user codes, so its header is
            ' hidden.
            GridView1.OptionsView.ShowColumnHeaders = False

            Dim layout As New SaveRestore(LayoutPath, KulKod)
            layout.EventObject(GridView2, Name)

            ' The quote-status field applies only to the ObredexTeklif module.
            If modul = Moduller.ObredexTeklif Then
                lblTeklifDurum.Visible = True
                txtTeklifDurum.Visible = True
            Else
                lblTeklifDurum.Visible = False
                txtTeklifDurum.Visible = False
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Refreshing goes through InvalidateActivityHistory. The save, complete and delete handlers
    ''' each call getir after they change rows.
    ''' </summary>
    Public Overloads Sub getir()
        InvalidateActivityHistory()
    End Sub

#Region "Activity History"
    ''' <summary>
    ''' Builds one statement over TEKAKT and TEKAKTILG for the current teklifrefno, Kod and user
    ''' scope, and binds the result to GridControl2. It returns True on success. On any failure it
    ''' returns False after Msg.Hata has shown the error.
    ''' </summary>
    Private Function LoadActivityHistory() As Boolean
        Try
            Dim refno, carkod As String
            ' With teklifrefno 0 there is no ref filter. With 57 the fragment is " AND TEKAKTREFNO
            ' = '57'", which is added to each branch except the lead branch's own ref test.
            refno = If(teklifrefno = 0, "", " AND TEKAKTREFNO = '" & teklifrefno & "'")
            ' This code filter is added only to the customer branch. Kod itself travels as the
            ' @Kod parameter.
            carkod = If(Kod = "", "", " AND TEKAKTKOD = @Kod")

            ' Involved-user scope. A TEKAKTILG row passes when its user code matches @SatKod, or
            ' when that user's department equals the current user's. The subquery reads "WHERE
            ' 1=<param>". When GDepartmanAktiviteGor is 1 it returns the department. Any other
            ' value gives NULL, which never equals the quoted department, so only the @SatKod test
            ' is left. Quotes in KulDepartman are doubled to keep the literal intact.
            Dim sarti As String = "(TEKAKTILGSATKOD LIKE @SatKod OR " & "(" + "SELECT KULDEPARTMAN FROM " + MasterName + "..TKULDETAY" + " WHERE 1=" & ObredexCommon.Obredex.Params.ParamList.CRM.GDepartmanAktiviteGor &
                " AND KULKOD COLLATE Turkish_CI_AS=TEKAKTILGSATKOD)='" + KulDepartman.Replace("'", "''") + "')"

            'Aktivite listesini bizim mantıkla lokaldaki tablolarla düzenleyelim

            Dim strQuery As String = "SELECT * FROM (" & _
                                     "SELECT distinct case" & vbCrLf &
                                        "when TEKAKTMODUL=" & Moduller.Teklif & " then 'Teklif'" & vbCrLf &
                                        "when TEKAKTMODUL=" & Moduller.ObredexTeklif & " then 'Obredex Teklif'" & vbCrLf &
                                        "when TEKAKTMODUL=" & Moduller.ServisTeklif & " then 'Servis Teklif'" & vbCrLf &
                                        "when TEKAKTMODUL=" & Moduller.Musteri_Adayi & " THEN 'Müşteri Adayı'" & vbCrLf &
                                        "when TEKAKTMODUL=" & Moduller.Satınalmateklif & " THEN 'Satınalma Teklifi'" & vbCrLf &
                                        "when TEKAKTMODUL=" & Moduller.Servis & " THEN 'Servis'" & vbCrLf &
                                        "when TEKAKTMODUL=" & Moduller.Cari & " THEN 'Müşteri' else '' end as 'AKTTIP'," & vbCrLf &
                                     "CASE WHEN TEKAKTMODUL=" & Moduller.Cari & " THEN (SELECT CARUNVAN FROM CARKART WHERE CARKOD=TEKAKTKOD) " & vbCrLf &
                                        "WHEN TEKAKTMODUL=" & Moduller.Musteri_Adayi & " AND ISNULL(TEKAKTREFNO,0)<>0 THEN (SELECT TOP 1 SATUNVAN FROM SATKART WHERE SATKOD=(SELECT SATTEKFISCARKOD  FROM SATTEKFIS WHERE SATTEKFISID=TEKAKTREFNO))" & vbCrLf &
                                        "WHEN TEKAKTMODUL=" & Moduller.ObredexTeklif & " THEN (SELECT TEKFISCARUNVAN FROM TMACTEKFIS WITH(NOLOCK) WHERE TEKFISID=TEKAKTREFNO)" & vbCrLf &
                                        "WHEN TEKAKTMODUL=" & Moduller.Teklif & " THEN (SELECT TEKFISCARUNVAN FROM TTEKFIS WITH(NOLOCK) WHERE TEKFISID=TEKAKTREFNO)" & vbCrLf &
                                        "WHEN TEKAKTMODUL=" & Moduller.ServisTeklif & " THEN (SELECT TEKFISCARUNVAN FROM TTEKFIS WITH(NOLOCK) WHERE TEKFISID=TEKAKTREFNO)" & vbCrLf &
                                        "WHEN TEKAKTMODUL=" & Moduller.Musteri_Adayi & " AND ISNULL(TEKAKTREFNO,0)=0 THEN (SELECT TOP 1 SATUNVAN FROM SATKART WHERE SATKOD=TEKAKTKOD)" & vbCrLf &
                                        "WHEN TEKAKTMODUL=" & Moduller.Servis & " THEN (SELECT CARUNVAN FROM CARKART WHERE CARKOD=(SELECT SERCARKOD  FROM TSERVIS WHERE SERID=TEKAKTREFNO))" & vbCrLf &
                                        "        ELSE NULL " & vbCrLf &
                                     "    END AS CARUNVAN," & vbCrLf &
                                       vbTab & "CASE " & vbCrLf &
                                        "    WHEN TEKAKTMODUL = " & Moduller.Cari & " " & vbCrLf &
                                        "        THEN (SELECT CARKOD FROM CARKART WHERE CARKOD = TEKAKTKOD)" & vbCrLf &
                                         vbCrLf &
                                        "    WHEN TEKAKTMODUL = " & Moduller.Musteri_Adayi & " " & vbCrLf &
                                        "         AND ISNULL(TEKAKTREFNO,0)<>0 " & vbCrLf &
                                        "        THEN (SELECT TOP 1 SATKOD FROM SATKART WHERE SATKOD = " & vbCrLf &
                                        "                 (SELECT SATTEKFISCARKOD FROM SATTEKFIS WHERE SATTEKFISID = TEKAKTREFNO))" & vbCrLf &
                                         vbCrLf &
                                        "    WHEN TEKAKTMODUL = " & Moduller.ObredexTeklif & " " & vbCrLf &
                                        "        THEN (SELECT TEKFISCARKOD FROM TMACTEKFIS WITH(NOLOCK) WHERE TEKFISID = TEKAKTREFNO)" & vbCrLf &
                                         vbCrLf &
                                        "    WHEN TEKAKTMODUL = " & Moduller.Teklif & " " & vbCrLf &
                                        "        THEN (SELECT TEKFISCARKOD FROM TTEKFIS WITH(NOLOCK) WHERE TEKFISID = TEKAKTREFNO)" & vbCrLf &
                                         vbCrLf &
                                        "    WHEN TEKAKTMODUL = " & Moduller.ServisTeklif & " " & vbCrLf &
                                        "        THEN (SELECT TEKFISCARKOD FROM TTEKFIS WITH(NOLOCK) WHERE TEKFISID = TEKAKTREFNO)" & vbCrLf &
                                         vbCrLf &
                                        "    WHEN TEKAKTMODUL = " & Moduller.Musteri_Adayi & " " & vbCrLf &
                                        "         AND ISNULL(TEKAKTREFNO,0)=0 " & vbCrLf &
                                        "        THEN (SELECT TOP 1 SATKOD FROM SATKART WHERE SATKOD = TEKAKTKOD)" & vbCrLf &
                                         vbCrLf &
                                        "    WHEN TEKAKTMODUL = " & Moduller.Servis & " " & vbCrLf &
                                        "        THEN (SELECT SERCARKOD FROM TSERVIS WHERE SERID = TEKAKTREFNO)" & vbCrLf &
                                         vbCrLf &
                                        "    ELSE NULL" & vbCrLf &
                                        "END AS CARKOD," & vbCrLf & vbCrLf & vbCrLf &
                                     "(select COUNT(*) from TEKAKTACIK F WHERE F.TEKACIKKOD=TEKAKTKOD AND F.TEKACIKREFNO=TEKAKTREFNO AND F.TEKACIKSIRANO=TEKAKTSIRANO) AS YORUM," & vbCrLf & vbCrLf &
                                     "    -- Yeni adres bilgileri" & vbCrLf &
                                     "    (SELECT ADRIL FROM ADRESLER " & vbCrLf &
                                     "     WHERE ADRMODUL=TEKAKTMODUL AND ADRKOD1=TEKAKTKOD AND ADRITEMNO=1) AS ADRIL," & vbCrLf &
                                     "    (SELECT ADRULKE FROM ADRESLER " & vbCrLf &
                                     "     WHERE ADRMODUL=TEKAKTMODUL AND ADRKOD1=TEKAKTKOD AND ADRITEMNO=1) AS ADRULKE," & vbCrLf &
                                     "    (SELECT ADRILCE FROM ADRESLER " & vbCrLf &
                                     "     WHERE ADRMODUL=TEKAKTMODUL AND ADRKOD1=TEKAKTKOD AND ADRITEMNO=1) AS ADRILCE," & vbCrLf &
                                     "* FROM " & vbCrLf & vbCrLf &
                                     "(select * FROM TEKAKT INNER JOIN " & vbCrLf & vbCrLf &
                                     "(select TEKAKTILGREFNO,TEKAKTILGKOD,TEKAKTILGSIRANO from TEKAKTILG WHERE " & sarti & " " & If(teklifrefno = 0, "", "AND TEKAKTILGREFNO = '" & teklifrefno & "' ") & "AND " & vbCrLf &
                                     "(SELECT TOP 1 TEKAKTDURUMU FROM TEKAKT WHERE TEKAKTREFNO=TEKAKTILGREFNO  AND TEKAKTSIRANO=(SELECT MAX(TEKAKTSIRANO) FROM TEKAKT WHERE TEKAKTSIRANO=TEKAKTILGSIRANO AND TEKAKTKOD=TEKAKTILGKOD AND TEKAKTMODUL=TEKAKTILGMODUL AND TEKAKTREFNO=TEKAKTILGREFNO)) NOT IN ('Kazanıldı','Kaybedildi'))SS" & vbCrLf &
                                     "ON SS.TEKAKTILGREFNO=TEKAKTREFNO AND SS.TEKAKTILGSIRANO=TEKAKTSIRANO WHERE  TEKAKTMODUL IN (" & Moduller.Teklif & "," & Moduller.Satınalmateklif & "," & Moduller.ServisTeklif & "," & Moduller.ObredexTeklif & ") " & refno & vbCrLf &
                                     "UNION ALL" & vbCrLf & vbCrLf &
                                     "SELECT * FROM TEKAKT INNER JOIN " & vbCrLf &
                                     "(SELECT TEKAKTILGREFNO,TEKAKTILGKOD,TEKAKTILGSIRANO FROM TEKAKTILG WHERE " & sarti & " AND TEKAKTILGKOD<>'')SS" & vbCrLf &
                                     "ON TEKAKTKOD=SS.TEKAKTILGKOD AND TEKAKTSIRANO=SS.TEKAKTILGSIRANO WHERE TEKAKTMODUL=" & Moduller.Musteri_Adayi & " " & vbCrLf &
                                     "AND ISNULL((SELECT SATKOD FROM SATKART WHERE SATKOD =TEKAKTKOD),'')<>''  AND (TEKAKTDURUMU NOT LIKE '%Oluşturuldu%' and TEKAKTDURUMU NOT LIKE '%Nitelikli%') " & refno & If(Kod = "", "", " AND (ISNULL(TEKAKTREFNO,0)<>0 OR TEKAKTKOD = @Kod)") & vbCrLf &
                                     "UNION ALL" & vbCrLf &
                                     "SELECT * FROM TEKAKT INNER JOIN " & vbCrLf &
                                     "(SELECT TEKAKTILGREFNO,TEKAKTILGKOD,TEKAKTILGSIRANO FROM TEKAKTILG WHERE " & sarti & " AND TEKAKTILGREFNO<>0)SS" & vbCrLf &
                                     "ON TEKAKTREFNO=SS.TEKAKTILGREFNO AND TEKAKTSIRANO=SS.TEKAKTILGSIRANO WHERE TEKAKTMODUL=" & Moduller.Servis & " " & refno & vbCrLf &
                                     "UNION ALL" & vbCrLf &
                                     "SELECT * FROM TEKAKT INNER JOIN " & vbCrLf &
                                     "(SELECT TEKAKTILGREFNO,TEKAKTILGKOD,TEKAKTILGSIRANO FROM TEKAKTILG WHERE " & sarti & " AND TEKAKTILGKOD<>'')SS" & vbCrLf &
                                     "ON TEKAKTKOD=SS.TEKAKTILGKOD AND TEKAKTSIRANO=SS.TEKAKTILGSIRANO WHERE TEKAKTMODUL=" & Moduller.Cari & " " & refno & carkod & " )A" &
                                     ")X WHERE 1=1 " &
                                     If(teklifrefno = 0, "", "AND X.TEKAKTREFNO = '" & teklifrefno & "'") &
                                     If(Kod = "", "", "AND X.CARKOD = @Kod") &
                                     "  AND X.TEKAKTDURUMU NOT LIKE '%Oluşturuldu%' AND  X.TEKAKTDURUMU NOT LIKE '%Güncellendi%' ORDER BY X.TEKAKTTAR DESC, X.TEKAKTSIRANO DESC"


            ' The statement above unions four branches. The quote branch covers Teklif,
            ' Satınalmateklif, ServisTeklif and ObredexTeklif, and drops a quote whose latest
            ' activity is Kazanıldı or Kaybedildi. The lead branch is joined on code, needs an
            ' existing SATKART card, and skips Oluşturuldu and Nitelikli rows. The service branch
            ' is joined on a non-zero ref no. The customer branch is joined on code. The outer
            ' filter also drops Oluşturuldu and Güncellendi rows and sorts newest date first, then
            ' highest sequence.
            Dim cmdActivity As New SqlCommand(strQuery, Baglanti)
            ' With KULACIKLAMA1 = "1" the LIKE pattern is "%", so every involved user matches and
            ' the user sees all activities. Otherwise the pattern is the user's own code, with no
            ' wildcards, and a null KulKod becomes "".
            cmdActivity.Parameters.AddWithValue("@SatKod", If(KulInfo.KULACIKLAMA1 = "1", "%", If(KulKod, "")))
            ' @Kod is used in the customer and lead branches and in the outer "X.CARKOD = @Kod"
            ' test. CARKOD is resolved per module: from CARKART for customers, from the quote's
            ' TEKFISCARKOD for quotes, from SATTEKFIS or SATKART for leads, and from TSERVIS for
            ' services. So with a non-empty Kod, only rows whose resolved customer code equals Kod
            ' are kept.
            cmdActivity.Parameters.AddWithValue("@Kod", If(Kod, ""))

            ' The grid is bound to the DataTable filled from the command. The extra columns AKTTIP
            ' (module label), CARUNVAN, YORUM (comment count from TEKAKTACIK) and the first
            ' ADRESLER address come from the query itself.
            GridControl2.DataSource = DataFill.Datatable(cmdActivity)

            ' Any sort the user applied is dropped, then GridColumn1 sorts descending, which takes
            ' over from the ORDER BY of the query.
            GridView2.ClearSorting()
            GridColumn1.SortOrder = DevExpress.Data.ColumnSortOrder.Descending

            ' Walks the data rows by index and blanks reminder dates that hold the stored empty
            ' value, so the grid shows an empty cell instead of 1900.
            For i As Integer = 0 To GridView2.DataRowCount - 1

                ' A DBNull date turns into "" through ToString, so null dates are skipped as well.
                If GridView2.GetRowCellValue(i, "TEKAKTHATTAR").ToString().Trim() = "" Then
                    Continue For
                End If
                ' A value like "01.01.1900 00:00:00" formats to "01.01.1900" and is blanked. A
                ' string that CDate cannot parse throws, and the whole load returns False.
                Dim DataValue As String = CDate(GridView2.GetRowCellValue(i, "TEKAKTHATTAR").ToString().Trim()).ToString("dd.MM.yyyy")
                If DataValue = "01.01.1900" Then
                    GridView2.SetRowCellValue(i, "TEKAKTHATTAR", "")
                End If

            Next

            Return True
        Catch ex As Exception
            Msg.Hata(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Makes sure the folder exists before UserDocument1 reads it. CreateDirectory does nothing
    ''' when the folder is already there. It returns False after showing the error on failure.
    ''' </summary>
    Private Function LoadActivityDocuments(documentPath As String) As Boolean
        Try
            Directory.CreateDirectory(documentPath)
            UserDocument1.Getir(documentPath)
            Return True
        Catch ex As Exception
            Msg.Hata(ex)
            Return False
        End Try
    End Function

#End Region

    ''' <summary>
    ''' Closes the form; nothing is saved here.
    ''' </summary>
    Private Sub BarButtonItem3_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick

        Try
            Close()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The reminder date and note can be edited only while the reminder switch is on. Toggling the
    ''' switch counts as an unsaved edit.
    ''' </summary>
    Private Sub chkhatirlat_Toggled(sender As System.Object, e As System.EventArgs) Handles chkhatirlat.Toggled
        Try
            Bekle = True
            If chkhatirlat.IsOn = False Then
                txthatnot.Enabled = False
                txthattar.Enabled = False
            Else
                txthatnot.Enabled = True
                txthattar.Enabled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Double-clicking a history row loads that activity into the editor. A negative handle means
    ''' no data row is focused, so nothing happens.
    ''' </summary>
    Private Sub GridControl2_DoubleClick(sender As Object, e As EventArgs) Handles GridControl2.DoubleClick
        Try
            If GridView2.FocusedRowHandle < 0 Then Exit Sub

            ' With unsaved edits, loading another activity would overwrite them, so the user must
            ' confirm first.
            If Bekle = True Then
                If Msg.Sor(Msg.AskAdd, True) = Windows.Forms.DialogResult.OK Then

                Else
                    Exit Sub
                End If
            End If

            'TASK 3295 a nöbetçi kişiler müşteri adayı olduğunda teklif formu kapatılmadan yapılan telefon görüşmesi EK2 başlığından kayıt altına alınma sağlandı.
            Dim tekrefno As Integer = GridView2.GetFocusedRowCellValue("TEKAKTREFNO").ToString
            ' The row's module replaces the form's modul, so one list can open activities of
            ' several modules.
            Dim tekmodul As Integer = GridView2.GetFocusedRowCellValue("TEKAKTMODUL").ToString

            ' Activities tied to a reference are keyed with an empty code, and those without one
            ' are keyed by the form's Kod. For example, ref 0 loads (modul, 0, Kod, sirano) and
            ' ref 42 loads (modul, 42, "", sirano).
            Eski_teklifduz_activite(tekmodul, _
                                    tekrefno, _
                                    GridView2.GetFocusedRowCellValue("TEKAKTSIRANO"), _
                                    If(tekrefno = 0, Kod, ""))

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Editor buttons by index: 0 picks users from FrmListKulKart and adds them, 2 removes the
    ''' typed code from the grid, and 4 adds the typed codes.
    ''' </summary>
    Private Sub txtilgili_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtilgili.ButtonClick
        Try
            If e.Button.Index = 0 Then
                Dim frm As New FrmListKulKart()
                If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    If frm.Result.Count = 1 Then
                        ' One pick replaces the text. Several picks are appended with ";"
                        ' separators, which GridEkle splits again.
                        txtilgili.Text = frm.Result(0).KulKod.Trim
                    ElseIf frm.Result.Count > 1 Then
                        For Each row As FrmListKulKart.IResult In frm.Result
                            txtilgili.Text += If(txtilgili.Text.Trim = "", "", ";") + row.KulKod
                        Next
                    End If
                End If
                frm.Dispose()
                GridEkle()
            ElseIf e.Button.Index = 2 Then
                If txtilgili.Text.Trim <> "" Then
                    ' Runs backwards so that deleting row i does not shift rows still to be
                    ' visited. The whole text is compared, so a text holding several ";"-separated
                    ' codes matches no row.
                    For i As Integer = GridView1.DataRowCount - 1 To 0 Step -1
                        If GridView1.GetRowCellValue(i, "TEKAKTILGSATKOD").ToString.Trim = txtilgili.Text.Trim Then
                            GridView1.DeleteRow(i)
                        End If
                    Next
                    txtilgili.Text = ""
                End If
            ElseIf e.Button.Index = 4 Then
                GridEkle()
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Moves the ";"-separated user codes typed in txtilgili into the involved-users grid. Each
    ''' code must exist in the master user table and is added only once. An unknown code shows a
    ''' message and the loop goes on with the next code. The text box is cleared after the loop.
    ''' </summary>
    Public Sub GridEkle()
        Try
            Dim iliVarMi As String = ""
            If txtilgili.Text.Trim <> "" Then
                ' The connection is closed and reopened, so the readers below start on a freshly
                ' opened connection.
                If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
                Baglanti.Open()
                Dim CMD As New SqlClient.SqlCommand
                Dim dr As SqlClient.SqlDataReader
                CMD.Connection = Baglanti

                ' Codes are used exactly as split, without trimming, both for the lookup and for
                ' the duplicate check.
                For Each str As String In txtilgili.Text.Split(";")
                    CMD.CommandText = "SELECT KULKOD FROM " & MasterName & "..TKULDETAY WITH(NOLOCK) WHERE KULKOD=@KulKod"
                    CMD.Parameters.Clear()
                    CMD.Parameters.AddWithValue("@KulKod", str)
                    dr = CMD.ExecuteReader
                    If dr.Read Then
                        iliVarMi = dr.Item("KULKOD").ToString.Trim
                        dr.Close()
                        Dim ilicount As Integer = 0
                        ' Duplicate check against the trimmed codes already in the grid. The first
                        ' match is enough to skip the add.
                        For x As Integer = 0 To GridView1.DataRowCount - 1
                            If GridView1.GetRowCellValue(x, "TEKAKTILGSATKOD").ToString.Trim = str Then
                                ilicount += 1
                                Exit For
                            End If
                        Next
                        If ilicount = 0 Then
                            ' A new grid row is added and its code cell set, then refreshed so the
                            ' value commits to the bound table. Focus is then moved back to the
                            ' first row.
                            GridView1.AddNewRow()
                            GridView1.SetFocusedRowCellValue("TEKAKTILGSATKOD", str)
                            GridView1.RefreshRow(GridView1.FocusedRowHandle)
                            GridView1.RefreshRowCell(GridView1.FocusedRowHandle, GridView1.FocusedColumn)
                            GridView1.RefreshData()
                            GridView1.FocusedRowHandle = 0
                        End If
                        dr.Close()
                    Else
                        dr.Close()
                        Msg.Mesaj("Seçmiş Olduğunuz İlgili Tabloda Kayıtlı Değil ...", True)
                    End If
                Next

                txtilgili.Text = ""
                If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            Else
                ' An empty text box only prompts for a selection and returns focus to the editor.
                Msg.Mesaj("Lütfen İlgili Seçimi Yapınız ...", True)
                txtilgili.Focus()
                Exit Sub
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub GridControl1_DoubleClick(sender As Object, e As EventArgs) Handles GridControl1.DoubleClick
        Try

            ' Double-click on the involved-users grid has no action beyond this empty-grid check.
            If GridView1.DataRowCount = 0 Then
                Exit Sub
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' New activity button. It refuses when the record has been closed, and otherwise clears the
    ''' editor through Yeni_teklifduz_activite.
    ''' </summary>
    Private Sub BarButtonItem2_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick

        Try
            ' With unsaved edits, the user must confirm before the editor is cleared.
            If Bekle = True Then

                If Msg.Sor(Msg.AskNew, True) = Windows.Forms.DialogResult.OK Then

                Else
                    Exit Sub
                End If

            End If

            ' A record with a reference is checked by the status of its latest activity.
            If teklifrefno > 0 Then

                Dim dr As SqlDataReader
                Dim tekaktdurumu As String = ""

                If Baglanti.State = ConnectionState.Open Then Baglanti.Close()

                Baglanti.Open()
                Dim CMD As New SqlClient.SqlCommand
                CMD.Connection = Baglanti
                ' Takes the status of the row with the highest sequence for this ref, across all
                ' modules and codes. For example, with sequences 1 to 3 it reads the status of
                ' sequence 3.
                CMD.CommandText = "select TEKAKTDURUMU from TEKAKT WHERE TEKAKTREFNO='" & teklifrefno & "' and TEKAKTSIRANO=(select MAX(TEKAKTSIRANO) from TEKAKT" & vbCrLf &
                                  "WHERE TEKAKTREFNO='" & teklifrefno & "')"
                dr = CMD.ExecuteReader
                If dr.Read Then
                    tekaktdurumu = dr.Item("TEKAKTDURUMU").ToString.Trim
                End If
                dr.Close()
                If Baglanti.State = ConnectionState.Open Then Baglanti.Close()

                'TASK 3019 SON AKTİVİTESİ KAZANILDI KAYBEDİLDİ OLANA TEKRAR AKTİVİTE KAYDEDİLEMEYECEK
                If tekaktdurumu = "Kazanıldı" Or tekaktdurumu = "Kaybedildi" Then
                    If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
                    Msg.Mesaj("Teklif Aktivitesi Durumu " & tekaktdurumu & " Olarak İşaretlenmiş." & vbCrLf &
                              "Yeni Aktivite Yapılamaz ...", True)
                    Exit Sub
                End If
            Else

                'TASK 2646 SATIŞ SİSTEMİ ÇALIŞIYOR İSE MÜŞTERİ ADAYINA NİTELİKLİ HALE GETİRİLDİĞİNDE GEREKLİLİKLER EKLENDİ
                If modul = Moduller.Musteri_Adayi Then
                    ' For a lead without a reference, a SATKART card with a non-empty
                    ' SATOZELKARTNO blocks new activities.
                    Dim dr As SqlDataReader

                    If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
                    Baglanti.Open()
                    Dim CMD As New SqlClient.SqlCommand
                    CMD.Connection = Baglanti
                    CMD.CommandText = "select TOP 1 SATOZELKARTNO from SATKART WITH(NOLOCK) WHERE SATKOD=@Kod AND SATOZELKARTNO<>''"
                    CMD.Parameters.AddWithValue("@Kod", If(Kod, ""))
                    dr = CMD.ExecuteReader
                    If dr.Read Then
                        dr.Close()
                        If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
                        Msg.Mesaj("Müşteri Adayı Nitelikli Hale Getirilmiş." & vbCrLf &
                                  "Aktiveti Kayıt Edilemez ...", True)
                        Exit Sub
                    End If
                    dr.Close()
                    If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
                End If
            End If

            Yeni_teklifduz_activite()

        Catch ex As Exception

        End Try

    End Sub

    ' The WHERE of one activity and of its involved persons, by the key (modul, refno, kod, sirano).
    Private Const AktAnahtar As String = " WHERE TEKAKTMODUL=@Modul AND TEKAKTREFNO=@RefNo AND TEKAKTKOD=@Kod AND TEKAKTSIRANO=@SiraNo"
    ''' <summary>
    ''' Same key on the involved-users table. Both use the same parameter names, so one command from
    ''' AktiviteKomut can run either statement, or both in one batch.
    ''' </summary>
    Private Const IlgAnahtar As String = " WHERE TEKAKTILGMODUL=@Modul AND TEKAKTILGREFNO=@RefNo AND TEKAKTILGKOD=@Kod AND TEKAKTILGSIRANO=@SiraNo"

    ''' <summary>
    ''' A command on Baglanti carrying the form's key and the given sirano as @Modul, @RefNo, @Kod
    ''' and @SiraNo.
    ''' </summary>
    Private Function AktiviteKomut(sql As String, sirano As Integer) As SqlCommand
        ' The command is not opened here, so callers must open Baglanti before executing it.
        Dim cmd As New SqlCommand(sql, Baglanti)
        cmd.Parameters.AddWithValue("@Modul", modul)
        cmd.Parameters.AddWithValue("@RefNo", teklifrefno)
        ' A null Kod is sent as "", which matches rows stored with an empty code.
        cmd.Parameters.AddWithValue("@Kod", If(Kod, ""))
        ' The next-number query passes 0 because its SQL does not use @SiraNo.
        cmd.Parameters.AddWithValue("@SiraNo", sirano)
        Return cmd
    End Function

    ''' <summary>
    ''' Empties the form for a new activity of the current key; the current user is its first
    ''' involved person.
    ''' </summary>
    Public Sub Yeni_teklifduz_activite()
        Try
            ' An empty txtsirano is what makes the next save insert rather than update.
            txtsirano.Text = ""
            txteskiaktivite.Text = ""
            txtaktivetar.EditValue = Now
            txtAktiviteTipi.EditValue = ""
            txtaktivitenot.Text = ""
            chkhatirlat.IsOn = False
            txthattar.EditValue = Nothing
            txthatnot.Text = ""
            ' These assignments fire the switch and type handlers, which set Bekle; it is cleared
            ' again at the end of this method.
            chktamam.Checked = False
            txtiptalnedeni.EditValue = Nothing
            chkfireli.Visible = False
            chkfiresiz.Visible = False
            ' Sil, Tamamlandı (also after a "Kazanıldı" lock) and Kopyala follow the old-activity
            ' field, even when it was already blank.
            txteskiaktivite_EditValueChanged(txteskiaktivite, EventArgs.Empty)
            txtekleyen.Text = KulKod
            txtguncelleyen.Text = ""
            txtguncellemetar.Text = ""
            ' A one-column table named like the grid column, seeded with the current user as the
            ' first involved user.
            Dim ilgililer As New DataTable
            ilgililer.Columns.Add("TEKAKTILGSATKOD")
            ilgililer.Rows.Add(KulKod)
            GridControl1.DataSource = ilgililer
            ShowActivityEntry()
            ' Must come after all control changes, since the toggle and type handlers above set
            ' Bekle back to True.
            Bekle = False
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Kanban's form: the activity of this form's module.
    ''' </summary>
    Public Sub Eski_teklifduz_activite(frefno As Integer, fsirano As Integer, fkod As String)
        ' Used when the module is already known: keeps the form's current modul.
        Eski_teklifduz_activite(modul, frefno, fsirano, fkod)
    End Sub

    ''' <summary>
    ''' Loads a saved activity and its involved persons into the form.
    ''' </summary>
    Public Sub Eski_teklifduz_activite(fmodul As Integer, frefno As Integer, fsirano As Integer, fkod As String)
        Try
            ' The key fields must be set before AktiviteKomut runs, because it reads them. They
            ' stay changed even when the load fails below.
            modul = fmodul
            teklifrefno = frefno
            Kod = fkod
            ' When no row matches the key, Rows(0) throws, and the error is shown with the editor
            ' only partly filled.
            Dim r As DataRow = DataFill.Datatable(AktiviteKomut("SELECT * FROM TEKAKT" & AktAnahtar, fsirano)).Rows(0)
            txtaktivetar.EditValue = r("TEKAKTTAR")
            ' The type first: it shows the loss reason, which is set after it.
            txtAktiviteTipi.EditValue = r("TEKAKTDURUMU").ToString.Trim
            ' A DBNull reason becomes Nothing, so the lookup shows empty.
            txtiptalnedeni.EditValue = If(IsDBNull(r("TEKAKTIPTLNDID")), Nothing, r("TEKAKTIPTLNDID"))
            txtaktivitenot.Text = r("TEKAKTNOT").ToString
            ' Only a Boolean True switches the reminder on; DBNull and False both give off.
            chkhatirlat.IsOn = True.Equals(r("TEKAKTHATIRLAT"))
            ' 1900-01-01 is how an empty reminder date is stored.
            txthattar.EditValue = If(IsDate(r("TEKAKTHATTAR")) AndAlso CDate(r("TEKAKTHATTAR")).Year > 1900, r("TEKAKTHATTAR"), Nothing)
            txthatnot.Text = r("TEKAKTHATNOT").ToString
            ' Same rule for the completion flag: only a stored True ticks it.
            chktamam.Checked = True.Equals(r("TEKAKTTAMAM"))
            txtekleyen.Text = r("TEKAKTEKLEYEN").ToString.Trim
            txtguncelleyen.Text = r("TEKAKTGUNCELLEYEN").ToString.Trim
            txtguncellemetar.Text = r("TEKAKTGUNCELLEMETAR").ToString
            ' Result blocks the UI thread until the involved users are read, using the connection
            ' string of Command rather than Baglanti.
            GridControl1.DataSource = New Services.AktiviteService(Command.Connection.ConnectionString).IlgilileriGetirAsync(If(Kod, ""), teklifrefno, fsirano, modul).Result
            ' Also sets txteskiaktivite, so this activity counts as an existing one.
            AktiviteNoGoster(fsirano)
            ShowActivityEntry()
            ' Cleared last, since setting the type and switch above marked the form as edited.
            Bekle = False
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the number of the activity on screen, marks it as an existing one and points the
    ''' documents tab at its own folder (after txtsirano, whose change clears the path).
    ''' </summary>
    Private Sub AktiviteNoGoster(sirano As Integer)
        ' Integer-to-text conversion; a later save reads this back with CInt.
        txtsirano.Text = sirano
        txteskiaktivite.Text = sirano
        ' With modul 5, teklifrefno 57, an empty Kod and sirano 2, the folder is
        ' StartupPath\Aktivite\5_57__2.
        SetActivityDocumentPath(System.IO.Path.Combine(System.Windows.Forms.Application.StartupPath, "Aktivite", modul & "_" & teklifrefno & "_" & Kod & "_" & sirano))
    End Sub

    ''' <summary>
    ''' Kaydet (F2) and Kaydet-Yeni (Shift+F2): inserts (blank txtsirano) or updates the activity,
    ''' replaces its involved persons, sends each of them a notice and, for a won quote, turns the
    ''' quote into a sales order.
    ''' </summary>
    Private Sub BarButtonItem1_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick, BarButtonItem6.ItemClick
        Try
            ' Appending "" turns a Nothing EditValue into an empty string before Trim.
            Dim tip As String = (txtAktiviteTipi.EditValue & "").Trim
            ' The checks run in order: type, then loss reason for Kaybedildi, then a price choice
            ' while the fire options are shown. The first failing check wins and nothing is
            ' written.
            Dim uyari As String = If(tip = "", "Lütfen Aktivite Tipini Seçiniz ...",
                If(tip = "Kaybedildi" AndAlso txtiptalnedeni.EditValue & "" = "", "Lütfen Kaybedilme Nedenini Seçiniz ...",
                If(chkfireli.Visible AndAlso Not chkfireli.Checked AndAlso Not chkfiresiz.Checked, "Lütfen Fireli veya Firesiz Tutarı Seçiniz ...", "")))
            If uyari <> "" Then
                Msg.Mesaj(uyari, True)
                Exit Sub
            End If
            ' The fire options are shown only for a won quote.
            Dim kazanildi As Boolean = tip = "Kazanıldı" AndAlso chkfireli.Visible
            ' An empty number means a new activity.
            Dim yeni As Boolean = txtsirano.Text.Trim = ""

            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            Baglanti.Open()
            ' A new number is one more than the highest for (modul, refno, kod). For example,
            ' existing 1, 2 and 4 give 5, and none gives 1. Editing keeps the shown number.
            Dim sirano As Integer = If(yeni, CInt(AktiviteKomut("SELECT ISNULL(MAX(TEKAKTSIRANO),0)+1 FROM TEKAKT WHERE TEKAKTMODUL=@Modul AND TEKAKTREFNO=@RefNo AND TEKAKTKOD=@Kod", 0).ExecuteScalar()), CInt(txtsirano.Text.Trim))
            ' The insert stores TEKAKTTAMAM as 0 and sets both adder and updater to the current
            ' user. The update leaves completion and adder as they were.
            Dim cmd As SqlCommand = AktiviteKomut(If(yeni,
                "INSERT INTO TEKAKT(TEKAKTMODUL,TEKAKTREFNO,TEKAKTKOD,TEKAKTSIRANO,TEKAKTTAR,TEKAKTDURUMU,TEKAKTNOT,TEKAKTHATIRLAT,TEKAKTHATTAR,TEKAKTHATNOT,TEKAKTIPTLNDID,TEKAKTTAMAM,TEKAKTEKLEYEN,TEKAKTEKLEMETAR,TEKAKTGUNCELLEYEN,TEKAKTGUNCELLEMETAR)" &
                " VALUES(@Modul,@RefNo,@Kod,@SiraNo,@Tar,@Durum,@Not,@Hatirlat,@HatTar,@HatNot,@Iptal,0,@KulKod,@Simdi,@KulKod,@Simdi)",
                "UPDATE TEKAKT SET TEKAKTTAR=@Tar,TEKAKTDURUMU=@Durum,TEKAKTNOT=@Not,TEKAKTHATIRLAT=@Hatirlat,TEKAKTHATTAR=@HatTar,TEKAKTHATNOT=@HatNot,TEKAKTIPTLNDID=@Iptal," &
                "TEKAKTGUNCELLEYEN=@KulKod,TEKAKTGUNCELLEMETAR=@Simdi" & AktAnahtar), sirano)
            cmd.Parameters.AddWithValue("@Tar", If(txtaktivetar.EditValue, Now))
            cmd.Parameters.AddWithValue("@Durum", tip)
            cmd.Parameters.AddWithValue("@Not", txtaktivitenot.Text)
            cmd.Parameters.AddWithValue("@Hatirlat", chkhatirlat.IsOn)
            ' With the reminder off or no valid date, the empty-date value 1900-01-01 is written,
            ' which the loaders treat as blank.
            cmd.Parameters.AddWithValue("@HatTar", If(chkhatirlat.IsOn AndAlso IsDate(txthattar.EditValue), CDate(txthattar.EditValue), New Date(1900, 1, 1)))
            cmd.Parameters.AddWithValue("@HatNot", txthatnot.Text)
            ' A Nothing reason is written as DBNull.
            cmd.Parameters.AddWithValue("@Iptal", If(txtiptalnedeni.EditValue, DBNull.Value))
            cmd.Parameters.AddWithValue("@KulKod", If(KulKod, ""))
            cmd.Parameters.AddWithValue("@Simdi", Now)
            cmd.ExecuteNonQuery()

            ' The same command, still holding the key parameters, replaces the involved users: it
            ' deletes them all, then inserts one row per grid row.
            cmd.CommandText = "DELETE FROM TEKAKTILG" & IlgAnahtar
            cmd.ExecuteNonQuery()
            cmd.CommandText = "INSERT INTO TEKAKTILG(TEKAKTILGMODUL,TEKAKTILGREFNO,TEKAKTILGKOD,TEKAKTILGSIRANO,TEKAKTILGSATKOD) VALUES(@Modul,@RefNo,@Kod,@SiraNo,@SatKod)"
            ' Added once and reassigned per row, so the insert is not rebuilt for each user.
            cmd.Parameters.AddWithValue("@SatKod", "")
            Dim ilgililer As New List(Of String)
            For i As Integer = 0 To GridView1.DataRowCount - 1
                ' Codes are kept for the notices sent after the connection is closed.
                ilgililer.Add(GridView1.GetRowCellValue(i, "TEKAKTILGSATKOD").ToString.Trim)
                cmd.Parameters("@SatKod").Value = ilgililer(i)
                cmd.ExecuteNonQuery()
            Next
            If kazanildi Then
                ' Stores the chosen price type on the quote. Validation ensured one option is
                ' ticked, so an unticked Firesiz means Fireli.
                cmd.CommandText = "UPDATE TEKFIS SET TEKFISFIYTIP=@FiyTip WHERE TEKFISREFNO=@RefNo"
                cmd.Parameters.AddWithValue("@FiyTip", If(chkfiresiz.Checked, "Firesiz", "Fireli"))
                cmd.ExecuteNonQuery()
            End If
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()

            ' One notice per involved user, carrying the completion state: 1 when ticked, else 0.
            For Each ilgili As String In ilgililer
                Mesaj_yaz(teklifrefno, If(Kod, ""), sirano, modul, ilgili, If(chktamam.Checked, 1, 0), KulKod)
            Next
            ' The order is opened only after the activity and its users are stored and the
            ' connection is closed.
            If kazanildi Then siparis_acma_kayit(teklifrefno)
            ' Makes the saved number current, so the next save on this form updates the same row.
            AktiviteNoGoster(sirano)
            getir()
            Bekle = False
            Msg.Mesaj(Msg.Saved, False)
            ' Kaydet-Yeni (BarButtonItem6) then clears the editor for another activity of the same
            ' key.
            If e.Item Is BarButtonItem6 Then Yeni_teklifduz_activite()
        Catch ex As Exception
            ' The connection is closed here too, so a failed write does not leave it open for the
            ' next call.
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub BarButtonItem8_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem8.ItemClick
        Try
            ' Only a saved activity can be completed.
            If txtsirano.Text.Trim = "" Then Exit Sub
            ' FrmAktiviteTamam checks that the user is involved and writes the completion.
            Dim frm As New FrmAktiviteTamam(teklifrefno, If(Kod, ""), modul, CInt(txtsirano.Text.Trim))
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The tick mirrors what the dialog stored, and the history is reloaded.
                chktamam.Checked = True
                getir()
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub BarButtonItem9_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem9.ItemClick
        Try
            ' Needs a saved activity and the user's confirmation.
            If txtsirano.Text.Trim = "" OrElse Msg.Sor(Msg.AskDelete, True) <> Windows.Forms.DialogResult.OK Then Exit Sub
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            Baglanti.Open()
            ' One batch on the same key removes the involved users first, then the activity.
            AktiviteKomut("DELETE FROM TEKAKTILG" & IlgAnahtar & "; DELETE FROM TEKAKT" & AktAnahtar, CInt(txtsirano.Text.Trim)).ExecuteNonQuery()
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            ' The editor is emptied because the shown activity no longer exists.
            Yeni_teklifduz_activite()
            getir()
        Catch ex As Exception
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub txthattar_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txthattar.ButtonClick
        Try

        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtAktiviteTipi_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtAktiviteTipi.SelectedIndexChanged
        ' Any type change counts as an unsaved edit, even one made while loading. The loaders
        ' clear the flag afterwards.
        Bekle = True
        Try
            ' A Nothing EditValue throws here, and the empty Catch skips the rest of the
            ' visibility updates.
            If txtAktiviteTipi.EditValue.ToString.Trim = "Kaybedildi" Then
                txtiptalnedeni.Visible = True
                ' A lost activity shows the loss reason instead of the completion box.
                chktamam.Visible = False
            Else
                txtiptalnedeni.Visible = False
                chktamam.Visible = True
            End If

            If txtAktiviteTipi.EditValue.ToString.Trim = "Kazanıldı" Then
                ' A won activity hides the completion box and disables completion. Leaving this
                ' type does not enable the button again here.
                chktamam.Visible = False
                'TASK 2053 TEKLİF EKRANANINDA EK BUTONLARDAN TEKLİFİ OLUŞTURMA SİLİNDİ ARTIK KULLANILMIYOR
                BarButtonItem8.Enabled = False
                chkfireli.Visible = False
                chkfiresiz.Visible = False
                ' The fire options show only when layout analysis is configured, the module is
                ' Teklif, or lantek is set. Save treats them as marking a won quote.
                If Config(0).MdlYerlesimAnalizi = True Or modul = Moduller.Teklif Or lantek = True Then
                    chkfireli.Visible = True
                    chkfiresiz.Visible = True
                End If
            End If

            'TASK 3907 Yazılım Teklifinde EK2 da Kazanıldı seçeneğinden gelen chkfireli ve chkfiresiz seçenekleri görünmemeli
            If modul = 110 Then
                chkfireli.Visible = False
                chkfiresiz.Visible = False
            End If

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' The loss reason and its button show with the "Kaybedildi" type. The reason is cleared only
    ''' when the type changes, not when its page is merely hidden.
    ''' </summary>
    Private Sub txtiptalnedeni_VisibleChanged(sender As Object, e As EventArgs) Handles txtiptalnedeni.VisibleChanged
        Try
            ' The open button is shown and hidden together with the reason editor.
            btnac.Visible = txtiptalnedeni.Visible
            If txtiptalnedeni.Visible Then
                ' The reason list is read again each time the editor is shown, ordered by title.
                ' The stored value is the reason ID.
                txtiptalnedeni.Properties.DataSource = DataFill.Datatable(New SqlCommand("SELECT TEKIPTLNDID,TEKIPTLNDBASLIK FROM TEKIPTLND ORDER BY TEKIPTLNDBASLIK", Baglanti))
                txtiptalnedeni.Properties.ValueMember = "TEKIPTLNDID"
                txtiptalnedeni.Properties.DisplayMember = "TEKIPTLNDBASLIK"
            ElseIf (txtAktiviteTipi.EditValue & "").Trim <> "Kaybedildi" Then
                txtiptalnedeni.EditValue = Nothing
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the reason dropdown.
    ''' </summary>
    Private Sub btnac_Click(sender As Object, e As EventArgs) Handles btnac.Click
        Try
            txtiptalnedeni.ShowPopup()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
End Class
