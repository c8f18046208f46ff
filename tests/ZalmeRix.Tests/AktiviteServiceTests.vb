Imports System.Data.SqlClient
Imports System.Threading
Imports ZalmeRix.Services

''' <summary>AktiviteService against the SQL Server stand-in; every test writes its own rows through SqlClient.</summary>
<Collection("Database")>
Public Class AktiviteServiceTests
    ''' <summary>
    ''' Fixture passed in by the constructor. Its Execute takes the SQL text followed by alternating
    ''' parameter names and values, which is how every helper below writes its rows.
    ''' </summary>
    Private ReadOnly db As SqlServerFixture
    Private ReadOnly service As AktiviteService

    ''' <summary>
    ''' The service is built on the fixture's own connection string, so it reads exactly the rows
    ''' each test has just inserted.
    ''' </summary>
    Public Sub New(fixture As SqlServerFixture)
        db = fixture
        service = New AktiviteService(fixture.ConnectionString)
    End Sub

    ''' <summary>
    ''' Writes one TEKAKT row, plus one TEKAKTILG row per involved code. The two rows share the
    ''' kod/refNo/siraNo/modul key, so two activities that differ in any one of those four values
    ''' keep separate person lists.
    ''' </summary>
    Private Sub Aktivite(kod As String, refNo As Integer, siraNo As Integer, modul As Integer, ekleyen As String, tamam As Boolean, tar As Date,
                         Optional guncelleme As Date = Nothing, Optional durumu As String = "Telefon", Optional aciklama As String = "not", Optional ilgililer As String() = Nothing)
        ' @tar fills both the activity date and the add date, and @e fills both the adder and the
        ' updater. When guncelleme is omitted it stays at the Date default, so the update date
        ' falls back to tar.
        db.Execute("INSERT INTO TEKAKT (TEKAKTKOD,TEKAKTREFNO,TEKAKTSIRANO,TEKAKTMODUL,TEKAKTDURUMU,TEKAKTTAMAM,TEKAKTTAR,TEKAKTNOT,TEKAKTEKLEYEN,TEKAKTEKLEMETAR,TEKAKTGUNCELLEYEN,TEKAKTGUNCELLEMETAR) " &
                   "VALUES (@k,@r,@s,@m,@d,@t,@tar,@n,@e,@tar,@e,@g)", "@k", kod, "@r", refNo, "@s", siraNo, "@m", modul, "@d", durumu, "@t", tamam,
                   "@tar", tar, "@n", aciklama, "@e", ekleyen, "@g", If(guncelleme = Nothing, tar, guncelleme))
        ' If no ilgililer are given, the empty array writes no involved rows at all.
        For Each ilgili In If(ilgililer, {})
            db.Execute("INSERT INTO TEKAKTILG (TEKAKTILGKOD,TEKAKTILGREFNO,TEKAKTILGSIRANO,TEKAKTILGMODUL,TEKAKTILGSATKOD) VALUES (@k,@r,@s,@m,@u)",
                       "@k", kod, "@r", refNo, "@s", siraNo, "@m", modul, "@u", ilgili)
        Next
    End Sub

    ''' <summary>
    ''' Sorts the values of one column so that assertions do not depend on the order the query
    ''' returns rows in. Other tests pass a different column name, for example the involved-person
    ''' code.
    ''' </summary>
    Private Shared Function Kodlar(t As DataTable, Optional kolon As String = "TEKAKTKOD") As String()
        Return t.Rows.Cast(Of DataRow)().Select(Function(r) r(kolon).ToString()).OrderBy(Function(x) x).ToArray()
    End Function

    <Fact>
    Public Async Function AtamalariGetir_ReturnsOnlyActivitiesWithAnotherInvolvedPerson() As Task
        ' ATA-1 has a second person besides its adder and ATA-2 has only the adder; ATA-3 is
        ' complete and uses module 43 instead of 2.
        Dim gun As New Date(2030, 1, 10, 9, 0, 0)
        Aktivite("ATA-1", 0, 1, 2, "U-ATA", False, gun, ilgililer:={"U-ATA", "U-ATA2"})
        Aktivite("ATA-2", 0, 1, 2, "U-ATA", False, gun, ilgililer:={"U-ATA"})
        Aktivite("ATA-3", 0, 1, 43, "U-ATA", True, gun, ilgililer:={"U-ATA3"})

        ' The second argument picks open (False) or complete (True) rows. For the adder U-ATA,
        ' open yields only ATA-1, because ATA-2 has nobody besides U-ATA.
        Dim acik = Await service.AtamalariGetirAsync("U-ATA", False)
        Dim tamam = Await service.AtamalariGetirAsync("U-ATA", True)

        Assert.Equal({"ATA-1"}, Kodlar(acik))
        ' ATANAN carries the other involved code, not the adder's.
        Assert.Equal("U-ATA2", acik.Rows(0)("ATANAN"))
        ' AKTTIP is derived from the module: 2 gives the label asserted here, and 43 gives the one
        ' asserted below.
        Assert.Equal("Müşteri", acik.Rows(0)("AKTTIP"))
        Assert.Equal({"ATA-3"}, Kodlar(tamam))
        Assert.Equal("Müşteri Adayı", tamam.Rows(0)("AKTTIP"))
    End Function

    <Fact>
    Public Async Function IlgilileriGetir_ReturnsThePersonsOfThatActivity() As Task
        ' Both rows share code, reference and module and differ only in sequence number (2 and 3).
        Aktivite("ILG-1", 7, 2, 101, "U-ILG", False, New Date(2030, 1, 11), ilgililer:={"U-ILG1", "U-ILG2"})
        Aktivite("ILG-1", 7, 3, 101, "U-ILG", False, New Date(2030, 1, 11), ilgililer:={"U-ILG3"})

        ' Only sequence 2's two persons come back; U-ILG3 belongs to sequence 3.
        Dim t = Await service.IlgilileriGetirAsync("ILG-1", 7, 2, 101)

        Assert.Equal({"U-ILG1", "U-ILG2"}, Kodlar(t, "TEKAKTILGSATKOD"))
    End Function

    <Fact>
    Public Async Function KanbanGetir_FiltersByDateColumnUserAndState() As Task
        ' The name written to the master database's user table is what ILGILI and GUNCELLEYEN
        ' resolve to.
        db.Execute("INSERT INTO ETA_MASTERTLF..TKULDETAY (KULKOD,KULADI) VALUES (@k,@a)", "@k", "U-KAN1", "@a", "Kanban Bir")
        ' The customer card serves the module-2 row and the SATKART card serves the module-43 row;
        ' both end up in CARUNVAN.
        db.Execute("INSERT INTO CARKART (CARKOD,CARUNVAN) VALUES (@k,@u)", "@k", "KAN-C", "@u", "Kanban Cari A.Ş.")
        db.Execute("INSERT INTO SATKART (SATKOD,SATUNVAN) VALUES (@k,@u)", "@k", "KAN-S", "@u", "Kanban Aday")
        ' Added at 08:00 on Feb 1 and updated at 18:00 on Mar 1. The Mar 1..Mar 1 update-date
        ' query still finds it, so the end date covers the whole day.
        Aktivite("KAN-C", 0, 1, 2, "U-KAN1", False, New Date(2030, 2, 1, 8, 0, 0), New Date(2030, 3, 1, 18, 0, 0), ilgililer:={"U-KAN1"})
        ' Dated 23:59 on Feb 3 and still inside the Feb 1..Feb 3 range, so the end of the range is
        ' inclusive to the end of the day.
        Aktivite("KAN-S", 0, 1, 43, "U-KAN1", False, New Date(2030, 2, 3, 23, 59, 0), New Date(2030, 3, 5), ilgililer:={"U-KAN2"})
        ' The same code, module and sequence number under another reference number: each keeps its own person.
        Aktivite("KAN-S", 7, 1, 43, "U-KAN1", False, New Date(2030, 2, 2), New Date(2030, 3, 5), ilgililer:={"U-KAN3"})
        ' A complete row, absent from all three results below.
        Aktivite("KAN-C", 0, 2, 2, "U-KAN1", True, New Date(2030, 2, 2), ilgililer:={"U-KAN1"})
        ' Module 101, also absent from every result.
        Aktivite("KAN-X", 0, 1, 101, "U-KAN1", False, New Date(2030, 2, 2), ilgililer:={"U-KAN1"})

        ' The fourth argument False filters on TEKAKTTAR. "U-KAN%" is a LIKE pattern that matches
        ' every involved code here, so the result is KAN-C plus both KAN-S rows.
        Dim ikisi = Await service.KanbanGetirAsync(False, New Date(2030, 2, 1), New Date(2030, 2, 3), False, "U-KAN%", "ETA_MASTERTLF")
        ' KAN-S was also added by U-KAN1 but involves U-KAN2 and U-KAN3, so the user filter acts
        ' on involved persons, not on the adder.
        Dim birKisi = Await service.KanbanGetirAsync(False, New Date(2030, 2, 1), New Date(2030, 2, 3), False, "U-KAN1", "ETA_MASTERTLF")
        ' True switches to the update date: only KAN-C was updated on Mar 1, while both KAN-S rows
        ' were updated on Mar 5.
        Dim guncelleme = Await service.KanbanGetirAsync(False, New Date(2030, 3, 1), New Date(2030, 3, 1), True, "%", "ETA_MASTERTLF")

        Assert.Equal({"KAN-C", "KAN-S", "KAN-S"}, Kodlar(ikisi))
        ' The two KAN-S rows differ only in reference number, and each is joined to its own
        ' person, so the join includes TEKAKTREFNO.
        Assert.Equal({"0 U-KAN2", "7 U-KAN3"}, ikisi.Select("TEKAKTKOD='KAN-S'").Select(Function(r) r("TEKAKTREFNO").ToString() & " " & r("TEKAKTILGSATKOD").ToString()).OrderBy(Function(x) x))
        Dim cari = ikisi.Select("TEKAKTKOD='KAN-C'")(0), aday = ikisi.Select("TEKAKTKOD='KAN-S'")(0)
        Assert.Equal("Kanban Cari A.Ş.", cari("CARUNVAN"))
        Assert.Equal("Kanban Bir", cari("ILGILI"))
        Assert.Equal("Kanban Bir", cari("GUNCELLEYEN"))
        Assert.Equal("Kanban Aday", aday("CARUNVAN"))
        Assert.Equal({"KAN-C"}, Kodlar(birKisi))
        Assert.Equal({"KAN-C"}, Kodlar(guncelleme))
    End Function

    <Fact>
    Public Async Function GanttGetir_ReturnsOpenActivitiesUpdatedThatDay() As Task
        db.Execute("INSERT INTO CARKART (CARKOD,CARUNVAN) VALUES (@k,@u)", "@k", "GNT-C", "@u", "Gantt Cari")
        ' Open and updated at 16:45 on the queried day: the only row expected back.
        Aktivite("GNT-C", 0, 1, 2, "U-GNT", False, New Date(2030, 4, 1), New Date(2030, 4, 9, 16, 45, 0))
        ' Same day but complete, so it is excluded.
        Aktivite("GNT-C", 0, 2, 2, "U-GNT", True, New Date(2030, 4, 1), New Date(2030, 4, 9, 10, 0, 0))
        ' Open but updated on the next day, so it is excluded.
        Aktivite("GNT-C", 0, 3, 2, "U-GNT", False, New Date(2030, 4, 1), New Date(2030, 4, 10))

        ' The 13:00 time part does not narrow the result: the 16:45 update still matches, so the
        ' whole day is used.
        Dim t = Await service.GanttGetirAsync(New Date(2030, 4, 9, 13, 0, 0))

        Assert.Equal(1, t.Rows.Count)
        Assert.Equal(1, t.Rows(0)("TEKAKTSIRANO"))
        Assert.Equal("Gantt Cari", t.Rows(0)("CARUNVAN"))
        Assert.Equal(New Date(2030, 4, 9, 16, 45, 0), t.Rows(0)("TEKAKTGUNCELLEMETAR"))
    End Function

    <Fact>
    Public Async Function RaporGetir_KeepsTheUsersRowsOrTheAddersOwnRows() As Task
        ' Module 101 rows look up their name by reference number in the table whose name is the
        ' last argument (9101 here).
        db.Execute("INSERT INTO TTEKFIS (TEKFISID,TEKFISCARUNVAN) VALUES (@i,@u)", "@i", 9101, "@u", "Rapor Teklif Carisi")
        Dim gun As New Date(2030, 5, 6, 11, 0, 0)
        ' RPR-1's only involved person is its adder; it is the sole row kept by the all-users
        ' call.
        Aktivite("RPR-1", 9101, 1, 101, "U-RPR", False, gun, ilgililer:={"U-RPR"})
        ' RPR-2 involves U-RPR2 only and sits on the range's end date, which is inclusive.
        Aktivite("RPR-2", 0, 1, 2, "U-RPR", False, New Date(2030, 5, 7), ilgililer:={"U-RPR2"})
        ' This status keeps the row out of both results.
        Aktivite("RPR-3", 0, 1, 2, "U-RPR", False, gun, durumu:="Kazanıldı", ilgililer:={"U-RPR"})
        ' This note text keeps the row out of both results.
        Aktivite("RPR-4", 0, 1, 2, "U-RPR", False, gun, aciklama:="Talep No: 12", ilgililer:={"U-RPR"})
        ' Dated after the range.
        Aktivite("RPR-5", 0, 1, 2, "U-RPR", False, New Date(2030, 5, 8), ilgililer:={"U-RPR"})

        ' False with a user code keeps the rows that involve that user, which gives RPR-2.
        Dim kullanici = Await service.RaporGetirAsync(New Date(2030, 5, 6), New Date(2030, 5, 7), False, "U-RPR2", "TTEKFIS")
        ' True with no user keeps rows whose involved person is the adder, so RPR-2 (U-RPR2 ≠
        ' U-RPR) drops out.
        Dim tumu = Await service.RaporGetirAsync(New Date(2030, 5, 6), New Date(2030, 5, 7), True, Nothing, "TTEKFIS")

        Assert.Equal({"RPR-2"}, Kodlar(kullanici))
        Assert.Equal({"RPR-1"}, Kodlar(tumu))
        Assert.Equal("Rapor Teklif Carisi", tumu.Rows(0)("CARUNVAN"))
        ' SIRKET is a fixed text column that the query adds to each row.
        Assert.Equal("OBREDEX MAKINE", tumu.Rows(0)("SIRKET"))
    End Function

    <Fact>
    Public Async Function KullanicilariGetir_ReadsTheMasterUsers() As Task
        ' The master database is named by the argument, so this row lands where
        ' KullanicilariGetirAsync will read.
        db.Execute("INSERT INTO ETA_MASTERTLF..TKULDETAY (KULKOD,KULADI) VALUES (@k,@a)", "@k", "U-KUL", "@a", "Şule Işık")

        Dim t = Await service.KullanicilariGetirAsync("ETA_MASTERTLF")

        Assert.Equal("Şule Işık", t.Select("KULKOD='U-KUL'")(0)("KULADI"))
    End Function

    <Fact>
    Public Async Function SorguGetir_RunsTheGivenQuery() As Task
        Aktivite("SRG-1", 0, 1, 2, "U-SRG", False, New Date(2030, 6, 1))

        ' The SQL text is run as given, and its columns come back unchanged.
        Dim t = Await service.SorguGetirAsync("SELECT TEKAKTKOD, TEKAKTEKLEYEN FROM TEKAKT WITH(NOLOCK) WHERE TEKAKTEKLEYEN='U-SRG'")

        Assert.Equal({"SRG-1"}, Kodlar(t))
    End Function

    <Fact>
    Public Async Function BekleyenAktiviteleriGetir_ReturnsTheUsersOpenActivities() As Task
        ' This shared static flag changes which pending rows are visible. Empty restricts the list
        ' to activities the user is involved in, and a previous test may have left it set.
        ObredexCommon.Islemler.KulInfo.KULACIKLAMA1 = ""
        ' Open and involving U-BKL: the only row returned.
        Aktivite("BKL-C", 0, 1, 2, "U-BKL", False, New Date(2030, 7, 1), ilgililer:={"U-BKL"})
        ' Same code, but complete.
        Aktivite("BKL-C", 0, 2, 2, "U-BKL", True, New Date(2030, 7, 1), ilgililer:={"U-BKL"})
        ' Added by U-BKL but involving only another person.
        Aktivite("BKL-D", 0, 1, 2, "U-BKL", False, New Date(2030, 7, 1), ilgililer:={"U-DIGER"})

        Dim t = Await service.BekleyenAktiviteleriGetirAsync("ETA_MASTERTLF", "U-BKL", "Bekleyen", "ETA_TFONTECH_2023")

        Assert.Equal({"BKL-C"}, Kodlar(t))
        Assert.Equal(1, t.Rows(0)("TEKAKTSIRANO"))
    End Function

    <Fact>
    Public Async Function ErrorPaths_ReachTheCaller() As Task
        ' A blank connection string is refused in the constructor.
        Assert.Throws(Of ArgumentException)(Function() New AktiviteService(" "))
        ' Assert.Throws without Await means the bad database name must be rejected synchronously,
        ' before the task starts.
        Assert.Throws(Of ArgumentException)(Sub() service.KullanicilariGetirAsync("ETA_MASTERTLF]..X;--"))
        ' A space in the database name is refused the same way.
        Assert.Throws(Of ArgumentException)(Sub() service.KanbanGetirAsync(False, Date.Today, Date.Today, False, "%", "ETA MASTER"))
        Assert.Throws(Of ArgumentException)(Sub() service.SorguGetirAsync(" "))

        Dim iptal As New CancellationTokenSource()
        iptal.Cancel()
        ' ThrowsAnyAsync also accepts derived types such as TaskCanceledException.
        Await Assert.ThrowsAnyAsync(Of OperationCanceledException)(Function() service.SorguGetirAsync("SELECT 1", iptal.Token))

        ' Server errors reach the caller unwrapped, as SqlException, and keep the server's
        ' message.
        Dim hata = Await Assert.ThrowsAsync(Of SqlException)(Function() service.SorguGetirAsync("SELECT * FROM OLMAYAN_TABLO"))
        Assert.Contains("OLMAYAN_TABLO", hata.Message)
    End Function
End Class
