Imports System.Data.SqlClient
Imports ObredexCommon
Imports ObredexCommon.Obredex.Editors
Imports ObredexForms

''' <summary>
''' The user's teams (TEKAKTEKIP, one row per member, EKIPSATKOD = owner): create one with a name,
''' add and remove members, delete one.
''' </summary>
Public Class FrmIlgiliEkip
    Dim Baglan As New SqlConnection(Islemler.Command.Connection.ConnectionString)
    Dim Msg As New Messages(Islemler.ApplicationName)
    ''' <summary>Opened from a team lookup: closing answers OK after a change, so the caller reloads its teams.</summary>
    Private ReadOnly DialogModu As Boolean
    Private Degisti As Boolean
    ''' <summary>EKIPFISID of the team on screen; 0 for a new team that has no member row yet.</summary>
    Private EkipId As Integer

    Public Sub New(dialog As Boolean)
        InitializeComponent()
        DialogModu = dialog
        secKulKod.DataSource = Islemler.DtKullanicilar
        secKulKod.ValueMember = "KULKOD"
        secKulKod.DisplayMember = "KULADI"
    End Sub

    Private Sub FrmIlgiliEkip_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        EkipListe(0)
    End Sub

    ''' <summary>Lists the user's teams and shows the given one (the first when it is not there).</summary>
    Sub EkipListe(secilecek As Integer)
        Try
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim cmd As New SqlCommand("SELECT EKIPFISID,EKIPACIKLAMA FROM TEKAKTEKIP WHERE EKIPSATKOD=@SATKOD GROUP BY EKIPFISID,EKIPACIKLAMA ORDER BY EKIPACIKLAMA", Baglan)
            cmd.Parameters.AddWithValue("@SATKOD", Islemler.KulKod)
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter(cmd)
            da.Fill(dt)
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            GridControl1.DataSource = dt
            For i As Integer = 0 To GridView1.DataRowCount - 1
                If CInt(GridView1.GetRowCellValue(i, "EKIPFISID")) = secilecek Then GridView1.FocusedRowHandle = i
            Next
            EkipGoster()
        Catch ex As Exception
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>Shows the focused team's name and members, or an empty new team when there is none.</summary>
    Sub EkipGoster()
        Try
            If GridView1.FocusedRowHandle < 0 Then
                Yeni()
                Exit Sub
            End If
            EkipId = CInt(GridView1.GetFocusedRowCellValue("EKIPFISID"))
            txtEkipAdi.Text = GridView1.GetFocusedRowCellValue("EKIPACIKLAMA").ToString.Trim
            ' Only a new team takes a name; the rows of a saved one keep theirs.
            txtEkipAdi.Properties.ReadOnly = True
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim cmd As New SqlCommand("SELECT EKIPKULKOD FROM TEKAKTEKIP WHERE EKIPFISID=@ID ORDER BY EKIPKULKOD", Baglan)
            cmd.Parameters.AddWithValue("@ID", EkipId)
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter(cmd)
            da.Fill(dt)
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            GridControl2.DataSource = dt
        Catch ex As Exception
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Msg.Hata(ex)
        End Try
    End Sub

    Sub Yeni()
        EkipId = 0
        txtEkipAdi.Properties.ReadOnly = False
        txtEkipAdi.Text = ""
        txtUye.Text = ""
        GridControl2.DataSource = Nothing
    End Sub

    Private Sub GridView1_FocusedRowObjectChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowObjectChangedEventArgs) Handles GridView1.FocusedRowObjectChanged
        EkipGoster()
    End Sub

    Private Sub btnYeni_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYeni.ItemClick
        Yeni()
        txtEkipAdi.Focus()
    End Sub

    Private Sub txtUye_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtUye.ButtonClick
        Try
            ' Button 0 picks users from the list, 1 adds the typed ";"-separated codes.
            If e.Button.Index = 0 Then
                Dim frm As New FrmListKulKart()
                If frm.ShowDialog() <> DialogResult.OK Then Exit Sub
                For Each row As FrmListKulKart.IResult In frm.Result
                    txtUye.Text += If(txtUye.Text.Trim = "", "", ";") + row.KulKod.Trim
                Next
            End If
            UyeEkle()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Adds the codes in txtUye that exist in TKULDETAY and are not yet members. A new team gets
    ''' the next EKIPFISID with its first member.
    ''' </summary>
    Sub UyeEkle()
        Try
            If txtEkipAdi.Text.Trim = "" Then
                Msg.Mesaj("Lütfen Ekip Adı Giriniz ...", True)
                txtEkipAdi.Focus()
                Exit Sub
            End If
            If txtUye.Text.Trim = "" Then
                Msg.Mesaj("Lütfen İlgili Seçimi Yapınız ...", True)
                txtUye.Focus()
                Exit Sub
            End If
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim cmd As New SqlCommand With {.Connection = Baglan}
            Dim Eklenen As Integer = 0
            For Each kod As String In txtUye.Text.Split(";"c).Select(Function(x) x.Trim).Where(Function(x) x <> "").Distinct
                cmd.Parameters.Clear()
                cmd.CommandText = "SELECT COUNT(*) FROM " & Islemler.MasterName & "..TKULDETAY WITH(NOLOCK) WHERE KULKOD=@KULKOD"
                cmd.Parameters.AddWithValue("@KULKOD", kod)
                If CInt(cmd.ExecuteScalar()) = 0 Then
                    Msg.Mesaj("Seçmiş Olduğunuz İlgili Tabloda Kayıtlı Değil ... (" & kod & ")", True)
                    Continue For
                End If
                If EkipId = 0 Then
                    cmd.CommandText = "SELECT ISNULL(MAX(EKIPFISID),0)+1 FROM TEKAKTEKIP"
                    EkipId = CInt(cmd.ExecuteScalar())
                End If
                cmd.Parameters.AddWithValue("@ID", EkipId)
                cmd.CommandText = "SELECT COUNT(*) FROM TEKAKTEKIP WHERE EKIPFISID=@ID AND EKIPKULKOD=@KULKOD"
                If CInt(cmd.ExecuteScalar()) > 0 Then Continue For
                cmd.CommandText = "INSERT INTO TEKAKTEKIP(EKIPFISID,EKIPACIKLAMA,EKIPSATKOD,EKIPKULKOD) VALUES(@ID,@ACIKLAMA,@SATKOD,@KULKOD)"
                cmd.Parameters.AddWithValue("@ACIKLAMA", txtEkipAdi.Text.Trim)
                cmd.Parameters.AddWithValue("@SATKOD", Islemler.KulKod)
                cmd.ExecuteNonQuery()
                Eklenen += 1
            Next
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            txtUye.Text = ""
            If Eklenen = 0 Then Exit Sub
            Degisti = True
            EkipListe(EkipId)
        Catch ex As Exception
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnUyeSil_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnUyeSil.ItemClick
        If GridView2.FocusedRowHandle < 0 Then
            Msg.Mesaj("Silinecek Kayıt Bulunamadı ...", True)
            Exit Sub
        End If
        ' A team whose last member leaves is gone from the list.
        Sil("DELETE FROM TEKAKTEKIP WHERE EKIPFISID=@ID AND EKIPSATKOD=@SATKOD AND EKIPKULKOD=@KULKOD", GridView2.GetFocusedRowCellValue("EKIPKULKOD").ToString.Trim)
    End Sub

    Private Sub btnEkipSil_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnEkipSil.ItemClick
        If EkipId = 0 Then
            Msg.Mesaj("Silinecek Kayıt Bulunamadı ...", True)
            Exit Sub
        End If
        Sil("DELETE FROM TEKAKTEKIP WHERE EKIPFISID=@ID AND EKIPSATKOD=@SATKOD", "")
    End Sub

    ''' <summary>Asks, then runs a delete on the team on screen (@ID, @SATKOD, @KULKOD) and lists again.</summary>
    Private Sub Sil(sql As String, kulKod As String)
        Try
            If Msg.Sor(Msg.AskDelete, True) <> DialogResult.OK Then Exit Sub
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim cmd As New SqlCommand(sql, Baglan)
            cmd.Parameters.AddWithValue("@ID", EkipId)
            cmd.Parameters.AddWithValue("@SATKOD", Islemler.KulKod)
            cmd.Parameters.AddWithValue("@KULKOD", kulKod)
            cmd.ExecuteNonQuery()
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Degisti = True
            EkipListe(EkipId)
        Catch ex As Exception
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnKapat_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKapat.ItemClick
        Me.Close()
    End Sub

    Private Sub FrmIlgiliEkip_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' However it is closed, a changed team list answers OK in dialog mode so the caller reloads it.
        If DialogModu AndAlso Degisti Then DialogResult = DialogResult.OK
    End Sub
End Class
