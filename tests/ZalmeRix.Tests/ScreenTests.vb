Imports System.Reflection
Imports ObredexCommon

''' <summary>
''' The screens of issue 9, driven through their controls against the SQL Server stand-in. Each test
''' uses its own codes, names and days; the session is the one FrmAnamenu sets (user 87520).
''' </summary>
<Collection("Database")>
Public Class ScreenTests
    ''' <summary>
    ''' This fixture instance is shared with LibTests through the collection, so codes such as ATM-,
    ''' GNT- and EKP- are kept distinct from the ones used there.
    ''' </summary>
    Private ReadOnly db As SqlServerFixture

    ''' <summary>
    ''' The connection setting is changed before FrmAnamenu is created, so anything the menu reads
    ''' through that setting reaches the fixture's server; the form is disposed at once because only
    ''' its construction is needed.
    ''' </summary>
    Public Sub New(fixture As SqlServerFixture)
        db = fixture
        Global.ZalmeRix.My.MySettings.Default("TfondbConnectionString") = fixture.ConnectionString
        Call New FrmAnamenu().Dispose()
    End Sub

    ''' <summary>
    ''' Inserts one activity with ref no 0 and module 2, entered and updated by the session user;
    ''' TEKAKTTAR and the insert and update times all take guncelleme. It then adds one TEKAKTILG
    ''' row per ilgililer entry with the same code and order number, so passing no names leaves the
    ''' activity with no related people.
    ''' </summary>
    Private Sub Aktivite(kod As String, siraNo As Integer, tamam As Boolean, guncelleme As Date, aciklama As String, ParamArray ilgililer As String())
        db.Execute("INSERT INTO TEKAKT (TEKAKTKOD,TEKAKTREFNO,TEKAKTSIRANO,TEKAKTMODUL,TEKAKTDURUMU,TEKAKTTAMAM,TEKAKTTAR,TEKAKTNOT,TEKAKTEKLEYEN,TEKAKTEKLEMETAR,TEKAKTGUNCELLEYEN,TEKAKTGUNCELLEMETAR) " &
                   "VALUES (@k,0,@s,2,'Telefon',@t,@g,@n,@e,@g,@e,@g)", "@k", kod, "@s", siraNo, "@t", tamam, "@g", guncelleme, "@n", aciklama, "@e", Islemler.KulKod)
        For Each ilgili In ilgililer
            db.Execute("INSERT INTO TEKAKTILG (TEKAKTILGKOD,TEKAKTILGREFNO,TEKAKTILGSIRANO,TEKAKTILGMODUL,TEKAKTILGSATKOD) VALUES (@k,0,@s,2,@u)", "@k", kod, "@s", siraNo, "@u", ilgili)
        Next
    End Sub

    Private Sub Kullanici(kod As String, ad As String)
        db.Execute("INSERT INTO ETA_MASTERTLF..TKULDETAY (KULKOD,KULADI) VALUES (@k,@a)", "@k", kod, "@a", ad)
    End Sub

    ''' <summary>
    ''' Reads alan for row handles 0 to DataRowCount-1, which follow the view's current sort and
    ''' filter, so an index found in the returned list can be used as a FocusedRowHandle.
    ''' </summary>
    Private Shared Function Degerler(view As DevExpress.XtraGrid.Views.Grid.GridView, alan As String) As List(Of String)
        Return Enumerable.Range(0, view.DataRowCount).Select(Function(i) view.GetRowCellValue(i, alan).ToString().Trim()).ToList()
    End Function

    ''' <summary>
    ''' OnDoubleClick is protected on Control, so it is invoked through reflection to raise the
    ''' grid's DoubleClick as a user would; the row must be focused first.
    ''' </summary>
    Private Shared Sub CiftTikla(grid As DevExpress.XtraGrid.GridControl)
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub AktiviteAtamalarim_ListsPendingAssignmentsAndMovesThemToCompleted()
        ' ATM-1 involves the session user and U-ATM, while ATM-2 involves only the session user;
        ' the list is expected to show ATM-1 and leave out ATM-2.
        Kullanici("U-ATM", "Atanan Kişi")
        Aktivite("ATM-1", 1, False, New Date(2031, 1, 5, 10, 0, 0), "atanan", Islemler.KulKod, "U-ATM")
        Aktivite("ATM-2", 1, False, New Date(2031, 1, 5, 11, 0, 0), "yalnız bana", Islemler.KulKod)
        Dim f As New FrmAktiviteAtamalarim
        Try
            Dialogs.Yenile(f.GridControl1, AddressOf f.Show)
            Dim kodlar = Degerler(f.GridView1, "TEKAKTKOD")
            Assert.Contains("ATM-1", kodlar)
            Assert.DoesNotContain("ATM-2", kodlar)
            ' Focusing ATM-1 fills GridView2 with its related people. Bekle waits for U-ATM to
            ' appear there, and the wrapping Run answers any dialog raised while that happens.
            Dialogs.Run(Sub()
                            f.GridView1.FocusedRowHandle = kodlar.IndexOf("ATM-1")
                            Dialogs.Bekle(Function() Degerler(f.GridView2, "TEKAKTILGSATKOD").Contains("U-ATM"))
                        End Sub)
            ' Sorted before comparing, so the order of the detail rows does not matter.
            Assert.Equal({Islemler.KulKod, "U-ATM"}, Degerler(f.GridView2, "TEKAKTILGSATKOD").OrderBy(Function(x) x).ToArray())

            ' The row is marked done directly in the table. With RadioGroup value "1" ATM-1 must
            ' be listed, and with "0" it must not, so the choice filters on TEKAKTTAMAM after a
            ' reload.
            db.Execute("UPDATE TEKAKT SET TEKAKTTAMAM=1 WHERE TEKAKTKOD='ATM-1'")
            Dialogs.Yenile(f.GridControl1, Sub() f.RadioGroup1.EditValue = "1")
            Assert.Contains("ATM-1", Degerler(f.GridView1, "TEKAKTKOD"))
            Dialogs.Yenile(f.GridControl1, Sub() f.RadioGroup1.EditValue = "0")
            Assert.DoesNotContain("ATM-1", Degerler(f.GridView1, "TEKAKTKOD"))
        Finally
            ' Closing in Finally keeps a failed assertion from leaving the form open for later
            ' tests.
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AktiviteGant_ListsTheOpenActivitiesOfTheDayInTimeOrder()
        Dim gun As New Date(2031, 2, 3)
        db.Execute("INSERT INTO CARKART (CARKOD,CARUNVAN) VALUES ('GNT-1','Gant Müşterisi')")
        ' On that day GNT-1 (14:00) and GNT-2 (09:00) are open, GNT-3 is done and GNT-4 falls on
        ' the next day, so the expected list is GNT-2 then GNT-1.
        Aktivite("GNT-1", 1, False, gun.AddHours(14), "öğleden sonra")
        Aktivite("GNT-2", 1, False, gun.AddHours(9), "sabah")
        Aktivite("GNT-3", 1, True, gun.AddHours(10), "tamamlanmış")
        Aktivite("GNT-4", 1, False, gun.AddDays(1).AddHours(9), "ertesi gün")
        Dim f As New FrmAktiviteGant
        Try
            ' Before anything is shown, the date box already holds today's date.
            Assert.Equal(Date.Today, CDate(f.txtTarih.EditValue))
            Dialogs.Yenile(f.GridControl1, AddressOf f.Show)
            Dialogs.Yenile(f.GridControl1, Sub() f.txtTarih.EditValue = gun)
            Assert.Equal({"GNT-2", "GNT-1"}, Degerler(f.GridView1, "TEKAKTKOD").ToArray())
            ' Row 1 is GNT-1, the only one of the four with a CARKART row, and it carries its
            ' 14:00 update time.
            Assert.Equal("Gant Müşterisi", f.GridView1.GetRowCellValue(1, "CARUNVAN"))
            Assert.Equal(gun.AddHours(14), CDate(f.GridView1.GetRowCellValue(1, "TEKAKTGUNCELLEMETAR")))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub IlgiliEkip_SavesATeamThatFrmAktivitesTeamPickAddsToItsGrid()
        Kullanici("U-EK1", "Ekip Bir")
        Kullanici("U-EK2", "Ekip İki")
        db.Execute("INSERT INTO CARKART (CARKOD,CARUNVAN) VALUES ('EKP-1','Ekip Müşterisi')")
        ' Shown non-modally, with DoEvents letting its load finish before the team button is
        ' pressed.
        Dim akt As New FrmAktivite(0, "EKP-1", 2)
        akt.Show()
        Application.DoEvents()
        Try
            ' Button 2 of txtEkip opens FrmIlgiliEkip. The answer starts a new team, names it,
            ' enters two members separated by "; ", adds them with button 1 of txtUye and closes
            ' the form; exactly one form and no messages may appear.
            Dim d = Dialogs.Run(Sub() akt.txtEkip.Properties.PerformButtonClick(2), DialogResult.OK,
                                Sub(f)
                                    Dim ekip = Assert.IsType(Of FrmIlgiliEkip)(f)
                                    ekip.btnYeni.PerformClick()
                                    ekip.txtEkipAdi.Text = "Test Ekibi"
                                    ekip.txtUye.Text = "U-EK1; U-EK2"
                                    ekip.txtUye.Properties.PerformButtonClick(1)
                                    ekip.btnKapat.PerformClick()
                                End Sub)
            Assert.Single(d.Forms)
            Assert.Empty(d.Messages)
            ' Members are stored as one row per user sharing an EKIPFISID, filtered by the session
            ' user's EKIPSATKOD; ordering by user code keeps the comparison fixed.
            Dim uyeler = db.Table("SELECT EKIPFISID,EKIPKULKOD FROM TEKAKTEKIP WHERE EKIPACIKLAMA='Test Ekibi' AND EKIPSATKOD=@s ORDER BY EKIPKULKOD", "@s", Islemler.KulKod)
            Assert.Equal({"U-EK1", "U-EK2"}, uyeler.Rows.Cast(Of DataRow).Select(Function(r) r("EKIPKULKOD").ToString()).ToArray())

            ' Choosing the saved team's id in txtEkip should copy both members into the activity's
            ' related-people grid.
            akt.txtEkip.EditValue = uyeler.Rows(0)("EKIPFISID")
            Dim ilgililer = Degerler(akt.GridView1, "TEKAKTILGSATKOD")
            Assert.Contains("U-EK1", ilgililer)
            Assert.Contains("U-EK2", ilgililer)
        Finally
            ' Closing inside Run means any message raised on close is answered instead of blocking
            ' the test.
            Dialogs.Run(AddressOf akt.Close)
        End Try
    End Sub

    <Fact>
    Public Sub TanGirisCikisKayit_EntryAndExitAppearInTheListWithTheWorkingTime()
        Kullanici("U-GC1", "Giriş Çıkış")
        ' Permission code 71 receives both Yoklama_Ekle and Yoklama_Bildirim, and the shared
        ' session is switched to code 71 before the list form is built.
        db.Execute("INSERT INTO ETA_MASTERTLF..TKULYETKI (YETKIKOD,YETKI) VALUES (@k,@y)", "@k", 71, "@y", CInt(Obredex.Yetki.PDKS.Yoklama_Ekle))
        db.Execute("INSERT INTO ETA_MASTERTLF..TKULYETKI (YETKIKOD,YETKI) VALUES (@k,@y)", "@k", 71, "@y", CInt(Obredex.Yetki.PDKS.Yoklama_Bildirim))
        Dim gun As New Date(2031, 5, 2)
        Islemler.KulInfo.KULYETKIKOD = 71
        Dim liste As New FrmListKullaniciGirisCikis
        liste.Show()
        Application.DoEvents()
        Try
            Dim kayit As FrmTanGirisCikisKayit = Nothing
            ' Every form opened after the add button is answered with OK. The user list gets U-GC1
            ' as its result, and the entry form is captured so its fields can be set.
            Dim d = Dialogs.Run(Sub() liste.btnGirisCikisEkle.PerformClick(), DialogResult.OK,
                                Sub(f)
                                    If TypeOf f Is ObredexForms.FrmListKullanici Then
                                        CType(f, ObredexForms.FrmListKullanici).Result = New List(Of ObredexForms.FrmListKulKart.IResult) From {New ObredexForms.FrmListKulKart.IResult With {.KulKod = "U-GC1"}}
                                        f.DialogResult = DialogResult.OK
                                        Return
                                    End If
                                    kayit = Assert.IsType(Of FrmTanGirisCikisKayit)(f)
                                    ' Posted, so the picker and the message boxes it opens are answered (Dialogs answers from a timer).
                                    f.BeginInvoke(New Action(
                                        Sub()
                                            ' Button 0 of txtKulKod opens the user list answered
                                            ' above, which fills the name. An entry at 08:30 is
                                            ' saved, then the time becomes 17:15 with direction
                                            ' Cikis and a second record is saved.
                                            kayit.txtKulKod.Properties.PerformButtonClick(0)
                                            kayit.txtTarih.EditValue = gun
                                            kayit.txtSaat.EditValue = gun.AddHours(8).AddMinutes(30)
                                            kayit.btnKaydet.PerformClick()
                                            kayit.txtSaat.EditValue = gun.AddHours(17).AddMinutes(15)
                                            kayit.txtGirisCikis.EditValue = CInt(FrmListKullaniciGirisCikis.GirisCikis.Cikis)
                                            kayit.btnKaydet.PerformClick()
                                            kayit.btnKapat.PerformClick()
                                        End Sub))
                                End Sub)
            Assert.Equal("Giriş Çıkış", kayit.txtKulAd.Text)
            ' Each save writes one TMOBKULGCKONT row with the picked code and the name looked up
            ' from TKULDETAY, giving two rows.
            Assert.Equal(2, CInt(db.Scalar("SELECT COUNT(*) FROM TMOBKULGCKONT WHERE GCKULKOD='U-GC1' AND GCKULAD='Giriş Çıkış'")))

            liste.txtIlkTar.EditValue = New Date(2031, 5, 1)
            liste.txtSonTar.EditValue = New Date(2031, 5, 31)
            liste.txtKulKod.Text = "U-GC1"
            Dialogs.Run(Sub() liste.btnListele.PerformClick())
            ' Entry and exit on the same day become one list row. 08:30 to 17:15 is 8 hours 45
            ' minutes, shown as "8:45", while the times themselves keep a leading zero.
            Assert.Equal(1, liste.GridViewGirisCikis.DataRowCount)
            Assert.Equal("08:30", liste.GridViewGirisCikis.GetRowCellValue(0, "GIRISSAATI"))
            Assert.Equal("17:15", liste.GridViewGirisCikis.GetRowCellValue(0, "CIKISSAATI"))
            Assert.Equal("8:45", liste.GridViewGirisCikis.GetRowCellValue(0, "CALISMASURESI"))
            ' A range that ends on the day itself still lists that day's times.
            liste.txtSonTar.EditValue = gun
            Dialogs.Run(Sub() liste.btnListele.PerformClick())
            Assert.Equal(1, liste.GridViewGirisCikis.DataRowCount)

            ' No permission rows exist for code 72, so the add button opens no form and shows one
            ' message.
            Islemler.KulInfo.KULYETKIKOD = 72
            Dim yetkisiz As New FrmListKullaniciGirisCikis
            Dim ret = Dialogs.Run(Sub() yetkisiz.btnGirisCikisEkle.PerformClick())
            Assert.Empty(ret.Forms)
            Assert.Single(ret.Messages)
            yetkisiz.Dispose()
        Finally
            ' KulInfo is shared by every test, so the permission code is reset to 1 even when an
            ' assertion fails.
            Islemler.KulInfo.KULYETKIKOD = 1
            liste.Close()
        End Try
    End Sub

    <Fact>
    Public Sub TanAktiviteTip_AddsChangesAndDeletesATypeWithAPicture()
        Dim f As New FrmTanAktiviteTip
        f.Show()
        Application.DoEvents()
        Try
            ' Saving a new active type with an 8×8 picture shows two messages, and the stored row
            ' must have a non-null RESIM.
            Dim d = Dialogs.Run(Sub()
                                    f.txtAciklama.Text = "Test Tipi"
                                    f.checkAktif.Checked = True
                                    f.picResim.Image = New Bitmap(8, 8)
                                    f.btnKaydet.PerformClick()
                                End Sub)
            Assert.Equal(2, d.Messages.Count)
            Dim id = db.Scalar("SELECT ID FROM ETA_TFONTECH_2023..TTANAKTTIP WHERE ACIKLAMA='Test Tipi' AND RESIM IS NOT NULL")
            Assert.NotNull(id)

            ' The row is located through the ID column, matched as text because Degerler returns
            ' strings; the double-click loads it into the edit boxes, including the picture.
            f.GridView1.FocusedRowHandle = Degerler(f.GridView1, "ID").IndexOf(id.ToString())
            CiftTikla(f.GridControl1)
            Assert.Equal("Test Tipi", f.txtAciklama.Text)
            Assert.NotNull(f.picResim.Image)
            Dialogs.Run(Sub()
                            f.txtAciklama.Text = "Test Tipi 2"
                            f.btnKaydet.PerformClick()
                        End Sub)
            ' After the rename and a second save, the same ID holds the new text.
            Assert.Equal("Test Tipi 2", db.Scalar("SELECT ACIKLAMA FROM ETA_TFONTECH_2023..TTANAKTTIP WHERE ID=@id", "@id", id))

            db.Execute("INSERT INTO CARKART (CARKOD,CARUNVAN) VALUES ('TIP-1','Tip Müşterisi')")
            ' This activity form is opened after the rename, so its type list has to include the
            ' new description.
            Dim akt As New FrmAktivite(0, "TIP-1", 2)
            akt.Show()
            Application.DoEvents()
            Dim tipler = akt.txtAktiviteTipi.Properties.Items.Cast(Of DevExpress.XtraEditors.Controls.ImageComboBoxItem).Select(Function(i) i.Description).ToList()
            Dialogs.Run(AddressOf akt.Close)
            Assert.Contains("Test Tipi 2", tipler)

            ' The row is focused and loaded again before btnSil is pressed; the count check
            ' confirms the row is gone from TTANAKTTIP.
            f.GridView1.FocusedRowHandle = Degerler(f.GridView1, "ID").IndexOf(id.ToString())
            CiftTikla(f.GridControl1)
            Dialogs.Run(AddressOf f.btnSil.PerformClick)
            Assert.Equal(0, CInt(db.Scalar("SELECT COUNT(*) FROM ETA_TFONTECH_2023..TTANAKTTIP WHERE ID=@id", "@id", id)))
        Finally
            Dialogs.Run(AddressOf f.Close)
        End Try
    End Sub
End Class
