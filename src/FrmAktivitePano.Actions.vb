' Shows a panel of activities in two tabs, each with its own grid. The toolbar acts on the focused
' row of whichever tab is selected: it can close the form, open the completion dialog, or open the
' activity editor. ListAciklama loads the notes for one activity into that tab's note grid and
' flags the notes written by the logged-in user. Every method builds connections from the
' connection string in Baglanti. Every method reports errors through the shared Msg object.
Imports DevExpress.XtraReports.UI
Imports System.Data.SqlClient
Imports DevExpress.ClipboardSource.SpreadsheetML
Imports DevExpress.DirectX.NativeInterop.Direct2D
Imports DevExpress.XtraSpreadsheet.Model
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports ObredexCommon
Imports ZalmeRix.Services
Imports ObredexCommon.Obredex.Enums
Partial Public Class FrmAktivitePano
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Only this connection's ConnectionString is read; ListAciklama opens and closes its own
    ''' connection built from it.
    ''' </summary>
    Dim Baglanti As New SqlClient.SqlConnection(Islemler.Command.Connection.ConnectionString)
    Dim Msg As New ObredexCommon.Obredex.Editors.Messages(ObredexCommon.Islemler.ApplicationName)

    Dim AktiviteVerisi As New AktiviteService(Islemler.Command.Connection.ConnectionString)

    Public Sub New()
        InitializeComponent()
        ' The user picker shows KULADI and stores KULKOD, taken from the shared user table.
        secKulKod.DataSource = Islemler.DtKullanicilar
        secKulKod.ValueMember = "KULKOD"
        secKulKod.DisplayMember = "KULADI"

    End Sub

    ''' <summary>
    ''' Loads notes that match all four keys, newest first by TEKACIKSONTAR. Any Nothing argument is
    ''' sent as an empty string, so the query still runs and simply matches those columns against
    ''' empty text.
    ''' </summary>
    Public Sub ListAciklama(ByVal kod As String, ByVal refno As String, ByVal sirano As String, ByVal modul As String)
        Dim Con As New SqlConnection(Baglanti.ConnectionString)
        Try


            If Con.State = ConnectionState.Open Then Con.Close()
            Con.Open()

            Dim Cmd As New SqlCommand
            Cmd.Connection = Con
            ' The author's name comes from TKULDETAY in the master database, whose name is pasted
            ' into the SQL. The COLLATE clause lets the user codes be compared even when the two
            ' databases use different collations, and TOP 1 keeps the subquery to a single value.
            Cmd.CommandText = "select *,(SELECT TOP 1 KULADI FROM " & Islemler.MasterName & "..TKULDETAY
WHERE KULKOD=TEKACIKKULKOD COLLATE Turkish_CI_AS) AS KULADI
from TEKAKTACIK WITH(NOLOCK)
WHERE [TEKACIKKOD]=@kod AND [TEKACIKREFNO]=@refno AND 
[TEKACIKSIRANO]=@sirano and [TEKACIKMODUL]=@modul ORDER BY TEKACIKSONTAR DESC"
            Cmd.Parameters.AddWithValue("@kod", If(kod, ""))
            Cmd.Parameters.AddWithValue("@refno", If(refno, ""))
            Cmd.Parameters.AddWithValue("@sirano", If(sirano, ""))
            Cmd.Parameters.AddWithValue("@modul", If(modul, ""))
            Dim da As New SqlDataAdapter(Cmd)

            Dim dt As New DataTable
            da.Fill(dt)
            Dim currentUserName As String = Islemler.KulAdi
            ' This check stops a duplicate-column error if SELECT * already returned a column with
            ' this name.
            If Not dt.Columns.Contains("isCurrentUser") Then
                dt.Columns.Add("isCurrentUser", GetType(Boolean))
            End If

            For Each row As DataRow In dt.Rows
                ' Compares by display name, not by code. For example, a note whose KULADI is
                ' "AHMET" gets True only when Islemler.KulAdi is also "AHMET".
                row("isCurrentUser") = (row("KULADI").ToString() = currentUserName)
            Next
            ' The first tab fills UserAktiviteAciklama1's grid, and any other tab fills
            ' UserAktiviteAciklama2's grid.
            If XtraTabControl1.SelectedTabPage.Name = XtraTabPage1.Name Then
                UserAktiviteAciklama1.GridControl3.DataSource = dt
            Else
                UserAktiviteAciklama2.GridControl3.DataSource = dt
            End If

            If Con.State = ConnectionState.Open Then Con.Close()
        Catch ex As Exception
            If Con.State = ConnectionState.Open Then Con.Close()
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub BarButtonItem2_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Try
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens FrmAktiviteTamam modally with the focused row's ref number, code, module and sequence
    ''' number, taken from the grid of the active tab. If there is no focused row, the failed cell
    ''' read is reported through Msg.Hata.
    ''' </summary>
    Private Sub BarButtonItem3_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        Try

            If XtraTabControl1.SelectedTabPage.Name = "XtraTabPage1" Then
                Dim AktiviteTamam As New FrmAktiviteTamam(GridView1.GetFocusedRowCellValue("TEKAKTREFNO").ToString.Trim, GridView1.GetFocusedRowCellValue("TEKAKTKOD").ToString.Trim, GridView1.GetFocusedRowCellValue("TEKAKTMODUL").ToString.Trim, GridView1.GetFocusedRowCellValue("TEKAKTSIRANO").ToString.Trim)
                AktiviteTamam.ShowDialog()
            Else
                Dim AktiviteTamam2 As New FrmAktiviteTamam(GridView2.GetFocusedRowCellValue("TEKAKTREFNO").ToString.Trim, GridView2.GetFocusedRowCellValue("TEKAKTKOD").ToString.Trim, GridView2.GetFocusedRowCellValue("TEKAKTMODUL").ToString.Trim, GridView2.GetFocusedRowCellValue("TEKAKTSIRANO").ToString.Trim)
                AktiviteTamam2.ShowDialog()
            End If

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub BarButtonItem9_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem9.ItemClick
        Try

            Duzenle()

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Opens FrmAktivite without blocking for the focused row. The trimmed cell text is converted
    ''' to Integer, so a non-numeric value throws and is shown by Msg.Hata. When RefNo is 0, the
    ''' customer code is passed and otherwise an empty string is passed. For example, RefNo 0 with
    ''' CARKOD "C01" gives FrmAktivite(0, "C01", Modul), while RefNo 15 gives FrmAktivite(15, "",
    ''' Modul).
    ''' </summary>
    Sub Duzenle()
        Try

            Dim RefNo As Integer = 0
            Dim CarKod As String = ""
            Dim Modul As Integer = 0
            Dim SiraNo As Integer = 0
            If XtraTabControl1.SelectedTabPage.Name = "XtraTabPage1" Then
                ' A negative handle means no data row is focused, and in that case nothing opens.
                If GridView1.FocusedRowHandle >= 0 Then
                    RefNo = GridView1.GetFocusedRowCellValue("TEKAKTREFNO").ToString.Trim
                    CarKod = GridView1.GetFocusedRowCellValue("CARKOD").ToString.Trim
                    Modul = GridView1.GetFocusedRowCellValue("TEKAKTMODUL").ToString.Trim
                    SiraNo = GridView1.GetFocusedRowCellValue("TEKAKTSIRANO").ToString.Trim
                    Dim AktiviteKayit As New FrmAktivite(RefNo, If(RefNo = 0, CarKod, ""), Modul)
                    ' The editor gets the same keys plus SiraNo before it is shown.
                    AktiviteKayit.Eski_teklifduz_activite(Modul, RefNo, SiraNo, If(RefNo = 0, CarKod, ""))
                    AktiviteKayit.Show()
                End If
            Else
                If GridView2.FocusedRowHandle >= 0 Then
                    RefNo = GridView2.GetFocusedRowCellValue("TEKAKTREFNO").ToString.Trim
                    CarKod = GridView2.GetFocusedRowCellValue("CARKOD").ToString.Trim
                    Modul = GridView2.GetFocusedRowCellValue("TEKAKTMODUL").ToString.Trim
                    SiraNo = GridView2.GetFocusedRowCellValue("TEKAKTSIRANO").ToString.Trim
                    Dim AktiviteKayit As New FrmAktivite(RefNo, If(RefNo = 0, CarKod, ""), Modul)
                    AktiviteKayit.Eski_teklifduz_activite(Modul, RefNo, SiraNo, If(RefNo = 0, CarKod, ""))
                    AktiviteKayit.Show()
                    ' Only this branch also brings the editor to the front.
                    AktiviteKayit.Activate()
                End If
            End If

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Does the same as the edit button.
    ''' </summary>
    Private Sub BarButtonItem5_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem5.ItemClick
        Try
            BarButtonItem9_ItemClick(sender, e)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Does the same as the completion button.
    ''' </summary>
    Private Sub BarButtonItem10_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem10.ItemClick
        Try
            BarButtonItem3_ItemClick(sender, e)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BarButtonItem12_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem12.ItemClick
        Try
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BarButtonItem16_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)

    End Sub

    Private Sub BarButtonItem15_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)

    End Sub

End Class
