Imports System.IO
Imports System.Reflection
Imports DevExpress.XtraGrid.Views.Base
Imports ObredexCommon

''' <summary>
''' The jobs of issue 10 whose code the first commit holds: FrmAnamenu, FrmAktivitePano (with FrmAktiviteTamam and
''' FrmAktiviteAciklama), FrmAktiviteKanban, FrmAktiviteReport and FrmAktivite's history, involved persons, comments,
''' Kopyala and Yeni Aktivite. The session is FrmAnamenu's (user 87520); each test uses its own T10-* codes and days.
''' </summary>
<Collection("Database")>
Public Class ExistingJobTests
    ''' <summary>
    ''' Shared database fixture. Execute, Scalar and Table run SQL against it.
    ''' </summary>
    Private ReadOnly db As SqlServerFixture

    ''' <summary>
    ''' The setting must be written before FrmAnamenu is built, because the constructor fills the
    ''' static Islemler session from it (the Anamenu test checks this). The static KULACIKLAMA1 flag
    ''' is then reset so each test starts with the restricted pending list.
    ''' </summary>
    Public Sub New(fixture As SqlServerFixture)
        db = fixture
        Global.ZalmeRix.My.MySettings.Default("TfondbConnectionString") = fixture.ConnectionString
        Call New FrmAnamenu().Dispose()
        Islemler.KulInfo.KULACIKLAMA1 = ""
    End Sub

    ' An activity with the note "<kod> notu" (and, when complete, the message "<kod> tamam"), added and updated on gun.
    Private Sub Aktivite(kod As String, refNo As Integer, siraNo As Integer, modul As Integer, tamam As Boolean, gun As Date, durum As String, ParamArray ilgililer As String())
        ' Adder and updater are always 87520, the session's user code. The reminder is off, and
        ' the one day fills the activity, add and update dates.
        db.Execute("INSERT INTO TEKAKT (TEKAKTMODUL,TEKAKTREFNO,TEKAKTKOD,TEKAKTSIRANO,TEKAKTTAR,TEKAKTDURUMU,TEKAKTNOT,TEKAKTHATIRLAT,TEKAKTHATTAR,TEKAKTHATNOT,TEKAKTTAMAM,TEKAKTOKMESAJ,TEKAKTEKLEYEN,TEKAKTEKLEMETAR,TEKAKTGUNCELLEYEN,TEKAKTGUNCELLEMETAR) " &
                   "VALUES (@m,@r,@k,@s,@g,@d,@n,0,'19000101','',@t,@o,'87520',@g,'87520',@g)",
                   "@m", modul, "@r", refNo, "@k", kod, "@s", siraNo, "@g", gun, "@d", durum, "@n", kod & " notu", "@t", tamam, "@o", If(tamam, kod & " tamam", ""))
        ' Without ilgililer the activity has no involved rows, which leaves it out of
        ' user-filtered lists.
        For Each ilgili In ilgililer
            db.Execute("INSERT INTO TEKAKTILG (TEKAKTILGMODUL,TEKAKTILGREFNO,TEKAKTILGKOD,TEKAKTILGSIRANO,TEKAKTILGSATKOD) VALUES (@m,@r,@k,@s,@u)",
                       "@m", modul, "@r", refNo, "@k", kod, "@s", siraNo, "@u", ilgili)
        Next
    End Sub

    ' Inserts the row unless one with the same first value exists.
    Private Sub Ekle(tablo As String, kolonlar As String, ParamArray degerler As Object())
        ' Builds @p0..@pN and inserts only when no row shares the first column's value, so tests
        ' that add the same user or card do not collide. For example, Ekle("X","A,B",1,2) runs
        ' INSERT INTO X (A,B) SELECT @p0,@p1 WHERE NOT EXISTS (SELECT 1 FROM X WHERE A=@p0).
        Dim ps = Enumerable.Range(0, degerler.Length).Select(Function(i) "@p" & i).ToArray()
        ' SelectMany flattens the values into the name, value, name, value order that Execute
        ' expects.
        db.Execute($"INSERT INTO {tablo} ({kolonlar}) SELECT {String.Join(",", ps)} WHERE NOT EXISTS (SELECT 1 FROM {tablo} WHERE {kolonlar.Split(","c)(0)}=@p0)",
                   Enumerable.Range(0, degerler.Length).SelectMany(Function(i) {ps(i), degerler(i)}).ToArray())
    End Sub

    Private Sub Kullanici(kod As String, ad As String)
        Ekle("ETA_MASTERTLF..TKULDETAY", "KULKOD,KULADI", kod, ad)
    End Sub

    ''' <summary>
    ''' Comments are written with reference number 0 and module 2, so they attach only to customer
    ''' activities with the matching code and sequence number.
    ''' </summary>
    Private Sub Yorum(kod As String, siraNo As Integer, kulKod As String, metin As String)
        db.Execute("INSERT INTO ETA_TFONTECH_2023..TEKAKTACIK (TEKACIKKULKOD,TEKACIKACIKLAMA,TEKACIKILKTAR,TEKACIKSONTAR,TEKACIKKOD,TEKACIKREFNO,TEKACIKSIRANO,TEKACIKMODUL) " &
                   "VALUES (@u,@a,'20300101','20300101',@k,0,@s,2)", "@u", kulKod, "@a", metin, "@k", kod, "@s", siraNo)
    End Sub

    ''' <summary>The trimmed values of a column, of the rows whose TEKAKTKOD is kod when one is given.</summary>
    Private Shared Function Degerler(view As ColumnView, alan As String, Optional kod As String = Nothing) As String()
        ' Walks the data row handles 0..DataRowCount-1 in view order. That lets Odakla use an
        ' index into this array as a row handle.
        Return Enumerable.Range(0, view.DataRowCount).
            Where(Function(i) kod Is Nothing OrElse view.GetRowCellValue(i, "TEKAKTKOD").ToString().Trim() = kod).
            Select(Function(i) view.GetRowCellValue(i, alan).ToString().Trim()).ToArray()
    End Function

    Private Shared Sub Odakla(view As ColumnView, alan As String, deger As String)
        ' When a value appears more than once, the first matching row gets the focus.
        view.FocusedRowHandle = Array.IndexOf(Degerler(view, alan), deger)
    End Sub

    Private Shared Function Sirali(degerler As IEnumerable(Of String)) As String
        ' Ordinal order puts digits before letters, so {"T10-U2","87520"} becomes "87520 T10-U2".
        Return String.Join(" ", degerler.OrderBy(Function(x) x, StringComparer.Ordinal))
    End Function

    ''' <summary>Runs a step and returns the one form of type T it left open.</summary>
    Private Shared Function Acilan(Of T As Form)(adim As Action, Optional formAnswer As Action(Of Form) = Nothing) As T
        ' Forms of type T that were already open are remembered first. Single then fails unless
        ' the step opened exactly one new one.
        Dim onceki = Application.OpenForms.OfType(Of T)().ToList()
        Dialogs.Run(adim, DialogResult.OK, formAnswer)
        Return Application.OpenForms.OfType(Of T)().Single(Function(f) Not onceki.Contains(f))
    End Function

    Private Shared Sub Kapat(f As Form)
        ' Closing goes through Dialogs so that any confirmation box raised on close is answered
        ' with OK.
        Dialogs.Run(AddressOf f.Close)
    End Sub

    ''' <summary>Picks the row whose column holds the value in one of the lib pickers and confirms.</summary>
    Private Shared Sub Sec(f As Form, kolon As String, deger As String)
        ' Each Single throws unless the picker has exactly one grid, exactly one matching row and
        ' exactly one Tamam button. Setting CurrentCell selects that row before the click.
        Dim grid = f.Controls.OfType(Of DataGridView).Single()
        grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells(kolon).Value.ToString() = deger).Cells(0)
        f.Controls.OfType(Of FlowLayoutPanel).Single().Controls.OfType(Of Button).Single(Function(b) b.Text = "Tamam").PerformClick()
    End Sub

    ''' <summary>Writes the comment in FrmAktiviteAciklama and presses Tamam.</summary>
    Private Shared Sub Yaz(f As Form, metin As String)
        Dim a = CType(f, FrmAktiviteAciklama)
        a.MemoEdit1.Text = metin
        ' The click is posted so it runs inside the modal loop, where its message boxes are still
        ' answered.
        Sonra(a, AddressOf a.SimpleButton1.PerformClick)
    End Sub

    ''' <summary>Runs a step of a modal form from its message loop, so that the message boxes it opens get answered too.</summary>
    Private Shared Sub Sonra(f As Form, adim As Action)
        ' BeginInvoke queues the step on the form's thread. It therefore runs after ShowDialog has
        ' started pumping, while the Dialogs timer is still watching.
        f.BeginInvoke(adim)
    End Sub

    Private Shared Sub CiftTikla(c As Control)
        ' OnDoubleClick is protected, so it is called through reflection to raise the DoubleClick
        ' handlers without mouse input.
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>FrmAktivitePano as FrmAnamenu opens it, once its pending list holds the codes and its load ended.</summary>
    Private Shared Function PanoAc(ParamArray kodlar As String()) As FrmAktivitePano
        ' The load counts as finished once txttar2 has a value and every requested code is in the
        ' pending grid. With no codes, only the date is waited for.
        Dim p As New FrmAktivitePano
        Dim d = Dialogs.Run(Sub()
                                p.Show()
                                Dialogs.Bekle(Function() p.txttar2.EditValue IsNot Nothing AndAlso kodlar.All(Function(k) Degerler(p.GridView1, "TEKAKTKOD").Contains(k)))
                            End Sub)
        Assert.Empty(d.Messages)
        Return p
    End Function

    ''' <summary>A customer's FrmAktivite, with a saved activity loaded as Pano ▸ Düzenle does (siraNo 0: a new one).</summary>
    Private Function AktiviteAc(kod As String, Optional siraNo As Integer = 0) As FrmAktivite
        ' The card's name is kod plus " AŞ", which the history test reads back as CARUNVAN.
        ' Reference 0 and module 2 make this a customer activity.
        Ekle("CARKART", "CARKOD,CARUNVAN", kod, kod & " AŞ")
        Dim f As New FrmAktivite(0, kod, 2)
        ' The row is loaded before Show, in the same way the edit command prepares it.
        If siraNo > 0 Then f.Eski_teklifduz_activite(2, 0, siraNo, kod)
        Dialogs.Run(AddressOf f.Show)
        Return f
    End Function

    Private Shared Sub SayfaAc(f As FrmAktivite, sayfa As DevExpress.XtraTab.XtraTabPage)
        ' The page may sit in either tab control. Selecting it triggers its load, which must raise
        ' no message.
        Dim sekmeler = {f.XtraTabControl1, f.XtraTabControl2}.First(Function(t) t.TabPages.Contains(sayfa))
        Assert.Empty(Dialogs.Run(Sub() sekmeler.SelectedTabPage = sayfa).Messages)
    End Sub

    Private Shared Function Ilgililer(f As FrmAktivite) As String
        Return Sirali(Degerler(f.GridView1, "TEKAKTILGSATKOD"))
    End Function

    Private Shared Function Hepsi(c As Control) As IEnumerable(Of Control)
        ' Depth first, with each control listed before its children, so nested dialog controls are
        ' found.
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(Hepsi(x)))
    End Function

    Private Shared Function BaslikDugmesi(g As DevExpress.XtraEditors.GroupControl, yazi As String) As Button
        ' The buttons sit directly on the group control's caption area, not inside its client
        ' panel.
        Return g.Controls.OfType(Of Button).Single(Function(b) b.Text = yazi)
    End Function


    <Fact>
    Public Sub Anamenu_FillsTheSessionAndOpensAStockCardsActivity()
        ' Shows that DtKullanicilar is filled from the master user table.
        Kullanici("T10-U1", "Deniz Kaya")
        db.Execute("INSERT INTO STKKART (STKKOD,STKCINSI) VALUES ('T10-STK','Rulman 6204')")
        ' Clearing the session first proves that the constructor below fills it again.
        Islemler.KulKod = Nothing : Islemler.MasterName = Nothing : Islemler.Command = Nothing
        Dim menu As New FrmAnamenu()
        Try
            Assert.Equal({"87520", "ETA_MASTERTLF", "ETA_TFONTECH_2023", db.ConnectionString},
                         {Islemler.KulKod, Islemler.MasterName, Islemler.SirketName, Islemler.Command.Connection.ConnectionString})
            Assert.Contains(Islemler.DtKullanicilar.Select("KULKOD='T10-U1'"), Function(r) r("KULADI").ToString() = "Deniz Kaya")
            menu.Show()
            ' The button first opens the stock picker, answered by choosing T10-STK, and then the
            ' activity form for that card.
            Dim f = Acilan(Of FrmAktivite)(AddressOf menu.SimpleButton9.PerformClick, Sub(l) Sec(l, "STKKOD", "T10-STK"))
            Assert.Equal("Rulman 6204", f.txtcarunvan.Text)
            ' The type list for this card holds exactly these three entries, the first one blank.
            Assert.Equal({"", "Revizyon", "Not"}, f.txtAktiviteTipi.Properties.Items.Cast(Of DevExpress.XtraEditors.Controls.ImageComboBoxItem).Select(Function(i) CStr(i.Value)))
            Kapat(f)
        Finally
            menu.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Pano_PendingListShowsTheRowsCommentsAndInvolvedPersons()
        Kullanici("T10-U2", "Ece Tan")
        ' Open row 1 involves the session user, so it is pending for 87520.
        Aktivite("T10-PB", 0, 1, 2, False, New Date(2031, 1, 5), "Telefon", "87520", "T10-U2")
        ' Row 2 is complete and must not appear as pending.
        Aktivite("T10-PB", 0, 2, 2, True, New Date(2031, 1, 5), "Telefon", "87520")
        Yorum("T10-PB", 1, "T10-U2", "Fiyat bekleniyor")
        Dim p = PanoAc("T10-PB")
        Try
            Assert.Equal({"1"}, Degerler(p.GridView1, "TEKAKTSIRANO", "T10-PB"))
            ' YORUM counts the comments of the row: one here.
            Assert.Equal({"1"}, Degerler(p.GridView1, "YORUM", "T10-PB"))
            ' Focusing the row is what loads the comment and person panels below.
            Odakla(p.GridView1, "TEKAKTKOD", "T10-PB")
            Assert.Equal({"Fiyat bekleniyor"}, Degerler(p.UserAktiviteAciklama1.itemsView1, "TEKACIKACIKLAMA"))
            ' The comment's author code is shown as the name from the master table.
            Assert.Equal({"Ece Tan"}, Degerler(p.UserAktiviteAciklama1.itemsView1, "KULADI"))
            Assert.Equal("87520 T10-U2", Sirali(Degerler(p.UserAktiviteList1.GridView1, "TEKAKTILGSATKOD")))
        Finally
            Kapat(p)
        End Try
    End Sub

    <Fact>
    Public Sub Pano_ListeleShowsTheActivitiesCompletedInTheRange()
        ' Completed inside the February range: the only row expected.
        Aktivite("T10-PL", 0, 1, 2, True, New Date(2031, 2, 10), "Telefon", "87520")
        ' Completed, but in April, outside the range.
        Aktivite("T10-PL", 0, 2, 2, True, New Date(2031, 4, 1), "Telefon", "87520")
        ' Completed inside the range, but this status keeps it out of the list.
        Aktivite("T10-PL", 0, 3, 2, True, New Date(2031, 2, 11), "Kazanıldı", "87520")
        ' Open, so it is not listed among completed rows.
        Aktivite("T10-PL", 0, 4, 2, False, New Date(2031, 2, 12), "Telefon", "87520")
        Dim p = PanoAc()
        Try
            p.XtraTabControl1.SelectedTabPage = p.XtraTabPage2
            p.txttar.EditValue = New Date(2031, 2, 1)
            p.txttar2.EditValue = New Date(2031, 2, 28)
            ' Yenile waits until GridControl2 gets a new data source, so the assertions read the
            ' new list.
            Assert.Empty(Dialogs.Yenile(p.GridControl2, AddressOf p.btnlist.PerformClick).Messages)
            Assert.Equal({"1"}, Degerler(p.GridView2, "TEKAKTSIRANO", "T10-PL"))
            Odakla(p.GridView2, "TEKAKTKOD", "T10-PL")
            ' MemoEdit1 shows the completion message and MemoEdit2 shows the note.
            Assert.Equal({"T10-PL tamam", "T10-PL notu"}, {p.MemoEdit1.Text, p.MemoEdit2.Text})
        Finally
            Kapat(p)
        End Try
    End Sub

    ''' <summary>Pano ▸ Tamamlandı on the pending row of kod: FrmAktiviteTamam gets the message and Kaydet.</summary>
    Private Shared Function Tamamla(p As FrmAktivitePano, kod As String, mesaj As String) As Dialogs
        ' The pending row must be focused before the command, which acts on the focused row.
        Odakla(p.GridView1, "TEKAKTKOD", kod)
        Return Dialogs.Run(AddressOf p.BarButtonItem3.PerformClick, DialogResult.OK,
                           Sub(f)
                               Dim t = CType(f, FrmAktiviteTamam)
                               t.txttamam.Text = mesaj
                               Sonra(t, Sub()
                                            t.SimpleButton1.PerformClick()
                                            ' If the click left the dialog open, it is cancelled
                                            ' so that ShowDialog returns and the test can go on.
                                            If t.DialogResult = DialogResult.None Then t.DialogResult = DialogResult.Cancel
                                        End Sub)
                           End Sub)
    End Function

    <Fact>
    Public Sub Pano_TamamlandiCompletesForAnInvolvedUserWithAMessageOnly()
        ' A user with KULACIKLAMA1 = "1" sees every pending activity, also those he is not involved in.
        Islemler.KulInfo.KULACIKLAMA1 = "1"
        ' Involves the session user.
        Aktivite("T10-PT", 0, 1, 2, False, New Date(2031, 3, 5), "Telefon", "87520")
        ' Involves only T10-U2; it is visible only because of the flag set above.
        Aktivite("T10-PX", 0, 1, 2, False, New Date(2031, 3, 5), "Telefon", "T10-U2")
        Dim p = PanoAc("T10-PT", "T10-PX")
        Try
            ' A blank message is refused, and closing with the unsaved text then asks for
            ' confirmation. Both boxes are answered with OK.
            Dim bos = Tamamla(p, "T10-PT", " ").Messages
            Assert.Contains("Lütfen Tamamlama Bilgisini Giriniz ...", bos)
            ' The typed text is not saved, so closing asks first.
            Assert.Contains("Ekrandaki Bilgi Kayıt Edilmemiş." & vbNewLine & "Yinede Pencereyi Kapatmak İstediğinizden Emin misiniz ...", bos)
            ' A row the session user is not involved in cannot be completed.
            Assert.Contains("Bu Aktivite İle Siz İlgili Değilsiniz ...", Tamamla(p, "T10-PX", "Arandı").Messages)
            ' Neither refused attempt changed the database.
            Assert.Equal(0, CInt(db.Scalar("SELECT COUNT(*) FROM TEKAKT WHERE TEKAKTKOD IN ('T10-PT','T10-PX') AND TEKAKTTAMAM=1")))
            Assert.Contains("Kayıt başarıyla kaydedildi.", Tamamla(p, "T10-PT", "Teklif iletildi").Messages)
            ' The update stores the flag, the message and the session user as updater.
            Dim r = db.Table("SELECT TEKAKTTAMAM,TEKAKTOKMESAJ,TEKAKTGUNCELLEYEN FROM TEKAKT WHERE TEKAKTKOD='T10-PT'").Rows(0)
            Assert.Equal({"True", "Teklif iletildi", "87520"}, r.ItemArray.Select(Function(v) v.ToString()))
        Finally
            ' The flag is static, so it is reset even when an assertion fails.
            Islemler.KulInfo.KULACIKLAMA1 = ""
            Kapat(p)
        End Try
    End Sub

    <Fact>
    Public Sub Pano_DuzenleOpensTheRowInFrmAktivite()
        Ekle("CARKART", "CARKOD,CARUNVAN", "T10-PD", "Düzen Makina")
        Aktivite("T10-PD", 0, 1, 2, False, New Date(2031, 3, 6), "Telefon", "87520")
        Dim p = PanoAc("T10-PD")
        Try
            Odakla(p.GridView1, "TEKAKTKOD", "T10-PD")
            ' The edit command opens FrmAktivite without a modal loop, so Acilan picks it from the
            ' open forms.
            Dim f = Acilan(Of FrmAktivite)(AddressOf p.BarButtonItem5.PerformClick)
            Assert.Equal({"1", "T10-PD notu", "Düzen Makina"}, {f.txtsirano.Text, f.txtaktivitenot.Text, f.txtcarunvan.Text})
            Kapat(f)
        Finally
            Kapat(p)
        End Try
    End Sub

    <Fact>
    Public Sub Pano_YorumYapAddsACommentThatThenShows()
        Aktivite("T10-PY", 0, 1, 2, False, New Date(2031, 3, 7), "Telefon", "87520")
        Dim p = PanoAc("T10-PY")
        Try
            Odakla(p.GridView1, "TEKAKTKOD", "T10-PY")
            ' The button opens the comment editor modally, and Yaz fills and saves it.
            Dim d = Dialogs.Run(AddressOf p.SimpleButton1.PerformClick, DialogResult.OK, Sub(f) Yaz(f, "Numune gönderildi"))
            Assert.IsType(Of FrmAktiviteAciklama)(d.Forms.Single())
            ' The comment list is reloaded after saving.
            Assert.Equal({"Numune gönderildi"}, Degerler(p.UserAktiviteAciklama1.itemsView1, "TEKACIKACIKLAMA"))
            ' The comment is stored under the session user with the row's sequence number and
            ' module.
            Assert.Equal("87520", db.Scalar("SELECT TEKACIKKULKOD FROM ETA_TFONTECH_2023..TEKAKTACIK WHERE TEKACIKKOD='T10-PY' AND TEKACIKSIRANO=1 AND TEKACIKMODUL=2"))
        Finally
            Kapat(p)
        End Try
    End Sub

    <Fact>
    Public Sub Kanban_UygulaListsEachStatusTheGroupRegroupsAndExcelWritesTheFile()
        ' Open, inside June.
        Aktivite("T10-KB", 0, 1, 2, False, New Date(2031, 6, 10), "Telefon", "87520")
        ' Complete, inside June.
        Aktivite("T10-KB", 0, 2, 2, True, New Date(2031, 6, 11), "Ziyaret", "87520")
        ' Outside the range, so it is never listed.
        Aktivite("T10-KB", 0, 3, 2, False, New Date(2031, 7, 20), "Telefon", "87520")
        Dim k As New FrmAktiviteKanban
        ' The export writes to the working directory, under a name taken from the form's caption.
        Dim dosya = ".\" & k.Text & ".xls"
        Try
            Dialogs.Run(AddressOf k.Show)
            k.txtIlkTar.EditValue = New Date(2031, 6, 1)
            k.txtSonTar.EditValue = New Date(2031, 6, 30)
            ' Each radio value is paired with the sequence numbers it must list: the first shows
            ' both June rows, "1" only the complete one and "0" only the open one.
            For Each durum In {("TEKAKTTAMAM", "1 2"), ("1", "2"), ("0", "1")}
                k.RadioGroup1.EditValue = durum.Item1
                Assert.Empty(Dialogs.Yenile(k.GridControl1, AddressOf k.SimpleButton1.PerformClick).Messages)
                Assert.Equal(durum.Item2, Sirali(Degerler(k.TileView1, "TEKAKTSIRANO", "T10-KB")))
            Next
            ' Choosing the "Durumu" entry regroups the tile view by status.
            k.txtGroup.SelectedIndex = k.txtGroup.Properties.Items.Cast(Of Object).ToList().FindIndex(Function(c) c.ToString() = "Durumu")
            Assert.Equal("TEKAKTDURUMU", k.TileView1.ColumnSet.GroupColumn.FieldName)
            ' The file is removed first, so finding it afterwards proves that this export wrote
            ' it.
            File.Delete(dosya)
            Dialogs.Run(AddressOf k.SimpleButton3.PerformClick)
            Assert.Contains("T10-KB notu", File.ReadAllText(dosya))
        Finally
            File.Delete(dosya)
            Kapat(k)
        End Try
    End Sub

    <Fact>
    Public Sub Report_ListsTheActivitiesAddedInTheRangeWithTheCustomerName()
        Ekle("CARKART", "CARKOD,CARUNVAN", "T10-RP", "Rapor Tekstil")
        ' Added in August, inside the range.
        Aktivite("T10-RP", 0, 1, 2, False, New Date(2031, 8, 4), "Telefon", "87520")
        ' Added in September, outside it.
        Aktivite("T10-RP", 0, 2, 2, False, New Date(2031, 9, 4), "Telefon", "87520")
        Dim r As New FrmAktiviteReport
        Try
            ' Show starts a load of its own. Waiting for it keeps that load from replacing the
            ' result of the filtered one below.
            Dialogs.Yenile(r.GridControl8, AddressOf r.Show)
            r.txtilktar.EditValue = New Date(2031, 8, 1)
            r.txtsontar.EditValue = New Date(2031, 8, 31)
            Assert.Empty(Dialogs.Yenile(r.GridControl8, AddressOf r.SimpleButton1.PerformClick).Messages)
            Assert.Equal({"1"}, Degerler(r.GridView8, "TEKAKTSIRANO", "T10-RP"))
            Assert.Equal({"Rapor Tekstil"}, Degerler(r.GridView8, "CARUNVAN", "T10-RP"))
        Finally
            Kapat(r)
        End Try
    End Sub

    <Fact>
    Public Sub Aktivite_HistoryGridListsTheCustomersActivitiesAndReloads()
        ' Listed, with one comment.
        Aktivite("T10-AG", 0, 1, 2, False, New Date(2031, 1, 5), "Telefon", "87520")
        ' Listed, with no comments.
        Aktivite("T10-AG", 0, 2, 2, True, New Date(2031, 1, 6), "Ziyaret", "87520")
        ' This status keeps the row out of the history.
        Aktivite("T10-AG", 0, 3, 2, False, New Date(2031, 1, 7), "Oluşturuldu", "87520")
        ' Involves only T10-U2 and is left out of the history.
        Aktivite("T10-AG", 0, 4, 2, False, New Date(2031, 1, 8), "Telefon", "T10-U2")
        Yorum("T10-AG", 1, "87520", "İlk görüşme")
        Dim f = AktiviteAc("T10-AG")
        Try
            SayfaAc(f, f.XtraTabPage4)
            ' Highest sequence number first.
            Assert.Equal({"2", "1"}, Degerler(f.GridView2, "TEKAKTSIRANO"))
            Assert.Equal({"0", "1"}, Degerler(f.GridView2, "YORUM"))
            Assert.Equal({"T10-AG AŞ", "T10-AG AŞ"}, Degerler(f.GridView2, "CARUNVAN"))
            ' Added after the form loaded; it appears only after the header's reload button is
            ' clicked.
            Aktivite("T10-AG", 0, 5, 2, False, New Date(2031, 1, 9), "Ziyaret", "87520")
            Dialogs.Run(AddressOf BaslikDugmesi(f.GroupControl2, "Yenile").PerformClick)
            Assert.Equal({"5", "2", "1"}, Degerler(f.GridView2, "TEKAKTSIRANO"))
        Finally
            Kapat(f)
        End Try
    End Sub

    <Fact>
    Public Sub Aktivite_InvolvedPersonsAddedByCodeAndTeamAndRemoved()
        For Each u In {"T10-U3", "T10-U4", "T10-U5"}
            Kullanici(u, u & " Adı")
        Next
        ' Team 1010 belongs to the session user and holds T10-U4 and T10-U5.
        db.Execute("INSERT INTO TEKAKTEKIP (EKIPFISID,EKIPACIKLAMA,EKIPSATKOD,EKIPKULKOD) VALUES (1010,'T10 Ekip','87520','T10-U4'),(1010,'T10 Ekip','87520','T10-U5')")
        Dim f = AktiviteAc("T10-AI")
        Try
            f.txtilgili.Text = "T10-U3"
            ' Button 4 adds the typed code when it exists in the user table.
            Assert.Empty(Dialogs.Run(Sub() f.txtilgili.Properties.PerformButtonClick(4)).Messages)
            f.txtilgili.Text = "T10-YOK"
            ' An unknown code is refused and not added.
            Assert.Equal({"Seçmiş Olduğunuz İlgili Tabloda Kayıtlı Değil ..."}, Dialogs.Run(Sub() f.txtilgili.Properties.PerformButtonClick(4)).Messages)
            ' The session user is present from the start, next to the added T10-U3.
            Assert.Equal("87520 T10-U3", Ilgililer(f))
            Assert.Contains(CType(f.txtEkip.Properties.DataSource, DataTable).Rows.Cast(Of DataRow), Function(r) r("EKIPACIKLAMA").ToString() = "T10 Ekip")
            ' Picking the team adds each of its members.
            Dialogs.Run(Sub() f.txtEkip.EditValue = 1010)
            Assert.Equal("87520 T10-U3 T10-U4 T10-U5", Ilgililer(f))
            f.txtilgili.Text = "T10-U3"
            ' Button 2 removes the typed code, taking T10-U3 out.
            f.txtilgili.Properties.PerformButtonClick(2)
            Odakla(f.GridView1, "TEKAKTILGSATKOD", "T10-U4")
            ' The row button removes the focused person, T10-U4.
            f.RepositoryItemButtonEdit1.PerformButtonClick(0)
            Assert.Equal("87520 T10-U5", Ilgililer(f))
        Finally
            Kapat(f)
        End Try
    End Sub

    <Fact>
    Public Sub Aktivite_CommentAddedListedAndEditedByItsAuthorOnly()
        Kullanici("T10-U2", "Ece Tan")
        Aktivite("T10-AY", 0, 1, 2, False, New Date(2031, 1, 12), "Telefon", "87520")
        ' A comment written by another user.
        Yorum("T10-AY", 1, "T10-U2", "Başkasının yorumu")
        ' Loading sequence 1 fills the comment list right away.
        Dim f = AktiviteAc("T10-AY", 1)
        Try
            Dim yorumlar = f.UserAktiviteAciklama1.itemsView1
            Assert.Equal({"Başkasının yorumu"}, Degerler(yorumlar, "TEKACIKACIKLAMA"))
            SayfaAc(f, f.XtraTabPage2)
            ' The button opens the editor modally; Yaz writes the new comment and saves it.
            Dialogs.Run(AddressOf f.SimpleButton1.PerformClick, DialogResult.OK, Sub(a) Yaz(a, "Toplantı ayarlandı"))
            Assert.Equal("Başkasının yorumu Toplantı ayarlandı", Sirali(Degerler(yorumlar, "TEKACIKACIKLAMA")))

            Dim okunan As String = Nothing
            Odakla(yorumlar, "TEKACIKKULKOD", "87520")
            ' Double-clicking the user's own comment opens the editor pre-filled with its text,
            ' and saving replaces that text.
            Dialogs.Run(Sub() CiftTikla(f.UserAktiviteAciklama1.GridControl3), DialogResult.OK,
                        Sub(a)
                            okunan = CType(a, FrmAktiviteAciklama).MemoEdit1.Text
                            Yaz(a, "Toplantı 5 Mayıs'ta")
                        End Sub)
            Assert.Equal("Toplantı ayarlandı", okunan)
            Assert.Equal("Başkasının yorumu Toplantı 5 Mayıs'ta", Sirali(Degerler(yorumlar, "TEKACIKACIKLAMA")))

            Odakla(yorumlar, "TEKACIKKULKOD", "T10-U2")
            ' The other user's comment is refused with a message, and no editor form opens.
            Dim d = Dialogs.Run(Sub() CiftTikla(f.UserAktiviteAciklama1.GridControl3))
            Assert.Equal({"Yorum Size Ait Değildir ..."}, d.Messages)
            Assert.Empty(d.Forms)
            ' The other user's text is still stored unchanged.
            Assert.Equal(1, CInt(db.Scalar("SELECT COUNT(*) FROM ETA_TFONTECH_2023..TEKAKTACIK WHERE TEKACIKKOD='T10-AY' AND TEKACIKACIKLAMA='Başkasının yorumu'")))
        Finally
            Kapat(f)
        End Try
    End Sub

    <Fact>
    Public Sub Aktivite_KopyalaKeepsTypeAndPersonsAndClearsTheIdentity()
        ' The type must exist and be active for module 2 so the type box can show it after
        ' copying.
        Ekle("ETA_TFONTECH_2023..TTANAKTTIP", "ACIKLAMA,MODUL,AKTIF", "Telefon", 2, 1)
        Aktivite("T10-AK", 0, 1, 2, False, New Date(2031, 1, 14), "Telefon", "87520", "T10-U2")
        Dim f = AktiviteAc("T10-AK", 1)
        Try
            ' The copy keeps the type and the persons, but clears the sequence number, the adder,
            ' the updater and the note.
            Dialogs.Run(AddressOf f.btnKopyala.PerformClick)
            Assert.Equal("Telefon", f.txtAktiviteTipi.EditValue)
            Assert.Equal("87520 T10-U2", Ilgililer(f))
            Assert.Equal({"", "", "", ""}, {f.txtsirano.Text, f.txtekleyen.Text, f.txtguncelleyen.Text, f.txtaktivitenot.Text})
        Finally
            Kapat(f)
        End Try
    End Sub

    <Fact>
    Public Sub Aktivite_YeniAktiviteIsRefusedOnAQuoteWhoseLastActivityIsKazanildi()
        ' Two quotes for the same customer code.
        db.Execute("INSERT INTO TTEKFIS (TEKFISID,TEKFISCARUNVAN,TEKFISCARKOD) VALUES (7310,'Kazanılan Teklif AŞ','T10-Q'),(7311,'Açık Teklif AŞ','T10-Q')")
        Aktivite("", 7310, 1, 101, False, New Date(2031, 1, 20), "Telefon", "87520")
        ' Quote 7310's last activity has this status.
        Aktivite("", 7310, 2, 101, False, New Date(2031, 1, 21), "Kazanıldı", "87520")
        ' Quote 7311 has only an ordinary activity.
        Aktivite("", 7311, 1, 101, False, New Date(2031, 1, 20), "Telefon", "87520")
        Dim teklifler = {7310, 7311}.Select(Function(refNo)
                                               Dim t As New FrmAktivite(refNo, "", 101)
                                               ' Each form loads sequence 1 of its quote, which
                                               ' fills the name from TTEKFIS.
                                               t.Eski_teklifduz_activite(101, refNo, 1, "")
                                               Dialogs.Run(AddressOf t.Show)
                                               Return t
                                           End Function).ToArray()
        Dim red = "Teklif Aktivitesi Durumu Kazanıldı Olarak İşaretlenmiş." & vbCrLf & "Yeni Aktivite Yapılamaz ..."
        Try
            Assert.Equal("Kazanılan Teklif AŞ", teklifler(0).txtcarunvan.Text)
            ' A new activity is refused on the quote whose last activity has that status, and the
            ' loaded sequence number is left in place.
            Assert.Contains(red, Dialogs.Run(AddressOf teklifler(0).BarButtonItem2.PerformClick).Messages)
            Assert.Equal("1", teklifler(0).txtsirano.Text)
            ' On the other quote the new activity starts with an empty sequence number.
            Assert.DoesNotContain(red, Dialogs.Run(AddressOf teklifler(1).BarButtonItem2.PerformClick).Messages)
            Assert.Equal("", teklifler(1).txtsirano.Text)
        Finally
            Array.ForEach(teklifler, AddressOf Kapat)
        End Try
    End Sub

    <Fact>
    Public Sub Aktivite_HistoryExportsThroughFrmExport()
        Aktivite("T10-AE", 0, 1, 2, False, New Date(2031, 1, 16), "Telefon", "87520")
        ' A unique temp name keeps parallel runs from sharing one file.
        Dim dosya = Path.Combine(Path.GetTempPath(), "t10-gecmis-" & Guid.NewGuid().ToString("N") & ".xls")
        Dim f = AktiviteAc("T10-AE")
        Try
            SayfaAc(f, f.XtraTabPage4)
            ' FrmExport's save button, then the file name typed into its file dialog and Save.
            Dim d = Dialogs.Run(AddressOf BaslikDugmesi(f.GroupControl2, "Dışa Ver").PerformClick, DialogResult.OK,
                                Sub(a)
                                    ' The first modal form is FrmExport and the second is the save
                                    ' file dialog. The same callback answers both.
                                    Dim kontroller = Hepsi(a)
                                    If TypeOf a Is ObredexForms.FrmExport Then
                                        ' The Excel button is posted so that it runs inside
                                        ' FrmExport's modal loop and can open the file dialog.
                                        Sonra(a, AddressOf kontroller.OfType(Of Button).First(Function(b) b.Text.StartsWith("Excel")).PerformClick)
                                    Else
                                        ' The file-name box is the combo ending in .xls without a
                                        ' wildcard; the filter combo contains "*".
                                        kontroller.OfType(Of ComboBox).First(Function(c) c.Text.EndsWith(".xls") AndAlso Not c.Text.Contains("*")).Text = dosya
                                        Sonra(a, AddressOf kontroller.OfType(Of Button).First(Function(b) b.Text = "Save").PerformClick)
                                    End If
                                End Sub)
            ' FrmExport must be the first modal form recorded.
            Assert.IsType(Of ObredexForms.FrmExport)(d.Forms(0))
            Assert.Contains("T10-AE notu", File.ReadAllText(dosya))
        Finally
            File.Delete(dosya)
            Kapat(f)
        End Try
    End Sub
End Class
