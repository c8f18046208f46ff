' Lists users' entry and exit records for a date range, optionally for one user, in a grid. Load
' and the clear button both fill the range with the current month. The list button checks a
' permission and then calls Liste, which pairs each entry with the exit that follows it on the
' same day and computes the time worked. A cell style handler colours the entry, exit and duration
' columns.
Imports System.ComponentModel
Imports ObredexCommon

Public Class FrmListKullaniciGirisCikis
    ''' <summary>
    ''' Shared by every Liste call, which opens it before the query and closes it afterwards,
    ''' including on error.
    ''' </summary>
    Dim Baglan As New SqlClient.SqlConnection(Islemler.Command.Connection.ConnectionString)
    Dim Msg As New Obredex.Editors.Messages(Islemler.ApplicationName)
    Dim con As New Obredex.Convert
    ''' <summary>
    ''' Checked before listing and before opening the add-record form.
    ''' </summary>
    Dim Yetki As New Obredex.Yetki.Controls(Islemler.KulInfo.KULYETKIKOD, Islemler.Command)

    Private Sub FrmListKullaniciGirisCikis_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' Bu ayın ilk gunu
            Dim dtIlk As New DateTime(Now.Year, Now.Month, 1)

            ' Bu ayın son gunu
            Dim dtSon As DateTime = dtIlk.AddMonths(1).AddDays(-1)

            txtIlkTar.EditValue = dtIlk
            txtSonTar.EditValue = dtSon

            txtKulKod.Text = ""

            Dim Kayit As New Obredex.Editors.SaveRestore(Islemler.LayoutPath, Islemler.KulKod)
            Dim Grid As New Obredex.Views.Grid(GridViewGirisCikis)
            ' The layout is saved and restored per user, keyed by the form name.
            Kayit.EventObject(GridViewGirisCikis, Me.Name)
            Grid.ListeAyar(50, True)

            ' The table built from the GirisCikis enum must have ID and NAME columns, which are
            ' bound as value and display members.
            secGirisCikis.DataSource = con.EnumToDatatable(GetType(GirisCikis))
            secGirisCikis.ValueMember = "ID"
            secGirisCikis.DisplayMember = "NAME"
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnKapat_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKapat.ItemClick
        Try
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnDisaVer_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDisaVer.ItemClick
        Try
            Dim frm As New ObredexForms.FrmExport(GridViewGirisCikis, "Giriş / Çıkış Listesi")
            frm.ShowDialog()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnListele_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnListele.ItemClick
        Try
            ' Listing stops quietly when the permission check returns False.
            If Not Yetki.PDKS(Obredex.Yetki.PDKS.Yoklama_Bildirim, True) Then Exit Sub

            Liste()
        Catch ex As Exception

        End Try
    End Sub

    Sub Liste()
        Try
            GroupControl1.Focus()
            ' The grid is cleared before querying, so a failed query leaves it empty and shows
            ' the error.
            GridControl1.DataSource = Nothing

            Dim StrS As String = ""
            Dim Parametreler As New List(Of SqlClient.SqlParameter)
            ' The date filter is applied only when both editors hold a value; if either is empty,
            ' every date is read.
            If txtIlkTar.EditValue Is Nothing = False And txtSonTar.EditValue Is Nothing = False Then
                StrS &= " AND t.GCTAR BETWEEN @ILKTAR AND @SONTAR"
                Parametreler.Add(New SqlClient.SqlParameter("@ILKTAR", con.DateToSting(CDate(txtIlkTar.EditValue))))
                ' The end date has " 23:59:59" appended, so records on the last day are included;
                ' a bare date would stop at midnight.
                Parametreler.Add(New SqlClient.SqlParameter("@SONTAR", con.DateToSting(CDate(txtSonTar.EditValue)) & " 23:59:59"))
            End If

            ' The user code is trimmed only when it is sent, so text of spaces alone still adds
            ' the filter.
            If txtKulKod.Text <> "" Then
                StrS &= " AND t.GCKULKOD=@KULKOD"
                Parametreler.Add(New SqlClient.SqlParameter("@KULKOD", txtKulKod.Text.Trim))
            End If

            ' An already open connection is closed first, so Open does not throw.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()

            Dim Komut As New SqlClient.SqlCommand
            Komut.Connection = Baglan
            Komut.Parameters.AddRange(Parametreler.ToArray())
            ' rn numbers each user's records per day by time. An entry (flag 1) is joined to the
            ' next record only if that record is an exit (flag 2) on the same day. Otherwise the
            ' exit and duration come back as empty text. Minutes become hours and two-digit
            ' minutes, e.g. 485 becomes "8:05". Exit rows appear only as the partner of an entry,
            ' and the exit date shown is the entry date.
            Komut.CommandText = $";WITH GirisCikis AS (
                SELECT 
                    GCID,
                    GCKULKOD,
                    GCKULAD,
                    GCTAR,
                    GCFLAG,
                    ROW_NUMBER() OVER (PARTITION BY GCKULKOD, CONVERT(date, GCTAR) ORDER BY GCTAR) AS rn
                FROM TMOBKULGCKONT t
                WHERE 1=1 {StrS}
            ), 
            Ciftler AS (
                SELECT
                    g1.GCKULKOD,
                    g1.GCKULAD,
                    CONVERT(date, g1.GCTAR) AS Tarih,
                    g1.GCTAR AS GirisZamani,
                    g2.GCTAR AS CikisZamani,
                    DATEDIFF(MINUTE, g1.GCTAR, g2.GCTAR) AS CalismaSuresi_Dakika
                FROM GirisCikis g1
                LEFT JOIN GirisCikis g2
                    ON g1.GCKULKOD = g2.GCKULKOD
                    AND CONVERT(date, g1.GCTAR) = CONVERT(date, g2.GCTAR)
                    AND g1.rn + 1 = g2.rn
                    AND g1.GCFLAG = 1
                    AND g2.GCFLAG = 2
                WHERE g1.GCFLAG = 1
            )
            SELECT
                GCKULKOD,
                GCKULAD,
                Tarih AS GIRISTARIHI,
                FORMAT(GirisZamani, 'HH:mm') AS GIRISSAATI,
                Tarih AS CIKISTARIHI,
                CASE 
                    WHEN CikisZamani IS NOT NULL THEN FORMAT(CikisZamani, 'HH:mm')
                    ELSE ''
                END AS CIKISSAATI,
                CASE 
                    WHEN CalismaSuresi_Dakika IS NOT NULL THEN 
                        CAST(CalismaSuresi_Dakika / 60 AS VARCHAR) + ':' +
                        RIGHT('00' + CAST(CalismaSuresi_Dakika % 60 AS VARCHAR), 2)
                    ELSE ''
                END AS CALISMASURESI
            FROM Ciftler
            ORDER BY Tarih, GirisZamani"
            Dim da As New SqlClient.SqlDataAdapter(Komut)
            Dim dt As New DataTable
            da.Fill(dt)
            Baglan.Close()

            GridControl1.DataSource = dt

        Catch ex As Exception
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub GridViewGirisCikis_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridViewGirisCikis.RowCellStyle
        Try
            ' Only data rows, which have non-negative handles, are coloured: green for entry
            ' columns, red for exit columns, orange for duration.
            If (e.Column.FieldName = "GIRISTARIHI" Or e.Column.FieldName = "GIRISSAATI") And e.RowHandle >= 0 Then
                e.Appearance.BackColor = Color.Green
                e.Appearance.ForeColor = Color.White
            ElseIf (e.Column.FieldName = "CIKISTARIHI" Or e.Column.FieldName = "CIKISSAATI") And e.RowHandle >= 0 Then
                e.Appearance.BackColor = Color.Red
                e.Appearance.ForeColor = Color.White
            ElseIf e.Column.FieldName = "CALISMASURESI" And e.RowHandle >= 0 Then
                e.Appearance.BackColor = Color.Orange
                e.Appearance.ForeColor = Color.White
            End If

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnTemizle_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTemizle.ItemClick
        Try
            ' Bu ayın ilk gunu
            Dim dtIlk As New DateTime(Now.Year, Now.Month, 1)

            ' Bu ayın son gunu
            Dim dtSon As DateTime = dtIlk.AddMonths(1).AddDays(-1)

            txtIlkTar.EditValue = dtIlk
            txtSonTar.EditValue = dtSon

            txtKulKod.Text = ""

            ' Leaves the grid empty until the list is run again.
            GridControl1.DataSource = ""
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnGirisCikisEkle_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnGirisCikisEkle.ItemClick
        Try
            If Not Yetki.PDKS(Obredex.Yetki.PDKS.Yoklama_Ekle, True) Then Exit Sub
            ' The list is not refreshed after the dialog closes.
            Dim frm As New FrmTanGirisCikisKayit
            frm.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtKulKod_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtKulKod.ButtonClick
        Try
            Dim frm As New ObredexForms.FrmListKullanici(True)

            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Only the first selected user's code is taken.
                txtKulKod.Text = frm.Result(0).KulKod
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The values 1 and 2 are the GCFLAG codes the query reads as entry and exit.
    ''' </summary>
    Public Enum GirisCikis
        <Description("Giriş")> Giris = 1
        <Description("Çıkış")> Cikis = 2
    End Enum

End Class
