' Runs SQL Server queries for activity records and returns each result as a DataTable from a
' thread-pool task. All query methods except BekleyenAktiviteleriGetirAsync pass SorgulaAsync a
' factory that builds the command on the connection SorgulaAsync opens, and SorgulaAsync disposes
' the connection, command and adapter after filling. Database and table names cannot be
' parameters, so they are spliced into the text only after GuvenliSqlAdi validates and brackets
' them. Each call opens its own connection, and the cancellation token is wired to the running
' command's Cancel.
Imports System.Data.SqlClient
Imports System.Threading
Imports ObredexCommon.Obredex.Data.TTech.Manage
Imports ObredexCommon.Obredex.Enums

Namespace Services
Public NotInheritable Class AktiviteService
    ''' <summary>
    ''' Checked non-blank at construction; no connection is kept between calls.
    ''' </summary>
    Private ReadOnly _connectionString As String

    Public Sub New(connectionString As String)
        If String.IsNullOrWhiteSpace(connectionString) Then
            Throw New ArgumentException("Bağlantı bilgisi boş olamaz.", NameOf(connectionString))
        End If

        _connectionString = connectionString
    End Sub

    ''' <summary>
    ''' Returns activities the user added that have the given completion state and are assigned to
    ''' someone else. The inner subquery takes one TEKAKTILG row for the same activity key whose
    ''' user differs from the caller, and ISNULL turns no match into ''. The outer WHERE then drops
    ''' those rows, so activities related only to their creator, or to nobody, are left out. AKTTIP
    ''' maps the module number to a label, with '' for any other module.
    ''' </summary>
    Public Function AtamalariGetirAsync(kullaniciKodu As String, tamamlandi As Boolean, Optional cancellationToken As CancellationToken = Nothing) As Task(Of DataTable)
        Return SorgulaAsync(
            Function(baglanti)
                Const sql As String =
                    "SELECT CASE WHEN TEKAKTMODUL=@Teklif THEN 'Teklif' WHEN TEKAKTMODUL=@MusteriAdayi THEN 'Müşteri Adayı' WHEN TEKAKTMODUL=@Servis THEN 'Servis' WHEN TEKAKTMODUL=@Cari THEN 'Müşteri' ELSE '' END AS AKTTIP, TEKAKTDURUMU,TEKAKTTAMAM,TEKAKTTAR,TEKAKTNOT,TEKAKTHATIRLAT,TEKAKTHATTAR,TEKAKTHATNOT,* FROM (" &
                    "SELECT ISNULL((SELECT TOP 1 TEKAKTILGSATKOD FROM TEKAKTILG WHERE TEKAKTILGKOD=TEKAKTKOD AND TEKAKTILGREFNO=TEKAKTREFNO AND TEKAKTILGSIRANO=TEKAKTSIRANO AND TEKAKTILGSATKOD<>@KullaniciKodu),'') AS ATANAN,* FROM TEKAKT WHERE TEKAKTEKLEYEN=@KullaniciKodu AND TEKAKTTAMAM=@Tamamlandi" &
                    ") SS WHERE ATANAN<>''"

                Dim komut As New SqlCommand(sql, baglanti)
                ' Module numbers come from the Moduller enum, so the CASE compares against the
                ' same values the application uses.
                komut.Parameters.Add("@Teklif", SqlDbType.Int).Value = Moduller.Teklif
                komut.Parameters.Add("@MusteriAdayi", SqlDbType.Int).Value = Moduller.Musteri_Adayi
                komut.Parameters.Add("@Servis", SqlDbType.Int).Value = Moduller.Servis
                komut.Parameters.Add("@Cari", SqlDbType.Int).Value = Moduller.Cari
                komut.Parameters.Add("@KullaniciKodu", SqlDbType.VarChar, 40).Value = kullaniciKodu
                komut.Parameters.Add("@Tamamlandi", SqlDbType.Bit).Value = tamamlandi
                Return komut
            End Function,
            cancellationToken)
    End Function

    ''' <summary>
    ''' Returns the related user codes for one activity, keyed by code, reference number, sequence
    ''' number and module; the table is empty when none exist.
    ''' </summary>
    Public Function IlgilileriGetirAsync(kod As String, refNo As Integer, siraNo As Integer, modul As Integer, Optional cancellationToken As CancellationToken = Nothing) As Task(Of DataTable)
        Return SorgulaAsync(
            Function(baglanti)
                Const sql As String = "SELECT TEKAKTILGSATKOD FROM TEKAKTILG WITH(NOLOCK) WHERE TEKAKTILGKOD=@Kod AND TEKAKTILGREFNO=@RefNo AND TEKAKTILGSIRANO=@SiraNo AND TEKAKTILGMODUL=@Modul"
                Dim komut As New SqlCommand(sql, baglanti)
                komut.Parameters.Add("@Kod", SqlDbType.VarChar, 80).Value = kod
                komut.Parameters.Add("@RefNo", SqlDbType.Int).Value = refNo
                komut.Parameters.Add("@SiraNo", SqlDbType.Int).Value = siraNo
                komut.Parameters.Add("@Modul", SqlDbType.Int).Value = modul
                Return komut
            End Function,
            cancellationToken)
    End Function

    ''' <summary>
    ''' Inner-joins activities to their related rows, so an activity with three related users yields
    ''' three rows. Only the Cari and Musteri_Adayi modules are included. ILGILI and GUNCELLEYEN are
    ''' user names looked up in the master database, and COLLATE puts both sides of those
    ''' cross-database comparisons under one collation.
    ''' </summary>
    Public Function KanbanGetirAsync(tamamlandi As Boolean, ilkTarih As Date, sonTarih As Date, guncellemeTarihiniKullan As Boolean, kullaniciFiltresi As String, masterName As String, Optional cancellationToken As CancellationToken = Nothing) As Task(Of DataTable)
        ' Picks one of two fixed column names; it is concatenated because a parameter cannot name
        ' a column.
        Dim tarihKolonu As String = If(guncellemeTarihiniKullan, "TEKAKTGUNCELLEMETAR", "TEKAKTTAR")
        Dim guvenliMasterName As String = GuvenliSqlAdi(masterName)
        ' CAST to DATE compares only the day, so a row at 17:30 on sonTarih's day is still inside
        ' the range; the parameters are also stripped to .Date.
        Dim sql As String =
            "SELECT *, CASE TEKAKTMODUL WHEN @Cari THEN (SELECT TOP 1 CARUNVAN FROM CARKART WHERE CARKOD=TEKAKTKOD) WHEN @MusteriAdayi THEN (SELECT TOP 1 SATUNVAN FROM SATKART WHERE SATKOD=TEKAKTKOD) END CARUNVAN, " &
            "(SELECT KULADI FROM " & guvenliMasterName & "..TKULDETAY WHERE KULKOD=TEKAKTILG.TEKAKTILGSATKOD COLLATE Turkish_CI_AS) ILGILI, " &
            "(SELECT KULADI FROM " & guvenliMasterName & "..TKULDETAY WHERE KULKOD=TEKAKTGUNCELLEYEN COLLATE Turkish_CI_AS) GUNCELLEYEN " &
            "FROM TEKAKT WITH(NOLOCK),TEKAKTILG WHERE TEKAKTKOD=TEKAKTILGKOD AND TEKAKTMODUL=TEKAKTILGMODUL AND TEKAKTREFNO=TEKAKTILGREFNO AND TEKAKTSIRANO=TEKAKTILGSIRANO " &
            "AND TEKAKTTAMAM=@Tamamlandi AND TEKAKTMODUL IN (@Cari,@MusteriAdayi) " &
            "AND CAST(" & tarihKolonu & " AS DATE) BETWEEN @IlkTarih AND @SonTarih " &
            "AND TEKAKTILGSATKOD LIKE @KullaniciFiltresi " &
            "ORDER BY TEKAKTTAMAM"

        Return SorgulaAsync(
            Function(baglanti)
                Dim komut As New SqlCommand(sql, baglanti)
                komut.Parameters.Add("@Cari", SqlDbType.Int).Value = Moduller.Cari
                komut.Parameters.Add("@MusteriAdayi", SqlDbType.Int).Value = Moduller.Musteri_Adayi
                komut.Parameters.Add("@Tamamlandi", SqlDbType.Bit).Value = tamamlandi
                komut.Parameters.Add("@IlkTarih", SqlDbType.Date).Value = ilkTarih.Date
                komut.Parameters.Add("@SonTarih", SqlDbType.Date).Value = sonTarih.Date
                ' Matched with LIKE, so the caller supplies a pattern; '%' matches every related
                ' user.
                komut.Parameters.Add("@KullaniciFiltresi", SqlDbType.VarChar, 40).Value = kullaniciFiltresi
                Return komut
            End Function,
            cancellationToken)
    End Function

    ''' <summary>
    ''' Returns unfinished activities whose last update falls on the given day, with CARUNVAN looked
    ''' up in CARKART by code whatever the module.
    ''' </summary>
    Public Function GanttGetirAsync(tarih As Date, Optional cancellationToken As CancellationToken = Nothing) As Task(Of DataTable)
        Return SorgulaAsync(
            Function(baglanti)
                Const sql As String = "SELECT *,(SELECT TOP 1 CARUNVAN FROM CARKART WHERE CARKOD=TEKAKTKOD) CARUNVAN FROM TEKAKT WITH(NOLOCK) WHERE TEKAKTTAMAM=0 AND CAST(TEKAKTGUNCELLEMETAR AS DATE)=@Tarih"
                Dim komut As New SqlCommand(sql, baglanti)
                komut.Parameters.Add("@Tarih", SqlDbType.Date).Value = tarih.Date
                Return komut
            End Function,
            cancellationToken)
    End Function

    Public Function RaporGetirAsync(ilkTarih As Date, sonTarih As Date, tumunuGorebilir As Boolean, kullaniciKodu As String, teklifTablosu As String, Optional cancellationToken As CancellationToken = Nothing) As Task(Of DataTable)
        Dim guvenliTeklifTablosu As String = GuvenliSqlAdi(teklifTablosu)
        ' When tumunuGorebilir is set, rows are kept where the related user is also the one who
        ' added the activity. Otherwise only rows related to kullaniciKodu are kept, and that case
        ' is the only one that adds @KullaniciKodu.
        Dim kimlikFiltresi As String = If(tumunuGorebilir, "TEKAKTEKLEYEN=TEKAKTILGSATKOD", "TEKAKTILGSATKOD=@KullaniciKodu")
        ' CARUNVAN comes from CARKART for Cari, SATKART for Musteri_Adayi, and the validated offer
        ' table by TEKFISID for any other module. Listed statuses and notes starting with 'Talep
        ' No:' are excluded.
        Dim sql As String =
            "SELECT 'OBREDEX MAKINE' AS SIRKET,*, CASE TEKAKTMODUL WHEN @Cari THEN " &
            "(SELECT CARUNVAN FROM CARKART WITH(NOLOCK) WHERE CARKOD=TEKAKTKOD) WHEN @MusteriAdayi THEN " &
            "(SELECT SATUNVAN FROM SATKART WITH(NOLOCK) WHERE SATKOD=TEKAKTKOD) ELSE " &
            "(SELECT TEKFISCARUNVAN FROM " & guvenliTeklifTablosu & " WITH(NOLOCK) WHERE TEKFISID=TEKAKTREFNO) END CARUNVAN " &
            "FROM TEKAKT T1 WITH(NOLOCK) " &
            "LEFT JOIN TEKAKTILG T2 ON(T1.TEKAKTKOD=T2.TEKAKTILGKOD AND T1.TEKAKTMODUL=T2.TEKAKTILGMODUL AND T1.TEKAKTREFNO=T2.TEKAKTILGREFNO AND T1.TEKAKTSIRANO=T2.TEKAKTILGSIRANO) " &
            "WHERE CAST(TEKAKTEKLEMETAR AS DATE) BETWEEN @IlkTarih AND @SonTarih " &
            "AND TEKAKTDURUMU NOT IN ('Oluşturuldu','Nitelikli Duruma Getirildi','Kazanıldı') " &
            "AND " & kimlikFiltresi & " AND TEKAKTNOT NOT LIKE 'Talep No:%' " &
            "ORDER BY TEKAKTEKLEMETAR"

        Return SorgulaAsync(
            Function(baglanti)
                Dim komut As New SqlCommand(sql, baglanti)
                komut.Parameters.Add("@Cari", SqlDbType.Int).Value = Moduller.Cari
                komut.Parameters.Add("@MusteriAdayi", SqlDbType.Int).Value = Moduller.Musteri_Adayi
                komut.Parameters.Add("@IlkTarih", SqlDbType.Date).Value = ilkTarih.Date
                komut.Parameters.Add("@SonTarih", SqlDbType.Date).Value = sonTarih.Date
                ' Added only when the chosen filter text references it, keeping the parameters in
                ' step with the SQL.
                If Not tumunuGorebilir Then
                    komut.Parameters.Add("@KullaniciKodu", SqlDbType.VarChar, 40).Value = kullaniciKodu
                End If
                Return komut
            End Function,
            cancellationToken)
    End Function

    ''' <summary>
    ''' Returns user codes and names from the TKULDETAY table of the named database.
    ''' </summary>
    Public Function KullanicilariGetirAsync(masterName As String, Optional cancellationToken As CancellationToken = Nothing) As Task(Of DataTable)
        Dim sql As String = "SELECT KULKOD,KULADI FROM " & GuvenliSqlAdi(masterName) & "..TKULDETAY WITH(NOLOCK)"
        Return SorgulaAsync(
            Function(baglanti)
                Return New SqlCommand(sql, baglanti)
            End Function,
            cancellationToken)
    End Function

    ''' <summary>
    ''' Runs the caller's text as given, with no parameters; blank text is rejected before any task
    ''' starts.
    ''' </summary>
    Public Function SorguGetirAsync(commandText As String, Optional cancellationToken As CancellationToken = Nothing) As Task(Of DataTable)
        If String.IsNullOrWhiteSpace(commandText) Then
            Throw New ArgumentException("Sorgu boş olamaz.", NameOf(commandText))
        End If

        Return SorgulaAsync(
            Function(baglanti)
                Return New SqlCommand(commandText, baglanti)
            End Function,
            cancellationToken)
    End Function

    ''' <summary>
    ''' Does not go through SorgulaAsync, because ManageCRM receives a prepared command instead of
    ''' returning one. It gets a command with an open connection and a 120-second timeout, and its
    ''' result is returned as is. The token is registered before that call, so cancelling triggers
    ''' Cancel on the command ManageCRM is using.
    ''' </summary>
    Public Function BekleyenAktiviteleriGetirAsync(masterName As String, kullaniciKodu As String, kullaniciAdi As String, sirketName As String, Optional cancellationToken As CancellationToken = Nothing) As Task(Of DataTable)
        Return Task.Run(
            Function()
                cancellationToken.ThrowIfCancellationRequested()
                Using baglanti As New SqlConnection(_connectionString)
                    baglanti.Open()
                    Using command As New SqlCommand() With {.Connection = baglanti, .CommandTimeout = 120}
                        Using ct As CancellationTokenRegistration = cancellationToken.Register(AddressOf command.Cancel)
                            Dim crmYonetici As New ManageCRM(command, masterName, kullaniciKodu, kullaniciAdi, sirketName)
                            Return crmYonetici.BekleyenAktiviteGetir("")
                        End Using
                    End Using
                End Using
            End Function,
            cancellationToken)
    End Function

    ''' <summary>
    ''' Passing the token to Task.Run keeps an already-cancelled call from starting. The explicit
    ''' check also catches cancellation between scheduling and opening. The timeout is set after the
    ''' factory runs, so it overrides any value the factory set. The registration is created only
    ''' once the command exists and is disposed before it, so Cancel always targets a live command.
    ''' </summary>
    Private Function SorgulaAsync(komutOlustur As Func(Of SqlConnection, SqlCommand), cancellationToken As CancellationToken) As Task(Of DataTable)
        Return Task.Run(
            Function()
                cancellationToken.ThrowIfCancellationRequested()
                Using baglanti As New SqlConnection(_connectionString)
                    baglanti.Open()
                    Using komut As SqlCommand = komutOlustur(baglanti)
                        komut.CommandTimeout = 120
                        Using ct As CancellationTokenRegistration = cancellationToken.Register(AddressOf komut.Cancel)
                            Using adatr As New SqlDataAdapter(komut)
                                Dim tablo As New DataTable
                                adatr.Fill(tablo)
                                Return tablo
                            End Using
                        End Using
                    End Using
                End Using
            End Function,
            cancellationToken)
    End Function

    ''' <summary>
    ''' Throws for null or blank input, or for any character that is not a letter, digit or
    ''' underscore. For example, MASTER_1 becomes [MASTER_1], while db.dbo or x] throws.
    ''' Char.IsLetterOrDigit also accepts non-ASCII letters such as Turkish ones.
    ''' </summary>
    Private Shared Function GuvenliSqlAdi(deger As String) As String
        If String.IsNullOrWhiteSpace(deger) OrElse deger.Any(Function(c) Not Char.IsLetterOrDigit(c) AndAlso c <> "_"c) Then
            Throw New ArgumentException("Geçersiz SQL nesne adı.", NameOf(deger))
        End If

        Return "[" & deger & "]"
    End Function
End Class
End Namespace
