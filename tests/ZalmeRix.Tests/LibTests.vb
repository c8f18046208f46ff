Imports System.Data.SqlClient
Imports ObredexCommon
Imports ObredexCommon.Obredex
Imports ZalmeRix.Services

''' <summary>The rules of the maker's libraries (lib/) that the program rests on, against the SQL Server stand-in.</summary>
<Collection("Database")>
Public Class LibTests
    ''' <summary>
    ''' The fixture is shared by every class in the "Database" collection, so rows inserted here
    ''' stay visible to the other tests, and each test uses its own codes.
    ''' </summary>
    Private ReadOnly db As SqlServerFixture

    ''' <summary>
    ''' Islemler is static, so these catalog names and the command (which has its own connection to
    ''' the fixture's server) apply to everything that reads Islemler; the permission check below is
    ''' handed Islemler.Command, so this setup must come first.
    ''' </summary>
    Public Sub New(fixture As SqlServerFixture)
        db = fixture
        Islemler.MasterName = "ETA_MASTERTLF"
        Islemler.SirketName = "ETA_TFONTECH_2023"
        Islemler.Command = New SqlCommand With {.Connection = New SqlConnection(fixture.ConnectionString)}
    End Sub

    <Fact>
    Public Sub Pdks_GrantsOnlyTheRightTheCodeHas()
        ' Permission code 91 gets a single row, for Yoklama_Bildirim only, so a check for
        ' Yoklama_Ekle under that code has nothing to match.
        db.Execute("INSERT INTO ETA_MASTERTLF..TKULYETKI (YETKIKOD,YETKI) VALUES (91,@y)", "@y", CInt(Yetki.PDKS.Yoklama_Bildirim))
        Dim kontrol As New Yetki.Controls(91, Islemler.Command)
        Dim sonuc As Boolean = True

        ' The refused check passes True as its second argument and is expected to show exactly one
        ' message, which Dialogs.Run records; the granted check below passes False and runs
        ' outside Run.
        Dim d = Dialogs.Run(Sub() sonuc = kontrol.PDKS(Yetki.PDKS.Yoklama_Ekle, True))

        Assert.True(kontrol.PDKS(Yetki.PDKS.Yoklama_Bildirim, False))
        Assert.False(sonuc)
        Assert.Single(d.Messages)
    End Sub

    <Fact>
    Public Sub EnumToDatatable_TakesTheDescriptionElseTheName()
        ' Moduller entry 43 is expected to read as its description text, while Uygulama.Casablanca
        ' is expected to read as the bare enum name, so both branches of the conversion are
        ' covered.
        Dim moduller = New Obredex.Convert().EnumToDatatable(GetType(Enums.Moduller))
        Dim uygulama = New Obredex.Convert().EnumToDatatable(GetType(Enums.Uygulama))

        Assert.Equal("Müşteri Adayı", moduller.Select("ID=43")(0)("NAME"))
        Assert.Equal("Casablanca", uygulama.Select("ID=" & CInt(Enums.Uygulama.Casablanca))(0)("NAME"))
    End Sub

    <Fact>
    Public Async Function BekleyenAktiviteGetir_ReturnsOnlyTheUsersPendingActivities() As Task
        ' BEK-1 is open and involves U-BEK, BEK-2 is done, and BEK-3 is open but involves U-BEK2;
        ' only BEK-1 may come back for U-BEK.
        For Each a In {New With {.Kod = "BEK-1", .Tamam = False, .Kul = "U-BEK"}, New With {.Kod = "BEK-2", .Tamam = True, .Kul = "U-BEK"},
                       New With {.Kod = "BEK-3", .Tamam = False, .Kul = "U-BEK2"}}
            db.Execute("INSERT INTO TEKAKT (TEKAKTKOD,TEKAKTREFNO,TEKAKTSIRANO,TEKAKTMODUL,TEKAKTDURUMU,TEKAKTTAMAM,TEKAKTTAR,TEKAKTNOT,TEKAKTEKLEYEN,TEKAKTGUNCELLEMETAR) " &
                       "VALUES (@k,0,1,2,'Telefon',@t,@tar,'not',@u,@tar)", "@k", a.Kod, "@t", a.Tamam, "@tar", New Date(2030, 2, 1), "@u", a.Kul)
            ' Each related-person row repeats the activity's code, ref no 0, order 1 and module 2,
            ' and names the same user as the activity's TEKAKTEKLEYEN.
            db.Execute("INSERT INTO TEKAKTILG (TEKAKTILGKOD,TEKAKTILGREFNO,TEKAKTILGSIRANO,TEKAKTILGMODUL,TEKAKTILGSATKOD) VALUES (@k,0,1,2,@u)", "@k", a.Kod, "@u", a.Kul)
        Next
        ' Only BEK-1 gets a CARKART row, so the CARUNVAN and CARKOD values must come from joining
        ' the customer card on the activity code.
        db.Execute("INSERT INTO CARKART (CARKOD,CARUNVAN) VALUES ('BEK-1','Bekleyen A.Ş.')")

        Dim t = Await New AktiviteService(db.ConnectionString).BekleyenAktiviteleriGetirAsync("ETA_MASTERTLF", "U-BEK", "Bek", "ETA_TFONTECH_2023")

        Assert.Equal({"BEK-1"}, t.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("TEKAKTKOD"))).ToArray())
        Assert.Equal("Müşteri", t.Rows(0)("AKTTIP"))
        Assert.Equal("Bekleyen A.Ş.", t.Rows(0)("CARUNVAN"))
        Assert.Equal("BEK-1", t.Rows(0)("CARKOD"))
        Assert.Equal(0, CInt(t.Rows(0)("YORUM")))
        ' These columns must exist even where this data leaves them empty, for example ADRIL when
        ' no address row was inserted.
        For Each kolon In {"TEKAKTREFNO", "TEKAKTSIRANO", "TEKAKTMODUL", "TEKAKTDURUMU", "TEKAKTTAR", "TEKAKTHATTAR", "TEKAKTEKLEYEN", "TEKAKTGUNCELLEYEN", "ADRIL", "ADRULKE", "ADRILCE"}
            Assert.True(t.Columns.Contains(kolon), kolon)
        Next
    End Function

    <Fact>
    Public Sub Picker_ReturnsTheChosenRow()
        db.Execute("INSERT INTO CARKART (CARKOD,CARUNVAN) VALUES ('PCK-1','Seçici Bir')")
        db.Execute("INSERT INTO CARKART (CARKOD,CARUNVAN) VALUES ('PCK-2','Seçici İki')")
        ' Constructed with True; the test expects ShowDialog to return OK and Result to hold
        ' exactly the card that was current when Tamam was pressed.
        Dim frm As New ObredexCariForms.FrmListCarKart(True)
        Dim sonuc As DialogResult

        ' formAnswer runs on the opened form. It makes a cell of the PCK-2 row current and clicks
        ' "Tamam" in the form's FlowLayoutPanel; each Single call fails the test if the layout
        ' holds more than one grid or panel.
        Dialogs.Run(Sub() sonuc = frm.ShowDialog(), formAnswer:=
            Sub(f)
                Dim grid = f.Controls.OfType(Of DataGridView).Single()
                Dim satir = grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("CARKOD").Value) = "PCK-2")
                grid.CurrentCell = satir.Cells(0)
                f.Controls.OfType(Of FlowLayoutPanel).Single().Controls.OfType(Of Button).Single(Function(b) b.Text = "Tamam").PerformClick()
            End Sub)

        Assert.Equal(DialogResult.OK, sonuc)
        Assert.Equal("PCK-2", frm.Result.Single().CarKod)
    End Sub
End Class
