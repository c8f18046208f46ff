Imports System.IO
Imports System.Reflection

''' <summary>
''' FrmAktivite's jobs (issue 7), each on its own customer code: save, save and new, reopen and
''' update, complete, delete, a won quote's sales order, the save refusals, the documents folder
''' and the card behind the title.
''' </summary>
<Collection("Database")>
Public Class FrmAktiviteTests
    Implements IDisposable
    ''' <summary>
    ''' The fixture is shared by every class in the "Database" collection, and xUnit runs those
    ''' tests one at a time. Rows therefore stay between tests, so each test uses its own customer
    ''' code and seeds only rows that are missing.
    ''' </summary>
    Private ReadOnly db As SqlServerFixture

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this seeding runs before every test. It adds
    ''' users 87520 and A7-U, the activity type Telefon (MODUL 2, AKTIF 1) and the reason 'A7
    ''' Termin' that the Kaybedildi test looks up.
    ''' </summary>
    Public Sub New(fixture As SqlServerFixture)
        db = fixture
        Ekle("ETA_MASTERTLF..TKULDETAY", "KULKOD", "KULKOD,KULADI", "'87520','Obredex Tech'")
        Ekle("ETA_MASTERTLF..TKULDETAY", "KULKOD", "KULKOD,KULADI", "'A7-U','Ayşe'")
        Ekle("ETA_TFONTECH_2023..TTANAKTTIP", "ACIKLAMA", "ACIKLAMA,MODUL,AKTIF", "'Telefon',2,1")
        Ekle("TEKIPTLND", "TEKIPTLNDBASLIK", "TEKIPTLNDBASLIK", "'A7 Termin'")
        ' This is assigned before FrmAnamenu is constructed, so the setting already names the
        ' fixture's database while that constructor runs.
        ZalmeRix.My.MySettings.Default("TfondbConnectionString") = db.ConnectionString
        ' Only its construction matters here. The saves below expect 87520 as the adding user
        ' (TEKAKTEKLEYEN) and as an involved person, even though no test types it.
        Dim anamenu As New FrmAnamenu()
    End Sub

    ' Saving writes each involved person's notice (Mesaj_yaz) under the program's folder.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' These are the two involved persons the tests use. Each notice file is deleted only if it
        ' exists, so tests that save nothing still clean up without error.
        For Each kul In {"87520", "A7-U"}
            Dim rcp = Application.StartupPath & "\sending\" & kul & ".rcp"
            If File.Exists(rcp) Then File.Delete(rcp)
        Next
    End Sub

    ' Inserts the row once; the first value is the key column's.
    Private Sub Ekle(tablo As String, anahtar As String, kolonlar As String, degerler As String)
        ' The NOT EXISTS guard keeps seeding idempotent on the shared database. The key is
        ' compared with the text before the first comma in degerler, so that value must not
        ' contain a comma. For example, "17,1,1" on HARREFNO checks only HARREFMODUL=17, so any
        ' existing module-17 row skips the insert.
        db.Execute("INSERT INTO " & tablo & "(" & kolonlar & ") SELECT " & degerler & " WHERE NOT EXISTS (SELECT 1 FROM " & tablo & " WHERE " & anahtar & "=" & degerler.Split(","c)(0) & ")")
    End Sub

    ' The activity form of a new customer, shown so that Load runs, as FrmAnamenu ▸ aktivite opens it.
    Private Function Ac(kod As String) As FrmAktivite
        ' The title is the code plus a suffix, so BaslikCiftTiklama can find it among the card's
        ' texts. Refno 0 and module 2 are the same key that AktiviteEkle writes.
        Ekle("CARKART", "CARKOD", "CARKOD,CARUNVAN", "'" & kod & "','" & kod & " Demir AŞ'")
        Return Ac(0, kod, 2)
    End Function

    ' Opening shows no message.
    Private Shared Function Ac(refno As Integer, kod As String, modul As Integer) As FrmAktivite
        Dim f As FrmAktivite = Nothing
        Dim d = Dialogs.Run(Sub()
                                f = New FrmAktivite(refno, kod, modul)
                                f.Show()
                                Application.DoEvents()
                            End Sub)
        Assert.Empty(d.Messages)
        Return f
    End Function

    ''' <summary>
    ''' It returns the Dialogs capture, so callers can assert on the message texts the click raised.
    ''' </summary>
    Private Shared Function Tikla(item As DevExpress.XtraBars.BarItem) As Dialogs
        Return Dialogs.Run(Sub() item.PerformClick())
    End Function

    ''' <summary>
    ''' The close also runs through Dialogs.Run, so a prompt shown on closing is answered instead of
    ''' blocking the test.
    ''' </summary>
    Private Shared Sub Kapat(f As Form)
        Dialogs.Run(Sub() f.Close())
    End Sub

    ' A saved activity of the customer with involved persons 87520 and A7-U.
    Private Sub AktiviteEkle(kod As String, sirano As Integer)
        ' The row has module 2, refno 0, type Telefon and note 'ilk not', with TEKAKTTAMAM 0. The
        ' reopen, complete, delete and documents tests assert against these values.
        db.Execute("INSERT INTO TEKAKT(TEKAKTMODUL,TEKAKTREFNO,TEKAKTKOD,TEKAKTSIRANO,TEKAKTTAR,TEKAKTDURUMU,TEKAKTNOT,TEKAKTHATIRLAT,TEKAKTHATTAR,TEKAKTHATNOT,TEKAKTTAMAM,TEKAKTEKLEYEN,TEKAKTEKLEMETAR,TEKAKTGUNCELLEYEN,TEKAKTGUNCELLEMETAR)" &
                   " VALUES(2,0,@k,@s,'20240105 10:00:00','Telefon','ilk not',0,'19000101','',0,'87520','20240105 10:00:00','87520','20240105 10:00:00')", "@k", kod, "@s", sirano)
        ' Two involved rows share the activity's key. That is why the reopened form shows 2 grid
        ' rows and deleting must clear both.
        db.Execute("INSERT INTO TEKAKTILG(TEKAKTILGMODUL,TEKAKTILGREFNO,TEKAKTILGKOD,TEKAKTILGSIRANO,TEKAKTILGSATKOD) VALUES(2,0,@k,@s,'87520'),(2,0,@k,@s,'A7-U')", "@k", kod, "@s", sirano)
    End Sub

    ''' <summary>
    ''' The query must return exactly one value. CInt fails if that value is NULL.
    ''' </summary>
    Private Function Say(sql As String, kod As String) As Integer
        Return CInt(db.Scalar(sql, "@k", kod))
    End Function

    <Fact>
    Public Sub Kaydet_YeniAktiviteIlgilileriyleKaydedilirVeGecmisteGorunur()
        Dim f = Ac("A7-1")
        f.txtAktiviteTipi.EditValue = "Telefon"
        f.txtaktivitenot.Text = "Fiyat soruldu"
        f.txtilgili.Text = "A7-U"
        ' Only A7-U is typed, yet 87520 is stored too (see below), so the form supplies the
        ' session user as an involved person.
        f.GridEkle()
        Dim d = Tikla(f.BarButtonItem1)
        Assert.Equal({"Kayıt başarıyla kaydedildi."}, d.Messages)
        ' The first activity of a fresh customer gets number 1. The form shows this in its caption
        ' as "Kayıt No : 1".
        Assert.Equal("Fiyat soruldu", db.Scalar("SELECT TEKAKTNOT FROM TEKAKT WHERE TEKAKTMODUL=2 AND TEKAKTREFNO=0 AND TEKAKTKOD='A7-1' AND TEKAKTSIRANO=1 AND TEKAKTEKLEYEN='87520'"))
        Assert.Equal({"87520", "A7-U"}, db.Table("SELECT TEKAKTILGSATKOD FROM TEKAKTILG WHERE TEKAKTILGKOD='A7-1' AND TEKAKTILGSIRANO=1 ORDER BY TEKAKTILGSATKOD").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString))
        Assert.Equal("Kayıt No : 1", f.txtkayitno.Caption)
        f.XtraTabControl2.SelectedTabPage = f.XtraTabPage4
        Assert.Equal(1, f.GridView2.DataRowCount)
        Assert.Equal("Fiyat soruldu", f.GridView2.GetRowCellValue(0, "TEKAKTNOT"))
        Kapat(f)
    End Sub

    <Fact>
    Public Sub KaydetYeni_KaydettiktenSonraBosFormBirakir()
        Dim f = Ac("A7-2")
        f.txtAktiviteTipi.EditValue = "Telefon"
        f.txtaktivitenot.Text = "Ziyaret planlandı"
        ' After saving, the form is cleared for a new entry. GridView1 still holds one row, and
        ' the delete button BarButtonItem9 is disabled because no record is loaded.
        Tikla(f.BarButtonItem6)
        Assert.Equal(1, Say("SELECT COUNT(*) FROM TEKAKT WHERE TEKAKTKOD=@k", "A7-2"))
        Assert.Equal("", f.txtsirano.Text)
        ' Appending "" turns a Nothing EditValue into "", so both null and empty pass.
        Assert.Equal("", f.txtAktiviteTipi.EditValue & "")
        Assert.Equal("", f.txtaktivitenot.Text)
        Assert.Equal(1, f.GridView1.DataRowCount)
        Assert.False(f.BarButtonItem9.Enabled)
        Kapat(f)
    End Sub

    <Fact>
    Public Sub Eski_IkiBicimdeAcilanAktiviteGorunurVeGuncellenir()
        AktiviteEkle("A7-3", 5)
        Dim f = Ac("A7-3")
        f.Eski_teklifduz_activite(2, 0, 5, "A7-3")
        Assert.Equal("ilk not", f.txtaktivitenot.Text)
        Assert.Equal("Telefon", f.txtAktiviteTipi.EditValue)
        Assert.Equal(2, f.GridView1.DataRowCount)
        Assert.Equal("Kayıt No : 5", f.txtkayitno.Caption)
        Assert.True(f.BarButtonItem9.Enabled)
        f.txtaktivitenot.Text = "ikinci not"
        ' Saving a loaded record updates it in place. The counts below stay at 1 activity and 2
        ' involved rows.
        Tikla(f.BarButtonItem1)
        Kapat(f)

        ' A fresh form ensures the note is reread from the database, not carried over in the
        ' previous form's state.
        Dim k = Ac(0, "A7-3", 2)
        k.Eski_teklifduz_activite(0, 5, "A7-3")
        Assert.Equal("ikinci not", k.txtaktivitenot.Text)
        Assert.Equal(1, Say("SELECT COUNT(*) FROM TEKAKT WHERE TEKAKTKOD=@k", "A7-3"))
        Assert.Equal(2, Say("SELECT COUNT(*) FROM TEKAKTILG WHERE TEKAKTILGKOD=@k", "A7-3"))
        Kapat(k)
    End Sub

    <Fact>
    Public Sub Tamamlandi_AktiviteyiTamamlanmisYapar()
        AktiviteEkle("A7-4", 3)
        Dim f = Ac("A7-4")
        f.Eski_teklifduz_activite(2, 0, 3, "A7-4")
        ' BeginInvoke posts the typing and the click so they run after the handler returns, once
        ' FrmAktiviteTamam is showing. Its OK button then stores the completion.
        Dim d = Dialogs.Run(Sub() f.BarButtonItem8.PerformClick(), DialogResult.OK,
                            Sub(t) t.BeginInvoke(Sub()
                                                     CType(t, FrmAktiviteTamam).txttamam.Text = "Görüşüldü"
                                                     CType(t, FrmAktiviteTamam).SimpleButton1.PerformClick()
                                                 End Sub))
        Assert.IsType(Of FrmAktiviteTamam)(d.Forms.Single())
        Assert.True(f.chktamam.Checked)
        ' Completion sets TEKAKTTAMAM to 1 and stores the typed text in TEKAKTOKMESAJ.
        Assert.Equal(1, Say("SELECT COUNT(*) FROM TEKAKT WHERE TEKAKTKOD=@k AND TEKAKTTAMAM=1 AND TEKAKTOKMESAJ='Görüşüldü'", "A7-4"))
        Kapat(f)
    End Sub

    <Fact>
    Public Sub Sil_AktiviteyiVeIlgilileriniSiler()
        AktiviteEkle("A7-5", 4)
        Dim f = Ac("A7-5")
        f.Eski_teklifduz_activite(2, 0, 4, "A7-5")
        Dim d = Tikla(f.BarButtonItem9)
        ' The confirmation prompt is the only message. The deletion goes ahead under the answer
        ' Dialogs.Run gives, since both tables are empty afterwards.
        Assert.Equal({"Kayıt silinsin mi ?"}, d.Messages)
        Assert.Equal(0, Say("SELECT COUNT(*) FROM TEKAKT WHERE TEKAKTKOD=@k", "A7-5"))
        Assert.Equal(0, Say("SELECT COUNT(*) FROM TEKAKTILG WHERE TEKAKTILGKOD=@k", "A7-5"))
        Assert.Equal("", f.txtsirano.Text)
        Kapat(f)
    End Sub

    <Fact>
    Public Sub Kaydet_KazanilanTeklifSecilenFiyatTipiyleSiparisOlur()
        Ekle("CARKART", "CARKOD", "CARKOD,CARUNVAN", "'A7-6','Çelik Ltd'")
        ' This is skipped when any module-17 row already exists, including the subject-2 row a
        ' previous run of this test inserted.
        Ekle("HARREFNO", "HARREFMODUL", "HARREFMODUL,HARREFKONU,HARREFDEGER", "17,1,1")
        ' Module 17's other counters are not the order number's and stay.
        db.Execute("INSERT INTO HARREFNO(HARREFMODUL,HARREFKONU,HARREFDEGER) VALUES(17,2,55)")
        Ekle("LOCKTABLE", "LOCKMODUL", "LOCKMODUL,LOCKDEGER", "17,0")
        db.Execute("INSERT INTO TTEKFIS(TEKFISID,TEKFISCARUNVAN,TEKFISCARKOD) VALUES(7706,'Çelik Ltd','A7-6')")
        ' The quote is stored as 'Fireli', with each amount in two columns. With Firesiz chosen,
        ' the order lines carry TEKHARTUTAR (100, 200, 50), not TEKHARTUTAR2 (110, 220, 55), and
        ' the quote's type becomes 'Firesiz'.
        db.Execute("INSERT INTO TEKFIS(TEKFISREFNO,TEKFISTAR,TEKFISTIP,TEKFISKARTTIPI,TEKFISCARKOD,TEKFISEVRAKNO,TEKFISFIYTIP,TEKFISTOPTUTAR,TEKFISTOPTUTAR2,TEKFISTOPKDV,TEKFISTOPKDV2,TEKFISGENTOPLAM,TEKFISGENTOPLAM2)" &
                   " VALUES(7706,'20240105',2,1,'A7-6','T-7706','Fireli',300,330,54,59.4,354,389.4)")
        db.Execute("INSERT INTO TEKHAR(TEKHARREFNO,TEKHARSIRANO,TEKHARSTKKOD,TEKHARSTKCINS,TEKHARSTKBIRIM,TEKHARMIKTAR,TEKHARMIKTAR2,TEKHARMIKTAR3,TEKHARTUTAR,TEKHARTUTAR2)" &
                   " VALUES(7706,1,'S1','Sac','AD',10,10,0,100,110),(7706,2,'S2','Profil','AD',20,20,0,200,220)")
        ' A plasma cut line with no stock code whose producer is the labour takes the labour code.
        db.Execute("INSERT INTO TEKHAR(TEKHARREFNO,TEKHARSIRANO,TEKHARSTKKOD,TEKHARISLEM,TEKHARURETICI,TEKHARKALINLIK,TEKHARKALITE,TEKHARSTKBIRIM,TEKHARMIKTAR,TEKHARMIKTAR2,TEKHARMIKTAR3,TEKHARTUTAR,TEKHARTUTAR2)" &
                   " VALUES(7706,3,'','PK','İŞÇİLİK',2,'ST37','KG',5,5,0,50,55)")
        ' The form opens on quote 7706 with module 101 and no customer code.
        ' Yeni_teklifduz_activite then prepares a new activity on that quote.
        Dim f = Ac(7706, "", 101)
        f.Yeni_teklifduz_activite()
        f.txtAktiviteTipi.EditValue = "Kazanıldı"
        ' Choosing Kazanıldı shows the price-type choice. Ticking chkfiresiz overrides the quote's
        ' stored 'Fireli'.
        Assert.True(f.chkfireli.Visible)
        f.chkfiresiz.Checked = True
        Tikla(f.BarButtonItem1)
        Assert.Equal("Firesiz", db.Scalar("SELECT TEKFISFIYTIP FROM TEKFIS WHERE TEKFISREFNO=7706"))
        Assert.Equal(1, Say("SELECT COUNT(*) FROM SIPFIS WHERE SIPFISCARKOD=@k", "A7-6"))
        Assert.Equal({100.0, 200.0, 50.0}, db.Table("SELECT SIPHARTUTAR FROM SIPHAR WHERE SIPHARCARKOD='A7-6' ORDER BY SIPHARSIRANO").Rows.Cast(Of DataRow).Select(Function(r) CDbl(r(0))))
        Assert.Equal("05.PLZ.KS.İSC.", db.Scalar("SELECT SIPHARSTKKOD FROM SIPHAR WHERE SIPHARCARKOD='A7-6' AND SIPHARSIRANO=3"))
        ' Creating the order must leave the subject-2 counter of module 17 at its seeded 55.
        Assert.Equal(55, CInt(db.Scalar("SELECT HARREFDEGER FROM HARREFNO WHERE HARREFMODUL=17 AND HARREFKONU=2")))
        Kapat(f)
    End Sub

    <Fact>
    Public Sub Kaydet_TipSecilmedenReddedilir()
        Dim f = Ac("A7-7")
        Dim d = Tikla(f.BarButtonItem1)
        Assert.Equal({"Lütfen Aktivite Tipini Seçiniz ..."}, d.Messages)
        Assert.Equal(0, Say("SELECT COUNT(*) FROM TEKAKT WHERE TEKAKTKOD=@k", "A7-7"))
        Kapat(f)
    End Sub

    <Fact>
    Public Sub Kaydet_KaybedilenAktiviteNedenIster()
        Dim f = Ac("A7-8")
        f.txtAktiviteTipi.EditValue = "Kaybedildi"
        ' Kaybedildi shows btnac. The first save is refused until a reason is chosen.
        Assert.True(f.btnac.Visible)
        Dim d = Tikla(f.BarButtonItem1)
        Assert.Equal({"Lütfen Kaybedilme Nedenini Seçiniz ..."}, d.Messages)
        Assert.Equal(0, Say("SELECT COUNT(*) FROM TEKAKT WHERE TEKAKTKOD=@k", "A7-8"))
        ' The reason's TEKIPTLNDID is assigned by the database. It is read from the lookup's own
        ' DataSource rather than assumed.
        Dim neden = CType(f.txtiptalnedeni.Properties.DataSource, DataTable).Select("TEKIPTLNDBASLIK='A7 Termin'")(0)("TEKIPTLNDID")
        f.txtiptalnedeni.EditValue = neden
        Tikla(f.BarButtonItem1)
        Assert.Equal(CInt(neden), Say("SELECT TEKAKTIPTLNDID FROM TEKAKT WHERE TEKAKTKOD=@k AND TEKAKTDURUMU='Kaybedildi'", "A7-8"))
        Kapat(f)
    End Sub

    <Fact>
    Public Sub Dokumanlar_KayitliAktiviteninKlasorundekiDosyayiListeler()
        AktiviteEkle("A7-9", 6)
        ' The folder name is module_refno_code_number, so activity 6 of A7-9 maps to "2_0_A7-9_6".
        Dim klasor = Path.Combine(Application.StartupPath, "Aktivite", "2_0_A7-9_6")
        Directory.CreateDirectory(klasor)
        File.WriteAllText(Path.Combine(klasor, "teklif.txt"), "x")
        Dim f = Ac("A7-9")
        f.Eski_teklifduz_activite(2, 0, 6, "A7-9")
        f.XtraTabControl2.SelectedTabPage = f.XtraTabPage3
        Dim liste = f.UserDocument1.Controls.OfType(Of ListView).Single()
        Assert.Equal({"teklif.txt"}, liste.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        Kapat(f)
        ' This removes the whole Aktivite folder recursively, not just this activity's subfolder.
        Directory.Delete(Path.GetDirectoryName(klasor), True)
    End Sub

    <Fact>
    Public Sub BaslikCiftTiklama_MusteriKartiniAcar()
        Dim f = Ac("A7-10")
        ' OnDoubleClick is protected. Invoking it by reflection raises the title's DoubleClick
        ' event without any mouse input.
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.txtcarunvan, {EventArgs.Empty})
        ' Single fails if no card opened or if more than one is open.
        Dim kart = Application.OpenForms.OfType(Of ObredexCariForms.FrmCarKart).Single()
        Assert.Contains("A7-10 Demir AŞ", Metinler(kart))
        kart.Close()
        Kapat(f)
    End Sub

    Private Shared Function Metinler(c As Control) As IEnumerable(Of String)
        ' It collects texts depth-first, the control's own text before its children's, so a label
        ' anywhere on the card is found.
        Return {c.Text}.Concat(c.Controls.Cast(Of Control).SelectMany(AddressOf Metinler))
    End Function
End Class
