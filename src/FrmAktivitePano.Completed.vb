' Loads completed CRM activities for a date range into GridControl2 when the list button is
' clicked. The handler builds one SQL string, filtered by user or department, and passes only that
' text to AktiviteVerisi.SorguGetirAsync. The query merges four per-module branches with UNION
' ALL, then adds a type label, account title, account code and first-address columns. Errors are
' reported through Msg.Hata instead of being rethrown.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports ObredexCommon
Imports ObredexCommon.Islemler
Imports ObredexCommon.Obredex.Enums
Imports ZalmeRix.Helpers
Imports ObredexMacTeklif
Imports ObredexServicesForms
Imports ObredexTeklif


Partial Public Class FrmAktivitePano
    Inherits XtraForm

    ''' <summary>
    ''' Being Async Sub, this handler returns to the UI at the Await, and the grid is filled later
    ''' when the query finishes.
    ''' </summary>
    Private Async Sub Btnlist_Click(sender As Object, e As EventArgs) Handles btnlist.Click
        ' The helper is built with this form and a message, and it is disposed when the block
        ' ends, whether the query succeeds or throws.
        Using gosterici As New Helpers.FormYuklemeGosterici(Me, "Tamamlanan aktiviteler yükleniyor ...")
            Try
                ' An empty date becomes today. Its time part is dropped later by the "yyyyMMdd"
                ' format, so two empty boxes select only today's updates.
                If txttar.EditValue Is Nothing Then txttar.EditValue = Now
                If txttar2.EditValue Is Nothing Then txttar2.EditValue = Now
                ' Only CommandText is read from this command; it is never executed directly.
                Dim cmd As New SqlClient.SqlCommand
                Dim altsorgular As String
                ' If KULACIKLAMA1 is "1", LIKE '%' matches every non-null assignee code; otherwise
                ' only the current user's code matches, with quotes doubled. The department branch
                ' applies only when GDepartmanAktiviteGor is 1. For example, 0 yields "WHERE 1=0",
                ' so the subquery returns NULL and the comparison is never true.
                altsorgular = $"(TEKAKTILGSATKOD LIKE '{If(KulInfo.KULACIKLAMA1 = "1", "%", Replace(KulKod, "'", "''"))}' OR (SELECT KULDEPARTMAN FROM {MasterName}..TKULDETAY WHERE 1={Obredex.Params.ParamList.CRM.GDepartmanAktiviteGor} AND KULKOD COLLATE Turkish_CI_AS=TEKAKTILGSATKOD)='{KulDepartman.Replace("'", "''")}')"
                ' Each branch keeps completed rows (TEKAKTTAMAM=1) whose status lacks the excluded
                ' words and whose update date falls in the range, with both ends included. Offer
                ' modules and Servis join on reference and sequence number, while lead and
                ' customer rows join on code. The lead branch also drops 'Nitelikli'. For lead
                ' rows, CARKOD comes from the linked purchase offer when TEKAKTREFNO is non-zero,
                ' and from TEKAKTKOD otherwise. DISTINCT removes rows that appear twice across the
                ' joins.
                cmd.CommandText = "SELECT distinct case
when TEKAKTMODUL=" & Moduller.Teklif & " then 'Teklif'
when TEKAKTMODUL=" & Moduller.ObredexTeklif & " then 'Obredex Teklif'
when TEKAKTMODUL=" & Moduller.ServisTeklif & " then 'Servis Teklif'
when TEKAKTMODUL=" & Moduller.Musteri_Adayi & " THEN 'Müşteri Adayı' 
when TEKAKTMODUL=" & Moduller.Cari & " THEN 'Müşteri'
when TEKAKTMODUL=" & Moduller.Servis & " THEN 'Servis'
when TEKAKTMODUL=" & Moduller.Satınalmateklif & " THEN 'Satınalma Teklifi'
else '' end as 'AKTTIP',
CASE WHEN TEKAKTMODUL=" & Moduller.Cari & " THEN (SELECT CARUNVAN FROM CARKART WHERE CARKOD=TEKAKTKOD)
WHEN TEKAKTMODUL=" & Moduller.Musteri_Adayi & " THEN (SELECT SATUNVAN FROM SATKART WHERE SATKOD=TEKAKTKOD)  
WHEN TEKAKTMODUL=" & Moduller.Satınalmateklif & " THEN (SELECT SATTEKFISCARUNVAN FROM SATTEKFIS WITH(NOLOCK) WHERE SATTEKFISID=TEKAKTREFNO)
WHEN TEKAKTMODUL=" & Moduller.ObredexTeklif & " THEN (SELECT TEKFISCARUNVAN FROM TMACTEKFIS WITH(NOLOCK) WHERE TEKFISID=TEKAKTREFNO)
WHEN TEKAKTMODUL=" & Moduller.Teklif & " THEN (SELECT TEKFISCARUNVAN FROM TTEKFIS WITH(NOLOCK) WHERE TEKFISID=TEKAKTREFNO)
WHEN TEKAKTMODUL=" & Moduller.ServisTeklif & " THEN (SELECT TEKFISCARUNVAN FROM TTEKFIS WITH(NOLOCK) WHERE TEKFISID=TEKAKTREFNO)
WHEN TEKAKTMODUL=" & Moduller.Servis & " THEN (SELECT CARUNVAN FROM CARKART WHERE CARKOD=(SELECT SERCARKOD  FROM TSERVIS WHERE SERID=TEKAKTREFNO))
        ELSE NULL -- Diğer durumlar için bir değer belirtmek iyi bir uygulamadır.
    END AS CARUNVAN,
CASE 
    WHEN TEKAKTMODUL = " & Moduller.Cari & " 
        THEN (SELECT CARKOD FROM CARKART WHERE CARKOD = TEKAKTKOD)

    WHEN TEKAKTMODUL = " & Moduller.Musteri_Adayi & " 
         AND ISNULL(TEKAKTREFNO,0)<>0 
        THEN (SELECT TOP 1 SATKOD FROM SATKART WHERE SATKOD = 
                 (SELECT SATTEKFISCARKOD FROM SATTEKFIS WHERE SATTEKFISID = TEKAKTREFNO))

    WHEN TEKAKTMODUL = " & Moduller.ObredexTeklif & " 
        THEN (SELECT TEKFISCARKOD FROM TMACTEKFIS WITH(NOLOCK) WHERE TEKFISID = TEKAKTREFNO)

    WHEN TEKAKTMODUL = " & Moduller.Teklif & " 
        THEN (SELECT TEKFISCARKOD FROM TTEKFIS WITH(NOLOCK) WHERE TEKFISID = TEKAKTREFNO)

    WHEN TEKAKTMODUL = " & Moduller.ServisTeklif & " 
        THEN (SELECT TEKFISCARKOD FROM TTEKFIS WITH(NOLOCK) WHERE TEKFISID = TEKAKTREFNO)

    WHEN TEKAKTMODUL = " & Moduller.Musteri_Adayi & " 
         AND ISNULL(TEKAKTREFNO,0)=0 
        THEN (SELECT TOP 1 SATKOD FROM SATKART WHERE SATKOD = TEKAKTKOD)

    WHEN TEKAKTMODUL = " & Moduller.Servis & " 
        THEN (SELECT SERCARKOD FROM TSERVIS WHERE SERID = TEKAKTREFNO)

    ELSE NULL
END AS CARKOD,

    -- Yeni adres bilgileri
    (SELECT ADRIL FROM ADRESLER 
     WHERE ADRMODUL=TEKAKTMODUL AND ADRKOD1=TEKAKTKOD AND ADRITEMNO=1) AS ADRIL,
    (SELECT ADRULKE FROM ADRESLER 
     WHERE ADRMODUL=TEKAKTMODUL AND ADRKOD1=TEKAKTKOD AND ADRITEMNO=1) AS ADRULKE,
    (SELECT ADRILCE FROM ADRESLER 
     WHERE ADRMODUL=TEKAKTMODUL AND ADRKOD1=TEKAKTKOD AND ADRITEMNO=1) AS ADRILCE,
* FROM 
(select * FROM TEKAKT INNER JOIN 
(select TEKAKTILGREFNO,TEKAKTILGKOD,TEKAKTILGSIRANO from TEKAKTILG WHERE " & altsorgular & ")SS
ON SS.TEKAKTILGREFNO=TEKAKTREFNO AND SS.TEKAKTILGSIRANO=TEKAKTSIRANO WHERE  TEKAKTMODUL IN (" & Moduller.Teklif & "," & Moduller.Satınalmateklif & "," & Moduller.ServisTeklif & "," & Moduller.ObredexTeklif & ")  and TEKAKTTAMAM=1  AND (TEKAKTDURUMU NOT LIKE '%Güncellendi%' and TEKAKTDURUMU NOT LIKE '%Kazanıldı%' AND TEKAKTDURUMU NOT LIKE '%Oluşturuldu%' ) AND cast(TEKAKTGUNCELLEMETAR as DATE) BETWEEN '" & CDate(txttar.EditValue).ToString("yyyyMMdd") & "' and '" & CDate(txttar2.EditValue).ToString("yyyyMMdd") & "'  

UNION ALL

SELECT * FROM TEKAKT INNER JOIN 
(SELECT TEKAKTILGREFNO,TEKAKTILGKOD,TEKAKTILGSIRANO FROM TEKAKTILG WHERE " & altsorgular & " AND TEKAKTILGKOD<>'')SS
ON TEKAKTKOD=SS.TEKAKTILGKOD AND TEKAKTSIRANO=SS.TEKAKTILGSIRANO WHERE TEKAKTMODUL=" & Moduller.Musteri_Adayi & " AND TEKAKTTAMAM=1 AND (TEKAKTDURUMU NOT LIKE '%Güncellendi%' and TEKAKTDURUMU NOT LIKE '%Kazanıldı%' AND TEKAKTDURUMU NOT LIKE '%Oluşturuldu%' )   AND cast(TEKAKTGUNCELLEMETAR as DATE) BETWEEN '" & CDate(txttar.EditValue).ToString("yyyyMMdd") & "' and '" & CDate(txttar2.EditValue).ToString("yyyyMMdd") & "'  
AND  (TEKAKTDURUMU NOT LIKE '%Oluşturuldu%' and TEKAKTDURUMU NOT LIKE '%Nitelikli%')

UNION ALL

SELECT * FROM TEKAKT INNER JOIN 
(SELECT TEKAKTILGREFNO,TEKAKTILGKOD,TEKAKTILGSIRANO FROM TEKAKTILG WHERE " & altsorgular & " AND TEKAKTILGREFNO<>0)SS
ON  TEKAKTREFNO=SS.TEKAKTILGREFNO AND TEKAKTSIRANO=SS.TEKAKTILGSIRANO WHERE TEKAKTMODUL=" & Moduller.Servis & " AND TEKAKTTAMAM=1 AND (TEKAKTDURUMU NOT LIKE '%Güncellendi%' and TEKAKTDURUMU NOT LIKE '%Kazanıldı%' AND TEKAKTDURUMU NOT LIKE '%Oluşturuldu%' )   AND cast(TEKAKTGUNCELLEMETAR as DATE) BETWEEN '" & CDate(txttar.EditValue).ToString("yyyyMMdd") & "' and '" & CDate(txttar2.EditValue).ToString("yyyyMMdd") & "'  

UNION ALL

SELECT * FROM TEKAKT INNER JOIN 
(SELECT TEKAKTILGREFNO,TEKAKTILGKOD,TEKAKTILGSIRANO FROM TEKAKTILG WHERE " & altsorgular & " AND TEKAKTILGKOD<>'')SS
ON TEKAKTKOD=SS.TEKAKTILGKOD AND TEKAKTSIRANO=SS.TEKAKTILGSIRANO WHERE TEKAKTMODUL=" & Moduller.Cari & " AND TEKAKTTAMAM=1 AND  (TEKAKTDURUMU NOT LIKE '%Güncellendi%' and TEKAKTDURUMU NOT LIKE '%Kazanıldı%' AND TEKAKTDURUMU NOT LIKE '%Oluşturuldu%' ) AND cast(TEKAKTGUNCELLEMETAR as DATE) BETWEEN '" & CDate(txttar.EditValue).ToString("yyyyMMdd") & "' and '" & CDate(txttar2.EditValue).ToString("yyyyMMdd") & "'  )A"

                ' The returned result replaces the grid's data source only after the query
                ' completes.
                GridControl2.DataSource = Await AktiviteVerisi.SorguGetirAsync(cmd.CommandText)
            Catch ex As Exception
                ' Any exception in the block, including a CDate conversion failure or a query
                ' error, ends here, and the grid keeps its previous data.
                Msg.Hata(ex)
            End Try
        End Using
    End Sub

End Class
