' ObredexCommon: the maker's shared library, written from its callers in ZalmeRix (not a stand-in).
Imports System.Data.SqlClient

Namespace ObredexCommon.Obredex.Data

    Public NotInheritable Class DataFill
        ''' <summary>
        ''' Runs the command as given and returns its rows. A closed connection is opened for the call
        ''' and closed again (SqlDataAdapter does this); an open one is left open. Errors propagate.
        ''' </summary>
        Public Shared Function Datatable(cmd As SqlCommand) As DataTable
            Dim dt As New DataTable
            Using da As New SqlDataAdapter(cmd)
                da.Fill(dt)
            End Using
            Return dt
        End Function
    End Class

End Namespace

Namespace ObredexCommon.Obredex.Data.TTech.MdlAktivite

    ''' <summary>One activity type (a row of SirketName..TTANAKTTIP).</summary>
    Public Class AktiviteTip
        Public Property ACIKLAMA As String
        ''' <summary>PNG bytes, or Nothing when the type has no picture.</summary>
        Public Property RESIM As Byte()
    End Class

End Namespace

Namespace ObredexCommon.Obredex.Data.TTech.Manage

    ''' <summary>Reads activity types through the caller's command (its text and parameters are replaced).</summary>
    Public Class ManageAktivite
        Private ReadOnly cmd As SqlCommand
        Private ReadOnly tablo As String

        Public Sub New(cmd As SqlCommand, sirketName As String)
            Me.cmd = cmd
            tablo = sirketName & "..TTANAKTTIP"
        End Sub

        Private Function Oku(sql As String, Optional aciklama As String = Nothing) As DataTable
            cmd.CommandText = sql
            cmd.Parameters.Clear()
            If aciklama IsNot Nothing Then cmd.Parameters.AddWithValue("@ACIKLAMA", aciklama)
            Return DataFill.Datatable(cmd)
        End Function

        ''' <summary>The active types, in the order they were defined.</summary>
        Public Function GetAktiviteTip() As List(Of MdlAktivite.AktiviteTip)
            Return Oku("SELECT ACIKLAMA,RESIM FROM " & tablo & " WHERE AKTIF=1 ORDER BY ID").Rows.Cast(Of DataRow).
                Select(Function(r) New MdlAktivite.AktiviteTip With {
                    .ACIKLAMA = If(IsDBNull(r("ACIKLAMA")), "", CStr(r("ACIKLAMA"))),
                    .RESIM = If(IsDBNull(r("RESIM")), Nothing, CType(r("RESIM"), Byte()))}).ToList()
        End Function

        ''' <summary>The picture of the type with that description; Nothing when there is none.</summary>
        Public Function GetAktiviteTipResim(aciklama As String) As Byte()
            Dim dt = Oku("SELECT TOP 1 RESIM FROM " & tablo & " WHERE ACIKLAMA=@ACIKLAMA", aciklama)
            If dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)(0)) Then Return Nothing
            Return CType(dt.Rows(0)(0), Byte())
        End Function
    End Class

    ''' <summary>
    ''' CRM lists over the caller's command, used as given (already open, with its timeout and
    ''' cancellation, on a worker thread): no UI here.
    ''' </summary>
    Public Class ManageCRM
        Private ReadOnly cmd As SqlCommand
        Private ReadOnly masterName As String
        Private ReadOnly kulKod As String

        Public Sub New(cmd As SqlCommand, masterName As String, kullaniciKodu As String, kullaniciAdi As String, sirketName As String)
            Me.cmd = cmd
            Me.masterName = masterName
            kulKod = kullaniciKodu
        End Sub

        ''' <summary>
        ''' The user's pending activities (TEKAKTTAMAM=0), shaped like FrmAktivitePano's completed
        ''' list plus the comment count YORUM. The user is matched on TEKAKTILGSATKOD (every user when
        ''' KulInfo.KULACIKLAMA1 is "1", or the same department when GDepartmanAktiviteGor is 1).
        ''' A non-empty kartKod keeps only that card's activities.
        ''' </summary>
        Public Function BekleyenAktiviteGetir(kartKod As String) As DataTable
            Dim ilg = "SELECT TEKAKTILGREFNO,TEKAKTILGKOD,TEKAKTILGSIRANO FROM TEKAKTILG WHERE (TEKAKTILGSATKOD LIKE @SatKod OR (SELECT KULDEPARTMAN FROM " & masterName &
                "..TKULDETAY WHERE 1=@DepGor AND KULKOD COLLATE Turkish_CI_AS=TEKAKTILGSATKOD)=@Departman)"
            Dim kosul = " AND TEKAKTTAMAM=0 AND (TEKAKTDURUMU NOT LIKE '%Güncellendi%' AND TEKAKTDURUMU NOT LIKE '%Kazanıldı%' AND TEKAKTDURUMU NOT LIKE '%Oluşturuldu%') AND (@Kart='' OR TEKAKTKOD=@Kart)"
            ' Module codes are those of Enums.Moduller.
            cmd.CommandText = "SELECT DISTINCT CASE TEKAKTMODUL WHEN 101 THEN 'Teklif' WHEN 1003 THEN 'Obredex Teklif' WHEN 125 THEN 'Servis Teklif' WHEN 43 THEN 'Müşteri Adayı' WHEN 2 THEN 'Müşteri' WHEN 124 THEN 'Servis' WHEN 106 THEN 'Satınalma Teklifi' ELSE '' END AS AKTTIP,
CASE TEKAKTMODUL WHEN 2 THEN (SELECT TOP 1 CARUNVAN FROM CARKART WHERE CARKOD=TEKAKTKOD)
 WHEN 43 THEN (SELECT TOP 1 SATUNVAN FROM SATKART WHERE SATKOD=TEKAKTKOD)
 WHEN 106 THEN (SELECT TOP 1 SATTEKFISCARUNVAN FROM SATTEKFIS WITH(NOLOCK) WHERE SATTEKFISID=TEKAKTREFNO)
 WHEN 1003 THEN (SELECT TOP 1 TEKFISCARUNVAN FROM TMACTEKFIS WITH(NOLOCK) WHERE TEKFISID=TEKAKTREFNO)
 WHEN 101 THEN (SELECT TOP 1 TEKFISCARUNVAN FROM TTEKFIS WITH(NOLOCK) WHERE TEKFISID=TEKAKTREFNO)
 WHEN 125 THEN (SELECT TOP 1 TEKFISCARUNVAN FROM TTEKFIS WITH(NOLOCK) WHERE TEKFISID=TEKAKTREFNO)
 WHEN 124 THEN (SELECT TOP 1 CARUNVAN FROM CARKART WHERE CARKOD=(SELECT TOP 1 SERCARKOD FROM TSERVIS WHERE SERID=TEKAKTREFNO))
 ELSE NULL END AS CARUNVAN,
CASE WHEN TEKAKTMODUL=2 THEN TEKAKTKOD
 WHEN TEKAKTMODUL=43 AND ISNULL(TEKAKTREFNO,0)<>0 THEN (SELECT TOP 1 SATTEKFISCARKOD FROM SATTEKFIS WHERE SATTEKFISID=TEKAKTREFNO)
 WHEN TEKAKTMODUL=43 THEN TEKAKTKOD
 WHEN TEKAKTMODUL=1003 THEN (SELECT TOP 1 TEKFISCARKOD FROM TMACTEKFIS WITH(NOLOCK) WHERE TEKFISID=TEKAKTREFNO)
 WHEN TEKAKTMODUL IN (101,125) THEN (SELECT TOP 1 TEKFISCARKOD FROM TTEKFIS WITH(NOLOCK) WHERE TEKFISID=TEKAKTREFNO)
 WHEN TEKAKTMODUL=124 THEN (SELECT TOP 1 SERCARKOD FROM TSERVIS WHERE SERID=TEKAKTREFNO)
 ELSE NULL END AS CARKOD,
(SELECT COUNT(*) FROM TEKAKTACIK WHERE TEKACIKKOD=TEKAKTKOD AND TEKACIKREFNO=TEKAKTREFNO AND TEKACIKSIRANO=TEKAKTSIRANO) AS YORUM,
(SELECT TOP 1 ADRIL FROM ADRESLER WHERE ADRMODUL=TEKAKTMODUL AND ADRKOD1=TEKAKTKOD AND ADRITEMNO=1) AS ADRIL,
(SELECT TOP 1 ADRULKE FROM ADRESLER WHERE ADRMODUL=TEKAKTMODUL AND ADRKOD1=TEKAKTKOD AND ADRITEMNO=1) AS ADRULKE,
(SELECT TOP 1 ADRILCE FROM ADRESLER WHERE ADRMODUL=TEKAKTMODUL AND ADRKOD1=TEKAKTKOD AND ADRITEMNO=1) AS ADRILCE,
* FROM (
SELECT * FROM TEKAKT INNER JOIN (" & ilg & ")SS ON SS.TEKAKTILGREFNO=TEKAKTREFNO AND SS.TEKAKTILGSIRANO=TEKAKTSIRANO WHERE TEKAKTMODUL IN (101,106,125,1003)" & kosul & "
UNION ALL
SELECT * FROM TEKAKT INNER JOIN (" & ilg & " AND TEKAKTILGKOD<>'')SS ON TEKAKTKOD=SS.TEKAKTILGKOD AND TEKAKTSIRANO=SS.TEKAKTILGSIRANO WHERE TEKAKTMODUL=43" & kosul & " AND TEKAKTDURUMU NOT LIKE '%Nitelikli%'
UNION ALL
SELECT * FROM TEKAKT INNER JOIN (" & ilg & " AND TEKAKTILGREFNO<>0)SS ON TEKAKTREFNO=SS.TEKAKTILGREFNO AND TEKAKTSIRANO=SS.TEKAKTILGSIRANO WHERE TEKAKTMODUL=124" & kosul & "
UNION ALL
SELECT * FROM TEKAKT INNER JOIN (" & ilg & " AND TEKAKTILGKOD<>'')SS ON TEKAKTKOD=SS.TEKAKTILGKOD AND TEKAKTSIRANO=SS.TEKAKTILGSIRANO WHERE TEKAKTMODUL=2" & kosul & "
)A ORDER BY TEKAKTTAR"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@SatKod", If(Islemler.KulInfo.KULACIKLAMA1 = "1", "%", If(kulKod, "")))
            cmd.Parameters.AddWithValue("@DepGor", Params.ParamList.CRM.GDepartmanAktiviteGor)
            cmd.Parameters.AddWithValue("@Departman", If(Islemler.KulDepartman, ""))
            cmd.Parameters.AddWithValue("@Kart", If(kartKod, ""))
            Return DataFill.Datatable(cmd)
        End Function
    End Class

End Namespace
