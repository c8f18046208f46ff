' Converts a saved quotation into a sales order in one SQL transaction, appends activity notices
' to a per-recipient XML file, and wires the form's grid and editor events. siparis_acma_kayit
' follows a fixed order: it takes the module-17 lock row, picks the next order number, inserts the
' order header and lines from the quotation, logs the action, writes the counter back, restores
' the lock row and links the quotation, committing only at the end. Mesaj_yaz rewrites the whole
' notice file through Mesaj_Node. Text edits, cell edits and row deletions set the shared Bekle
' flag, which FormClosing checks before letting the form close.
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Grid
Imports ObredexCommon.Obredex.Editors.MessageDef
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Partial Public Class FrmAktivite
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    ''' <summary>
    ''' Errors are shown through Msg.Mesaj and not rethrown, so the caller cannot tell success from
    ''' failure. On any failure inside the transaction, every statement below is rolled back
    ''' together.
    ''' </summary>
    Public Sub siparis_acma_kayit(ByVal teklifrefno As Integer)
        Dim dr As SqlDataReader
        Dim komut As SqlCommand
        Dim tr As SqlTransaction
        Try
            ' Baglanti is a shared form-level connection. It is closed first so that
            ' BeginTransaction runs on a freshly opened connection, whatever state an earlier call
            ' left it in.
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            Baglanti.Open()

            komut = New SqlCommand()
            komut.Connection = Baglanti

            ' Every command below runs on komut under this one transaction. Nothing is permanent
            ' until the Commit after the quotation is linked.
            tr = Baglanti.BeginTransaction
            komut.Transaction = tr

            Dim SIPFISREFNO As Integer = 0
            Try
                ' The result of this select is discarded. The delete that follows removes the
                ' module-17 lock row, which is re-inserted just before commit. Under SQL Server's
                ' normal locking, the deleted row stays held by this transaction until it ends.
                komut.CommandText = "select * from LOCKTABLE WHERE LOCKMODUL=17"
                komut.ExecuteNonQuery()

                komut.CommandText = "DELETE FROM LOCKTABLE WHERE LOCKMODUL=17"
                komut.ExecuteNonQuery()

                ' Order number is the larger of the stored counter and max(SIPFISREFNO)+1.
                ' Example: counter 120 with max 130 gives 131; counter 140 with max 130 gives 140.
                ' An empty SIPFIS counts as max 0, giving at least 1. With no HARREFNO row for
                ' module 17 / topic 1, no row comes back and the else branch aborts.
                komut.CommandText = "(SELECT CASE WHEN A.HARREFDEGER>A.NOTREFNO+1 THEN A.HARREFDEGER ELSE A.NOTREFNO+1 END as NO  " & vbCrLf & _
                "FROM (SELECT ISNULL(HARREFDEGER,0) AS HARREFDEGER,ISNULL((SELECT MAX(SIPFISREFNO) FROM SIPFIS),0) AS NOTREFNO FROM HARREFNO WHERE HARREFMODUL=17 AND HARREFKONU=1)A)"
                dr = komut.ExecuteReader
                If dr.Read = True Then
                    SIPFISREFNO = dr("NO")
                    dr.Close()
                    ' The counter row is removed here and re-inserted with the next value further
                    ' down, so both steps must stay in the same transaction.
                    komut.CommandText = "delete from HARREFNO WHERE HARREFMODUL=17 AND HARREFKONU=1"
                    komut.ExecuteNonQuery()

                Else
                    ' The reader must be closed before rollback. The early Exit Sub leaves nothing
                    ' inserted.
                    dr.Close()
                    tr.Rollback()
                    If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
                    Msg.Mesaj("Teklif Siparişe Dönüştürülemedi." & vbCrLf & _
                        "Sipariş Hareket Referans Tablosuna Erişilemedi ...", True)
                    Exit Sub
                End If
                ' Closing an already closed SqlDataReader has no effect. The reader must be closed
                ' before komut runs its next statement on this connection.
                dr.Close()

                ' The batch first loads quotation values into variables. The depot defaults to
                ' D-02 and becomes D-01 when TEKFISTIP is 1. The customer code is TEKFISCARKOD
                ' when TEKFISKARTTIPI is 1, otherwise SATOZELKARTNO looked up through SATKART.
                ' Title, tax data, identity number and first address come from rows keyed by that
                ' code. Header amounts use the first amount columns when the price type is
                ' 'Firesiz', otherwise the "2" columns. The KDV rate is written as the literal 18.
                ' No TEKFIS row means the header insert adds nothing.
                komut.CommandText = "DECLARE " & vbCrLf & _
                "@TEKLIFREFNO INT," & vbCrLf & _
                "@TEKLIFTIPI INT," & vbCrLf & _
                "@TEKLIFVADETAR DATETIME," & vbCrLf & _
                "@TAKIPNO VARCHAR(40)," & vbCrLf & _
                "@TEKLIFFIYTIP VARCHAR(10)," & vbCrLf & _
                "@REFNO INT," & vbCrLf & _
                "@DEPOKODU VARCHAR(80)," & vbCrLf & _
                "@EVRAKNO VARCHAR(40)," & vbCrLf & _
                "@CARKOD VARCHAR(40)," & vbCrLf & _
                "@CARUNVAN VARCHAR(80)," & vbCrLf & _
                "@CARVERDAIRE VARCHAR(40)," & vbCrLf & _
                "@CARVERHESNO VARCHAR(40)," & vbCrLf & _
                "@CARTCKIMLIKNO VARCHAR(40)," & vbCrLf & _
                "@ADR1 VARCHAR(80)," & vbCrLf & _
                "@ADR2 VARCHAR(80)," & vbCrLf & _
                "@ADR3 VARCHAR(80)," & vbCrLf & _
                "@ADRIL VARCHAR(40)," & vbCrLf & _
                "@ADRILCE VARCHAR(40)," & vbCrLf & _
                "@ADRULKE VARCHAR(40)" & vbCrLf & _
                "SET @REFNO='" & SIPFISREFNO & "'" & vbCrLf & _
                "SET @TEKLIFREFNO='" & teklifrefno & "'" & vbCrLf & _
                "SET @DEPOKODU='D-02'" & vbCrLf & _
                "SELECT @TEKLIFFIYTIP=TEKFISFIYTIP,@TEKLIFVADETAR=TEKFISVADETAR,@TAKIPNO=TEKFISEVRAKNO,@EVRAKNO=TEKFISEVRAKNO,@TEKLIFTIPI=TEKFISTIP,@DEPOKODU=CASE WHEN TEKFISTIP=1 THEN 'D-01' ELSE 'D-02' END FROM TEKFIS WHERE TEKFISREFNO=@TEKLIFREFNO" & vbCrLf & _
                "SET @CARKOD=CASE WHEN (SELECT TEKFISKARTTIPI FROM TEKFIS WHERE TEKFISREFNO=@TEKLIFREFNO) =1 THEN (SELECT TEKFISCARKOD FROM TEKFIS WHERE TEKFISREFNO=@TEKLIFREFNO) ELSE" & vbCrLf & _
                "(SELECT SATOZELKARTNO FROM SATKART WHERE SATKOD=(SELECT TEKFISCARKOD FROM TEKFIS WHERE TEKFISREFNO=@TEKLIFREFNO)) END" & vbCrLf & _
                "SELECT @CARUNVAN=CARUNVAN,@CARVERDAIRE=CARVERDAIRE,@CARVERHESNO=CARVERHESNO FROM  CARKART WHERE CARKOD=@CARKOD" & vbCrLf & _
                "SELECT @CARTCKIMLIKNO=KIMMERNISNO FROM KIMLIKLER WHERE KIMMODUL=2 AND KIMKONU=1 AND KIMITEMNO=1 AND KIMKOD=@CARKOD" & vbCrLf & _
                "SELECT @ADR1=ADRADRES1,@ADR2=ADRADRES2,@ADR3=ADRADRES3,@ADRULKE=ADRULKE,@ADRIL=ADRIL,@ADRILCE=ADRILCE FROM ADRESLER WHERE ADRMODUL=2 AND ADRKONU=1 AND ADRTIP=1 AND ADRITEMNO=1 AND ADRKOD1=@CARKOD" & vbCrLf & _
                "" & vbCrLf & _
                "INSERT INTO SIPFIS(" & vbCrLf & _
                "/*1*/SIPFISTAR,SIPFISREFNO,SIPFISTIPI,SIPFISGCFLAG,SIPFISAKFLAG,SIPFISKAYONC,SIPFISKAYNAK," & vbCrLf & _
                "/*2*/SIPFISREZERVFLAG,SIPFISKARSILAFLAG,SIPFISTERMINTAR,SIPFISVADETAR,SIPFISANADEPO,SIPFISCARKOD," & vbCrLf & _
                "/*3*/SIPFISCARUNVAN,SIPFISEVRAKNO1,SIPFISEVRAKNO2,SIPFISHAZKOD,SIPFISKDVORANI,SIPFISMALTOP,SIPFISBRUTTOPLAM," & vbCrLf & _
                "/*4*/SIPFISKDVMATRAHI,SIPFISKDVTUTARI,SIPFISARATOPLAM,SIPFISGENTOPLAM,SIPFISDOVTAR,SIPFISSEVNO,SIPFISISYKOD," & vbCrLf & _
                "/*5*/SIPFISTOPOTUT,SIPFISADRESNO,SIPFISADRES1,SIPFISADRES2,SIPFISADRES3,SIPFISULKE,SIPFISIL," & vbCrLf & _
                "/*6*/SIPFISILCE,SIPFISTCKIMLIKNO,SIPFISVERDAIRE,SIPFISVERHESNO,SIPFISACIKLAMA1)" & vbCrLf & _
                "SELECT /*1*/GETDATE(),@REFNO AS REFNO,3,2,1,1,17," & vbCrLf & _
                "/*2*/1,1,TEKFISTERMINTAR,TEKFISVADETAR,@DEPOKODU AS DEPOKOD,@CARKOD," & vbCrLf & _
                "/*3*/@CARUNVAN,TEKFISEVRAKNO,TEKFISEVRAKNO,ISNULL(TEKFISGUNCELLEYEN,''),18,CASE WHEN TEKFISFIYTIP='Firesiz' THEN TEKFISTOPTUTAR ELSE TEKFISTOPTUTAR2 END as MALTOP,CASE WHEN TEKFISFIYTIP='Firesiz' THEN TEKFISTOPTUTAR ELSE TEKFISTOPTUTAR2 END BRUTTOP," & vbCrLf & _
                "/*4*/CASE WHEN TEKFISFIYTIP='Firesiz' THEN TEKFISTOPTUTAR ELSE TEKFISTOPTUTAR2 END KDVMATRAH,CASE WHEN TEKFISFIYTIP='Firesiz' THEN TEKFISTOPKDV ELSE TEKFISTOPKDV2 END KDVTUT," & vbCrLf & _
                "CASE WHEN TEKFISFIYTIP='Firesiz' THEN TEKFISGENTOPLAM ELSE TEKFISGENTOPLAM2 END ARATOP," & vbCrLf & _
                "CASE WHEN TEKFISFIYTIP='Firesiz' THEN TEKFISGENTOPLAM ELSE TEKFISGENTOPLAM2 END GENELTOPLAM,TEKFISTAR,1,'MERKEZ'," & vbCrLf & _
                "/*5*/CASE WHEN TEKFISFIYTIP='Firesiz' THEN TEKFISTOPTUTAR ELSE TEKFISTOPTUTAR2 END TOPOTUT," & vbCrLf & _
                "1,@ADR1,@ADR2,@ADR3,@ADRULKE,@ADRIL," & vbCrLf & _
                "/*6*/@ADRILCE,ISNULL(@CARTCKIMLIKNO,''),@CARVERDAIRE,@CARVERHESNO,TEKFISTALEPNO FROM TEKFIS WHERE TEKFISREFNO=@TEKLIFREFNO" & vbCrLf & _
                "" & vbCrLf & _
                "INSERT INTO SIPHAR(SIPHARTAR,SIPHARREFNO,SIPHARTIPI,SIPHARGCFLAG,SIPHARAKFLAG,SIPHARKAYONC,SIPHARKAYNAK,SIPHARCARKOD,SIPHAREVRAKNO,SIPHARSIRANO,SIPHARKODTIP" & vbCrLf & _
                ",SIPHARSTKKOD,SIPHARSTKCINS,SIPHARSTKBRM,SIPHARDEPOKOD,SIPHARMIKTAR,SIPHARMIKTAR2,SIPHARMIKTAR3," & vbCrLf & _
                "SIPHARFIYAT,SIPHARTUTAR,SIPHARACIKLAMA,SIPHARKDVYUZ,SIPHARKDVMATRAH,SIPHARKDVTUTAR,SIPHARTOPLAMTUT,SIPHARVADETAR,SIPHARNETTUTAR,SIPHARNETFIYAT,SIPHARTERMINTAR,SIPHARREZERVFLAG" & vbCrLf & _
                ",SIPHARKARSILAFLAG,SIPHARTAKIPNO,SIPHARTESSONTAR,SIPHARKALMIKTAR,SIPHARKALMIKTAR2,SIPHARKALMIKTAR3,SIPHAROTVMATRAH,SIPHAROTVTUTAR,SIPHARBENZERKOD)" & vbCrLf & _
                "SELECT GETDATE(),@REFNO REFNO,3 HARTIPI,2 GCFLAG,1 AKFLAG,1 KAYONC,17 MODUL,@CARKOD CARKOD,@EVRAKNO EVRAKNO,TEKHARSIRANO SIRANO,1 KODTIPI," & vbCrLf & _
                "CASE WHEN TEKHARSTKKOD<>'' THEN TEKHARSTKKOD ELSE" & vbCrLf & _
                "CASE WHEN (TEKHARISLEM='PK+B' or TEKHARISLEM='Plazma+Basım') AND TEKHARURETICI<>'İŞÇİLİK' THEN '02.SAC.PLZ.KS.BK.'" & vbCrLf & _
                "WHEN (TEKHARISLEM='PK' or TEKHARISLEM='Plazma') AND TEKHARURETICI<>'İŞÇİLİK' THEN '01.SAC.PLZ.KS.'" & vbCrLf & _
                "WHEN (TEKHARISLEM='MK' or TEKHARISLEM='Makas') AND TEKHARURETICI<>'İŞÇİLİK' THEN '03.SAC.MK.KS.'" & vbCrLf & _
                "WHEN (TEKHARISLEM='MK+B' or TEKHARISLEM='Makas+Basım') AND TEKHARURETICI<>'İŞÇİLİK' THEN '04.SAC.MK.KS.BK.'" & vbCrLf & _
                "WHEN (TEKHARISLEM='LK' or TEKHARISLEM='Lazer') AND TEKHARURETICI<>'İŞÇİLİK'  THEN '11.SAC.LZR.KS'" & vbCrLf & _
                "WHEN (TEKHARISLEM='LK+B' or  TEKHARISLEM='Lazer+Basım') AND  TEKHARURETICI<>'İŞÇİLİK' THEN '12.SAC.LZR.KS.BK'" & vbCrLf & _
                "WHEN (TEKHARISLEM='OK' or  TEKHARISLEM='Oksijen' or TEKHARISLEM='oksijen') AND TEKHARURETICI<>'İŞÇİLİK' THEN '10.SAC.OKS.KS.'" & vbCrLf & _
                "WHEN (TEKHARISLEM='OK+B' or  TEKHARISLEM='Oksijen+Basım') AND TEKHARURETICI<>'İŞÇİLİK' THEN '17.SAC.OKS.KS.BK'" & vbCrLf & _
                "WHEN (TEKHARISLEM='OK+B' or  TEKHARISLEM='Oksijen+Basım') AND TEKHARURETICI='İŞÇİLİK' THEN '18.OKS.KS.BK.İSC'" & vbCrLf & _
                "WHEN TEKHARISLEM='B' or TEKHARISLEM='Basım' THEN '09.BK.İSC'" & vbCrLf & _
                "WHEN TEKHARISLEM='K.AĞZI' THEN '13.KAY.AĞZI'" & vbCrLf & _
                "WHEN (TEKHARISLEM='PK' or TEKHARISLEM='Plazma') AND TEKHARURETICI='İŞÇİLİK' THEN '05.PLZ.KS.İSC.'" & vbCrLf & _
                "WHEN (TEKHARISLEM='PK+B' or TEKHARISLEM='Plazma+Basım') AND TEKHARURETICI='İŞÇİLİK' THEN '06.PLZ.KS.BK.İSC.'" & vbCrLf & _
                "WHEN (TEKHARISLEM='LK+B') AND TEKHARURETICI='İŞÇİLİK' THEN '15.LZR.KS.BK.İSC'" & vbCrLf & _
                "WHEN (TEKHARISLEM='LK') AND TEKHARURETICI='İŞÇİLİK' THEN '14.LZR.KS.İSC'" & vbCrLf & _
                "WHEN (TEKHARISLEM='MK' or TEKHARISLEM='Makas') AND TEKHARURETICI='İŞÇİLİK' THEN '07.MK.KS.ISC'" & vbCrLf & _
                "WHEN (TEKHARISLEM='OK' or TEKHARISLEM='Oksijen') AND TEKHARURETICI='İŞÇİLİK' THEN '19.OKS.KS.İSC'" & vbCrLf & _
                "WHEN (TEKHARISLEM='MK+B' or TEKHARISLEM='Makas+Basım') AND TEKHARURETICI='İŞÇİLİK' THEN '08.MK.KS.BK.ISC' ELSE '' END END STKKOD," & vbCrLf & _
                "CASE WHEN TEKHARSTKKOD<>'' THEN TEKHARSTKCINS ELSE CAST(CAST(TEKHARKALINLIK AS NUMERIC(28,1)) AS VARCHAR(MAX))+' MM ' + TEKHARKALITE  +  '(' + CAST(TEKHARURETICI AS VARCHAR) + ')' END ,TEKHARSTKBIRIM," & vbCrLf & _
                "@DEPOKODU,cast(CASE WHEN @TEKLIFTIPI=1 THEN TEKHARMIKTAR2 ELSE TEKHARMIKTAR END as numeric(28,0)) as TEKHARMIKTAR,cast(CASE WHEN @TEKLIFTIPI=1 THEN TEKHARMIKTAR ELSE TEKHARMIKTAR2 END as numeric(28,0))as TEKHARMIKTAR2,CAST(TEKHARMIKTAR3 AS NUMERIC(28,0)) AS TEKHARMIKTAR3," & vbCrLf & _
                "CASE WHEN @TEKLIFFIYTIP='Firesiz' THEN TEKHARTUTAR ELSE TEKHARTUTAR2 END/CASE WHEN @TEKLIFTIPI=1 THEN TEKHARMIKTAR2 ELSE TEKHARMIKTAR END AS FIYAT," & vbCrLf & _
                "CASE WHEN @TEKLIFFIYTIP='Firesiz' THEN TEKHARTUTAR ELSE TEKHARTUTAR2 END AS TUTAR," & vbCrLf & _
                "@TEKLIFFIYTIP,18,CASE WHEN @TEKLIFFIYTIP='Firesiz' THEN TEKHARTUTAR ELSE TEKHARTUTAR2 END AS MATRAH," & vbCrLf & _
                "CAST((CASE WHEN @TEKLIFFIYTIP='Firesiz' THEN TEKHARTUTAR ELSE TEKHARTUTAR2 END*18)/100 AS NUMERIC(28,2))AS KDVTUTARI," & vbCrLf & _
                "CAST(CASE WHEN @TEKLIFFIYTIP='Firesiz' THEN TEKHARTUTAR ELSE TEKHARTUTAR2 END + (CASE WHEN @TEKLIFFIYTIP='Firesiz' THEN TEKHARTUTAR ELSE TEKHARTUTAR2 END*18)/100 AS NUMERIC(28,2)) AS GENTOP,@TEKLIFVADETAR AS VADETARIH," & vbCrLf & _
                "CASE WHEN @TEKLIFFIYTIP='Firesiz' THEN TEKHARTUTAR ELSE TEKHARTUTAR2 END AS NETTUTAR," & vbCrLf & _
                "CASE WHEN @TEKLIFFIYTIP='Firesiz' THEN TEKHARTUTAR ELSE TEKHARTUTAR2 END/CASE WHEN @TEKLIFTIPI=1 THEN TEKHARMIKTAR2 ELSE TEKHARMIKTAR END AS NETFIYAT,TEKHARTERMINTAR,1,1," & vbCrLf & _
                "@TAKIPNO + CAST(TEKHARSIRANO AS VARCHAR(MAX)),TEKHARTERMINTAR,CASE WHEN @TEKLIFTIPI=1 THEN TEKHARMIKTAR2 ELSE TEKHARMIKTAR END ,CASE WHEN @TEKLIFTIPI=1 THEN TEKHARMIKTAR ELSE TEKHARMIKTAR2 END,TEKHARMIKTAR3," & vbCrLf & _
                "CASE WHEN @TEKLIFFIYTIP='Firesiz' THEN TEKHARTUTAR ELSE TEKHARTUTAR2 END AS OTVMATRAH," & vbCrLf & _
                "CASE WHEN @TEKLIFFIYTIP='Firesiz' THEN TEKHARTUTAR ELSE TEKHARTUTAR2 END AS OTVTUTAR,CASE WHEN @TEKLIFTIPI=1 THEN 'Yeni Sipariş (Prosesli)'  ELSE 'Yeni Sipariş (Düz)' end" & vbCrLf & _
                "FROM TEKHAR WHERE TEKHARREFNO=@TEKLIFREFNO"

                ' One SIPHAR row is inserted per TEKHAR line. An existing stock code is kept;
                ' otherwise a code is chosen from TEKHARISLEM and whether TEKHARURETICI is
                ' 'İŞÇİLİK', and unmatched cases get ''. Quantities 1 and 2 swap when the
                ' quotation type is 1. Price is amount divided by the primary quantity, e.g. 500 /
                ' 20 = 25. KDV is amount*18/100 at two decimals, e.g. 500 gives 90.00 and a total
                ' of 590.00. The tracking number is the document number followed by the line
                ' number, e.g. "ABC" + 3 gives "ABC3".
                komut.ExecuteNonQuery()

                ' Logs module 17, topic 2, record type 3 against the quotation number. The first
                ' and last user are both the current user code, or "" when it is Nothing. Both
                ' timestamps come from the client clock.
                komut.CommandText = "INSERT INTO SIRKETLOG(SIRLOGMODUL,SIRLOGKONU,SIRLOGKYTTIPI,SIRLOGKYTREFNO,SIRLOGILKKULKOD,SIRLOGILKTAR,SIRLOGSONKULKOD,SIRLOGSONTAR)" & vbCrLf & _
                "VALUES(17,2,3,'" & teklifrefno & "',@KULKOD,'" & Now.ToString("yyyyMMdd HH:mm:ss") & "',@KULKOD,'" & Now.ToString("yyyyMMdd HH:mm:ss") & "')"
                komut.Parameters.AddWithValue("@KULKOD", If(ObredexCommon.Islemler.KulKod, ""))
                komut.ExecuteNonQuery()
                ' komut is reused, so the user parameter is cleared and the remaining statements
                ' run without parameters.
                komut.Parameters.Clear()

                ' Stores the next counter value; order 131 leaves 132 for the next conversion.
                komut.CommandText = "INSERT INTO HARREFNO(HARREFDEGER,HARREFMODUL,HARREFKONU) VALUES('" & SIPFISREFNO + 1 & "',17,1)"
                komut.ExecuteNonQuery()

                ' Restores the lock row deleted at the start, with LOCKDEGER 0, so the table is
                ' left as it was found.
                komut.CommandText = "INSERT INTO LOCKTABLE(LOCKMODUL,LOCKDEGER) VALUES(17,0)"
                komut.ExecuteNonQuery()

                ' Records the new order number on the quotation header.
                komut.CommandText = "UPDATE TEKFIS SET TEKFISSIPREFNO='" & SIPFISREFNO & "' WHERE TEKFISREFNO='" & teklifrefno & "'"
                komut.ExecuteNonQuery()
                tr.Commit()
                If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            Catch ex As Exception
                ' The reader may still be open if the failure came from the number query. Rollback
                ' undoes the counter and lock-row deletions along with the inserts.
                If dr IsNot Nothing Then dr.Close()
                tr.Rollback()
                If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
                Msg.Mesaj(ex.Message, True)
            End Try
        Catch ex As Exception

            ' Reached when opening the connection or starting the transaction fails, before any
            ' transaction work needs undoing.
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            Msg.Mesaj(ex.Message, True)
        End Try

    End Sub
    ''' <summary>
    ''' The notice file is StartupPath\sending\&lt;ilgili&gt;.rcp. Existing entries are read back,
    ''' and the file is rewritten with them plus the new one. If the file is missing or unreadable,
    ''' the error is swallowed and dt stays an empty table, so the file is recreated holding only
    ''' the new entry.
    ''' </summary>
    Public Sub Mesaj_yaz(aktrefno As Integer, aktkod As String, aktsirano As Integer, aktmodul As Integer, ilgili As String, akttamam As Integer, akttamamlayan As String)
        Try
            Dim dt As New DataTable
            Dim path As String = System.Windows.Forms.Application.StartupPath & "\sending\" & ilgili & ".rcp"
            Dim xmlreader As Xml.XmlReader

            Dim dset As DataSet
            Try
                xmlreader = Xml.XmlReader.Create(path, New Xml.XmlReaderSettings())
                dset = New DataSet
                dset.ReadXml(xmlreader)
                ' Only the first table of the loaded DataSet is used. A file with no table throws
                ' here and falls back to the empty dt.
                dt = dset.Tables(0)
                xmlreader.Close()

            Catch ex As Exception
                ' The reader must be released before the same path is reopened for writing.
                If xmlreader IsNot Nothing Then xmlreader.Close()
            End Try
            ' Opening the writer on the same path truncates the file, which is why the old
            ' contents were loaded into dt first. The file uses the system default encoding and is
            ' declared standalone.
            Dim writer As New System.Xml.XmlTextWriter(path, System.Text.Encoding.Default)
            writer.WriteStartDocument(True)
            writer.Formatting = Xml.Formatting.Indented
            writer.Indentation = 2
            writer.WriteStartElement("Table")
            For i As Integer = 0 To dt.Rows.Count - 1
                ' Row values are passed as strings into Integer parameters and converted back. A
                ' missing column or non-numeric value throws and is reported at the outer catch.
                Mesaj_Node(dt.Rows(i).Item("AKTREFNO").ToString, dt.Rows(i).Item("AKTKOD").ToString, dt.Rows(i).Item("AKTSIRANO").ToString, dt.Rows(i).Item("AKTMODUL").ToString, dt.Rows(i).Item("AKTTAMAM").ToString, dt.Rows(i).Item("AKTTAMAMLAYAN").ToString, writer)
            Next

            ' The new notice is written after the existing ones, so entries keep the order they
            ' were added.
            Mesaj_Node(aktrefno, aktkod, aktsirano, aktmodul, akttamam, akttamamlayan, writer)

            writer.WriteEndElement()
            writer.WriteEndDocument()
            writer.Close()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes one AKTIVITE element with six children, named to match the columns Mesaj_yaz reads
    ''' back. Integer arguments are converted to text for WriteString. Exceptions are swallowed, so
    ''' a failure can leave a partly written element.
    ''' </summary>
    Private Sub Mesaj_Node(aktrefno As Integer, aktkod As String, aktsirano As Integer, aktmodul As Integer, akttamam As Integer, akttamamlayan As String, ByVal writer As Xml.XmlTextWriter)
        Try
            writer.WriteStartElement("AKTIVITE")
            writer.WriteStartElement("AKTREFNO")
            writer.WriteString(aktrefno)
            writer.WriteEndElement()
            writer.WriteStartElement("AKTKOD")
            writer.WriteString(aktkod)
            writer.WriteEndElement()
            writer.WriteStartElement("AKTSIRANO")
            writer.WriteString(aktsirano)
            writer.WriteEndElement()
            writer.WriteStartElement("AKTMODUL")
            writer.WriteString(aktmodul)
            writer.WriteEndElement()
            writer.WriteStartElement("AKTTAMAM")
            writer.WriteString(akttamam)
            writer.WriteEndElement()
            writer.WriteStartElement("AKTTAMAMLAYAN")
            writer.WriteString(akttamamlayan)
            writer.WriteEndElement()
            writer.WriteEndElement()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Any edit in these three editors marks the form as having unsaved input for the close prompt.
    ''' </summary>
    Private Sub txtaktivitenot_TextChanged(sender As Object, e As EventArgs) Handles txthatnot.TextChanged, txtaktivitenot.TextChanged, txthattar.TextChanged
        Try
            Bekle = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub RepositoryItemButtonEdit1_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles RepositoryItemButtonEdit1.ButtonClick
        Try

            ' Deleting the focused row raises RowDeleted, which sets Bekle.
            GridView1.DeleteRow(GridView1.FocusedRowHandle)


        Catch ex As Exception

        End Try
    End Sub

    Private Sub GroupControl2_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles GroupControl2.CustomButtonClick
        Try
            ' Button group 0 exports GridView2 titled with the form caption. Every other button
            ' calls getir.
            If e.Button.Properties.GroupIndex = 0 Then
                Dim frm As New ObredexForms.FrmExport(GridView2, Me.Text)
                frm.ShowDialog()
            Else
                getir()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub GridView1_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView1.CellValueChanged
        Try
            ' Any cell edit marks unsaved input.
            Bekle = True
        Catch ex As Exception

        End Try

    End Sub

    Private Sub GridView1_RowDeleted(sender As Object, e As DevExpress.Data.RowDeletedEventArgs) Handles GridView1.RowDeleted
        Try
            ' Deleting a row marks unsaved input.
            Bekle = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub GridView2_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView2.RowCellStyle
        Try
            ' Negative row handles, such as group rows, are skipped. A null TEKAKTTAMAM makes
            ' ToString throw, the error is ignored, and the cell keeps its default look.
            If e.RowHandle >= 0 Then
                If e.Column.FieldName = "TEKAKTTAMAM" Then
                    ' CBool accepts "True"/"False" text and numeric text, so completed activities
                    ' get the information colour with white text.
                    If CBool(e.CellValue.ToString()) Then
                        e.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.ForeColors.Information
                        e.Appearance.ForeColor = Color.White
                    End If
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub FrmAktivite_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            ' Focus is set before LoadSelectedActivitySection runs. Errors in either step are
            ' ignored.
            txtAktiviteTipi.Focus()
            LoadSelectedActivitySection()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FrmAktivite_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Unsaved input: the form stays open unless the user confirms.
            If Bekle AndAlso Msg.Sor(Msg.AskClose, True) <> DialogResult.OK Then e.Cancel = True
        Catch ex As Exception
            ' If an error occurs, e.Cancel stays unset, so the form still closes.
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the team lookup with distinct description and ID pairs for the current user code,
    ''' sorted by description. The connection is closed before binding because the DataTable holds
    ''' the rows in memory.
    ''' </summary>
    Public Sub EkipList()
        Try
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            Baglanti.Open()
            Dim cmd As SqlCommand
            cmd = New SqlCommand
            cmd.Connection = Baglanti
            cmd.CommandText = "SELECT EKIPACIKLAMA,EKIPFISID FROM TEKAKTEKIP WHERE EKIPSATKOD=@KULKOD" & vbCrLf & _
            "GROUP BY EKIPACIKLAMA,EKIPFISID ORDER BY EKIPACIKLAMA"
            cmd.Parameters.AddWithValue("@KULKOD", If(ObredexCommon.Islemler.KulKod, ""))
            Dim da As New SqlDataAdapter(cmd)
            Dim dt As New DataTable
            da.Fill(dt)
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            txtEkip.Properties.DataSource = dt
            txtEkip.Properties.ValueMember = "EKIPFISID"
            txtEkip.Properties.DisplayMember = "EKIPACIKLAMA"
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub txtEkip_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtEkip.ButtonClick
        Try
            ' Only the third button, index 2, opens the team editor. The list is reloaded on OK so
            ' newly added teams appear.
            If e.Button.Index = 2 Then

                Dim frm As New FrmIlgiliEkip(True)
                If frm.ShowDialog = DialogResult.OK Then
                    EkipList()
                End If
            End If


        Catch ex As Exception

        End Try
    End Sub

    Private Sub GridView2_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView2.CustomColumnDisplayText
        Try
            If e.Column.FieldName = "TEKAKTHATTAR" Then
                ' Shows blank for DBNull, Nothing, empty text, or any date in year 1900. Other
                ' values are shown as they are. A value CDate cannot parse throws, the error is
                ' swallowed, and the default display text is kept.
                e.DisplayText = If(IsDBNull(e.Value) Or e.Value Is Nothing, "", If(e.Value.ToString() <> "", If(CDate(e.Value).Year = 1900, "", e.Value), ""))
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
