' Shows the activity comments stored in TEKAKTACIK for one code, reference, sequence and module in
' a grid, newest first, with each author's name looked up in the master database. Getir saves that
' key, fills the shared DataTable and marks the rows written by the current user. Double-clicking
' a row opens FrmAktiviteAciklama for editing, but only for the row's author, and reloads the list
' when the dialog returns OK.
Imports DevExpress.XtraGrid.Views.Grid
Imports ObredexCommon
Public Class UserAktiviteAciklama
    Dim msg As New ObredexCommon.Obredex.Editors.Messages
    ''' <summary>
    ''' Getir sets these key fields on every call, including when it exits early.
    ''' </summary>
    Private _kod As String = "", _refno As Integer = 0, _modul As Integer = 0, _sirano As Integer = 0
    Dim Dt As New DataTable
    Dim Baglan As SqlClient.SqlConnection
    Dim komut As New SqlClient.SqlCommand

    Public Sub New()

        InitializeComponent()
        GridControl3.DataSource = Dt

        ' Add any initialization after the InitializeComponent() call.
    End Sub
    Private Sub GridControl3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridControl3.DoubleClick
        Try
            Dim yrefno As Integer = 0
            Dim kod As String = ""
            Dim ysirano As Integer = 0
            Dim ymodul As Integer = 0
            Dim yid As Integer = 0
            Dim ykulkod As String = ""

            ' A negative handle means no data row is focused, so nothing is read.
            If itemsView1.FocusedRowHandle < 0 Then Exit Sub
            yid = CType(itemsView1.GetFocusedRowCellValue("TEKACIKID").ToString.Trim, Integer)
            yrefno = CType(itemsView1.GetFocusedRowCellValue("TEKACIKREFNO").ToString.Trim, Integer)
            kod = itemsView1.GetFocusedRowCellValue("TEKACIKKOD").ToString.Trim
            ymodul = CType(itemsView1.GetFocusedRowCellValue("TEKACIKMODUL").ToString.Trim, Integer)
            ysirano = CType(itemsView1.GetFocusedRowCellValue("TEKACIKSIRANO").ToString.Trim, Integer)
            ykulkod = itemsView1.GetFocusedRowCellValue("TEKACIKKULKOD").ToString.Trim

            ' This ownership check compares user codes, while isCurrentUser below compares user
            ' names.
            If ykulkod <> Islemler.KulKod Then msg.Mesaj("Yorum Size Ait Değildir ...", True) : Exit Sub

            Dim fr As New FrmAktiviteAciklama(kod, yrefno, ymodul, ysirano)
            fr.Getir(yid)
            If fr.ShowDialog = DialogResult.OK Then
                ' The list reloads only when the dialog returns OK.
                Getir(kod, yrefno, ysirano, ymodul)
            End If
        Catch ex As Exception
            msg.Hata(ex)
        End Try
    End Sub
    Public Sub Getir(Kod As String, RefNo As Integer, SiraNo As Integer, Modul As Integer)

        Try
            _refno = RefNo
            _kod = Kod
            _modul = Modul
            _sirano = SiraNo
            Dim p As Integer = itemsView1.FocusedRowHandle
            ' A sequence number of 0 unbinds the grid and skips the query; the next non-zero call
            ' binds Dt again at the end.
            If _sirano = 0 Then
                GridControl3.DataSource = ""
                Exit Sub
            End If
            ' The connection is created on the first load and then kept open for later calls.
            If Baglan Is Nothing Then
                Baglan = New SqlClient.SqlConnection(Islemler.Command.Connection.ConnectionString)
            End If
            If Baglan.State = ConnectionState.Closed Then
                Baglan.Open()
            End If
            komut.Connection = Baglan
            komut.CommandText = "select *,(SELECT TOP 1 KULADI FROM " & Islemler.MasterName & "..TKULDETAY
WHERE KULKOD=TEKACIKKULKOD COLLATE Turkish_CI_AS) AS KULADI
from TEKAKTACIK WITH(NOLOCK)" & vbCrLf &
"WHERE [TEKACIKKOD]=@kod AND [TEKACIKREFNO]='" & _refno & "' AND " & vbCrLf &
"[TEKACIKSIRANO]='" & _sirano & "' and [TEKACIKMODUL]='" & _modul & "' ORDER BY TEKACIKSONTAR DESC"
            komut.Parameters.Clear()
            ' Only the code is passed as a parameter; a Nothing code is sent as an empty string.
            komut.Parameters.AddWithValue("@kod", If(_kod, ""))
            Dt.Rows.Clear()
            Dim adapter As New SqlClient.SqlDataAdapter(komut)
            adapter.Fill(Dt)
            ' Puts focus back on the row index the grid had before the reload, which may now point
            ' at a different row.
            itemsView1.FocusedRowHandle = p

            Dim CurrentUserName As String = Islemler.KulAdi

            ' Dt is reused and Rows.Clear keeps its columns, so the flag column is added only on
            ' the first load.
            If Not Dt.Columns.Contains("isCurrentUser") Then
                Dt.Columns.Add("isCurrentUser", GetType(Boolean))
            End If

            For Each row As DataRow In Dt.Rows
                row("isCurrentUser") = (row("KULADI").ToString() = CurrentUserName)
            Next

            GridControl3.DataSource = Dt

        Catch ex As Exception
            msg.Hata(ex)
        End Try


    End Sub


End Class
