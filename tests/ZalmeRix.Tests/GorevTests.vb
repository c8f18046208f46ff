Imports ZalmeRix
Imports ObredexCommon

''' <summary>
''' Issue 8: tasks written in FrmGorevEkle, listed in FrmListGorev and completed in FrmGorevTamam,
''' with the session of FrmAnamenu (user 87520) and users G1, G2 in TKULDETAY.
''' </summary>
<Collection("Database")>
Public Class GorevTests

    ''' <summary>
    ''' This is the same shared "Database" collection fixture, so rows written by one test remain
    ''' for the next.
    ''' </summary>
    Private ReadOnly db As SqlServerFixture

    Public Sub New(fixture As SqlServerFixture)
        db = fixture
        ' The connection string is set before FrmAnamenu is built. The session of user 87520
        ' mentioned above comes from constructing that form, which is then disposed at once.
        ZalmeRix.My.MySettings.Default("TfondbConnectionString") = db.ConnectionString
        For Each k In {"87520", "G1", "G2"}
            ' Each user's name equals its code, and an existing row is left untouched.
            db.Execute("INSERT INTO ETA_MASTERTLF..TKULDETAY (KULKOD,KULADI) SELECT @k,@k WHERE NOT EXISTS (SELECT 1 FROM ETA_MASTERTLF..TKULDETAY WHERE KULKOD=@k)", "@k", k)
        Next
        Call New FrmAnamenu().Dispose()
    End Sub

    ''' <summary>A new FrmGorevEkle as FrmAnamenu ▸ Görev Ekle opens it (shown without blocking).</summary>
    Private Function YeniForm() As FrmGorevEkle
        ' The session user is set before the form is created, so 87520 becomes the adding user of
        ' the task saved next.
        Islemler.KulKod = "87520"
        Dim g As New FrmGorevEkle
        g.yeni_gorev()
        g.Show()
        Application.DoEvents()
        Return g
    End Function

    ''' <summary>Writes a task with the given persons (replacing the default one) and saves it; returns its id.</summary>
    Private Function Kaydet(g As FrmGorevEkle, aciklama As String, ilgililer As String, Optional kendisiCikar As Boolean = True) As Integer
        g.txtaciklama.Text = aciklama
        If kendisiCikar Then
            g.ButtonEdit1.Text = "87520"
            g.ButtonEdit1.Properties.PerformButtonClick(2)
        End If
        g.ButtonEdit1.Text = ilgililer
        Dim d = Dialogs.Run(Sub() g.ButtonEdit1.Properties.PerformButtonClick(4))
        Assert.Empty(d.Messages)
        d = Dialogs.Run(Sub() g.btnKaydet.PerformClick())
        Assert.Equal("Kayıt başarıyla kaydedildi.", d.Messages.Single())
        ' txtid holds the id only after a successful save. CInt fails if it is still empty.
        Return CInt(g.txtid.Text)
    End Function

    ''' <summary>Opens Liste from FrmGorevEkle as user <paramref name="kulkod"/> and hands the list to <paramref name="work"/>.</summary>
    Private Sub Liste(g As FrmGorevEkle, kulkod As String, work As Action(Of FrmListGorev))
        ' Checks run inside the dialog handler, so a failure is caught into hata and rethrown only
        ' after KulKod is reset to 87520. A failed assert therefore never leaves the session user
        ' switched.
        Islemler.KulKod = kulkod
        Dim hata As Exception = Nothing
        Dialogs.Run(Sub() g.btnListe.PerformClick(), DialogResult.OK,
                    Sub(f)
                        Try
                            work(CType(f, FrmListGorev))
                        Catch ex As Exception
                            hata = ex
                        End Try
                        ' Setting DialogResult on a modal form closes it, so ShowDialog returns
                        ' even when work did not close the list.
                        If f.DialogResult = DialogResult.None Then f.DialogResult = DialogResult.Cancel
                    End Sub)
        Islemler.KulKod = "87520"
        ' The original exception is kept as the inner exception so its stack trace survives.
        If hata IsNot Nothing Then Throw New Exception(hata.Message, hata)
    End Sub

    ''' <summary>
    ''' This is a linear search on the ID column. It returns -1 when the task is not listed, which
    ''' callers assert on.
    ''' </summary>
    Private Shared Function Satir(gv As DevExpress.XtraGrid.Views.Grid.GridView, id As Integer) As Integer
        For i = 0 To gv.DataRowCount - 1
            If CInt(gv.GetRowCellValue(i, "ID")) = id Then Return i
        Next
        Return -1
    End Function

    <Fact>
    Public Sub KaydedilenGorev_IlgililerVeEkleyenListesinde()
        Dim g = YeniForm()
        Dim id = Kaydet(g, "İki kişilik görev", "G1;G2")
        Assert.Equal(2, CInt(db.Scalar("SELECT COUNT(*) FROM TGOREVILG WHERE GOREV_ID=" & id)))
        For Each kul In {"G1", "G2"}
            ' G1 and G2 are involved, so each sees the task in GridView1. The adder 87520 was
            ' removed as a person, so it sees the task only in GridView2.
            Liste(g, kul, Sub(l) Assert.True(Satir(l.GridView1, id) >= 0, kul))
        Next
        Liste(g, "87520", Sub(l)
                              Assert.True(Satir(l.GridView2, id) >= 0)
                              Assert.Equal(-1, Satir(l.GridView1, id))
                          End Sub)
        g.Close()
    End Sub

    <Fact>
    Public Sub ListedenAcilanGorev_GuncellenirCogaltilmaz()
        Dim g = YeniForm()
        Dim id = Kaydet(g, "Açılacak görev", "G1", kendisiCikar:=False)
        ' btnYeni clears txtid, so the task is next loaded only through the list.
        g.btnYeni.PerformClick()
        Assert.Equal("", g.txtid.Text)
        Liste(g, "87520", Sub(l)
                              l.GridView1.FocusedRowHandle = Satir(l.GridView1, id)
                              ' Invoking the grid's protected OnDoubleClick loads the focused task
                              ' back into g.
                              l.GridControl1.GetType().GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(l.GridControl1, {EventArgs.Empty})
                          End Sub)
        Assert.Equal(id.ToString, g.txtid.Text)
        Assert.Equal("Açılacak görev", g.txtaciklama.Text)
        Assert.Equal(2, g.GridView2.DataRowCount)
        g.txtaciklama.Text = "Güncellenen görev"
        ' The edit is unsaved: Yeni Görev asks first, and Cancel keeps it.
        Assert.Single(Dialogs.Run(Sub() g.btnYeni.PerformClick(), DialogResult.Cancel).Messages)
        Assert.Equal("Güncellenen görev", g.txtaciklama.Text)
        Dim d = Dialogs.Run(Sub() g.btnKaydet.PerformClick())
        Assert.Single(d.Messages)
        ' Exactly one row matches either description, so saving updated the loaded task instead of
        ' inserting a copy.
        Assert.Equal(1, CInt(db.Scalar("SELECT COUNT(*) FROM TGOREV WHERE ACIKLAMA IN ('Açılacak görev','Güncellenen görev')")))
        Assert.Equal("Güncellenen görev", CStr(db.Scalar("SELECT ACIKLAMA FROM TGOREV WHERE ID=" & id)))
        Assert.Equal(2, CInt(db.Scalar("SELECT COUNT(*) FROM TGOREVILG WHERE GOREV_ID=" & id)))
        g.Close()
    End Sub

    ''' <summary>In Liste, Tamamlandı on the task in the tab of <paramref name="gv"/>; returns the completion form it opened.</summary>
    Private Function TamamAc(g As FrmGorevEkle, kulkod As String, ikinci As Boolean, id As Integer) As FrmGorevTamam
        Liste(g, kulkod, Sub(l)
                             ' Ikinci selects the second tab and GridView2. Otherwise the first
                             ' tab and GridView1 are used.
                             Dim gv = If(ikinci, l.GridView2, l.GridView1)
                             l.XtraTabControl1.SelectedTabPage = If(ikinci, l.XtraTabPage2, l.XtraTabPage1)
                             gv.FocusedRowHandle = Satir(gv, id)
                             l.BarButtonItem8.PerformClick()
                         End Sub)
        ' The completion form is still open after the list closes. Last picks the one opened most
        ' recently.
        Return Application.OpenForms.OfType(Of FrmGorevTamam).Last()
    End Function

    ''' <summary>Types the message, presses Kaydet as <paramref name="kulkod"/> and returns the message box texts.</summary>
    Private Function Tamamla(t As FrmGorevTamam, kulkod As String) As List(Of String)
        Islemler.KulKod = kulkod
        t.txttamam.Text = "Bitti"
        Dim d = Dialogs.Run(Sub() t.SimpleButton1.PerformClick())
        ' A completion form that closed itself after saving is already disposed, so it is not
        ' closed twice.
        If Not t.IsDisposed Then t.Close()
        Islemler.KulKod = "87520"
        Return d.Messages
    End Function

    <Fact>
    Public Sub GorevTamam_IlgiliTamamlarDigerleriReddedilir()
        Dim g = YeniForm()
        Dim id = Kaydet(g, "Tamamlanacak görev", "G1")
        ' 87520 added the task but is not among its persons, so its completion is refused and
        ' TAMAMLANDI stays false.
        Assert.Contains("İlgili Değilsiniz", Tamamla(TamamAc(g, "87520", True, id), "87520").Single())
        Assert.False(CBool(db.Scalar("SELECT TAMAMLANDI FROM TGOREV WHERE ID=" & id)))
        ' A double-click on the title takes the task's description as the message.
        Dim t = TamamAc(g, "G1", False, id)
        t.LabelControl1.GetType().GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(t.LabelControl1, {EventArgs.Empty})
        Assert.Equal("Tamamlanacak görev", t.txttamam.Text)
        Assert.Equal("Görev Başarıyla Tamamlandı ...", Tamamla(t, "G1").Single())
        Assert.True(CBool(db.Scalar("SELECT TAMAMLANDI FROM TGOREV WHERE ID=" & id)))
        ' A second task of G1, so that focusing our row moves the focus from another one.
        g.btnYeni.PerformClick()
        Dim diger = Kaydet(g, "Diğer görev", "G1")
        Liste(g, "G1", Sub(l)
                           l.GridView1.FocusedRowHandle = Satir(l.GridView1, diger)
                           ' Focusing another row first makes this focus a real change, which
                           ' fills the completer, message and date fields.
                           l.GridView1.FocusedRowHandle = Satir(l.GridView1, id)
                           Assert.Equal("G1", l.txttamamlayan.Text)
                           Assert.Equal("Bitti", l.txttamammesaj.Text)
                           Assert.NotEqual("", l.txttamamtar.Text)
                       End Sub)
        ' Once TAMAMLANDI is set, even an involved user's second completion is refused.
        Assert.Equal("Tamamlanmış Görev Üzerinde Değişiklik Yapılamaz ...", Tamamla(TamamAc(g, "G1", False, id), "G1").Single())
        g.Close()
    End Sub

    <Fact>
    Public Sub Sil_KendiGoreviniSilerBaskasininkiniSilmez()
        Dim g = YeniForm()
        Dim id = Kaydet(g, "Silinecek görev", "G1")
        ' The user's own task is deleted together with its TGOREVILG rows, and the form is
        ' cleared.
        Dim d = Dialogs.Run(Sub() g.btnSil.PerformClick())
        Assert.Single(d.Messages)
        Assert.Equal(0, CInt(db.Scalar("SELECT COUNT(*) FROM TGOREV WHERE ID=" & id)))
        Assert.Equal(0, CInt(db.Scalar("SELECT COUNT(*) FROM TGOREVILG WHERE GOREV_ID=" & id)))
        Assert.Equal("", g.txtid.Text)

        db.Execute("INSERT INTO TGOREV (TARIH,ONCELIK,ACIKLAMA,BASLANGIC,BASLANGICSAAT,BITIS,BITISSAAT,TAMAMLANDI,EKLEYEN,EKLEYENADI) VALUES ('20240601','Normal Öncelik','Başkasının görevi','20240601','09:00','20240602','18:00',0,'G2','Gani İki')")
        ' No other test in the collection runs at the same time, so MAX(ID) is the row just
        ' inserted.
        Dim baska = CInt(db.Scalar("SELECT MAX(ID) FROM TGOREV"))
        db.Execute("INSERT INTO TGOREVILG (GOREV_ID,ILGILI,ILGILIADI) VALUES (" & baska & ",'87520','Obredex Tech')")
        ' The task was added by G2 with 87520 involved. Deleting it is refused because 87520 is
        ' not its adder.
        g.eski_gorev(baska)
        d = Dialogs.Run(Sub() g.btnSil.PerformClick())
        Assert.Equal("Size Ait Olmayan Görevi Silemezsiniz ...", d.Messages.Single())
        Assert.Equal(1, CInt(db.Scalar("SELECT COUNT(*) FROM TGOREV WHERE ID=" & baska)))
        g.Close()
    End Sub

    <Fact>
    Public Sub Kaydet_BosTanimiReddeder()
        Dim g = YeniForm()
        ' The count is taken before the refused save to show that no row was added.
        Dim once = CInt(db.Scalar("SELECT COUNT(*) FROM TGOREV"))
        Dim d = Dialogs.Run(Sub() g.btnKaydet.PerformClick())
        Assert.Equal("Lütfen Görev Tanımı Giriniz ...", d.Messages.Single())
        Assert.Equal(once, CInt(db.Scalar("SELECT COUNT(*) FROM TGOREV")))
        Assert.Equal("", g.txtid.Text)
        g.Close()
    End Sub
End Class
