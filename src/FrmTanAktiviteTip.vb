' Maintains the rows of the company database's activity type table, each holding a description, a
' module, an optional picture and an active flag. Liste fills the grid, a double-click on a grid
' row loads that record into the editors, and Kaydet inserts or updates it before Yeni resets the
' editors and reloads the grid. Every database step shares the one connection field Baglan,
' closing it if open before reopening it. The Bekle flag records unsaved typing so that Yeni and
' closing the form ask before dropping it.
Imports System.Data.SqlClient
Imports ObredexCommon
Imports ObredexCommon.Obredex.Editors
Imports ObredexCommon.Obredex.Views
Imports ObredexCommon.Obredex
Imports DevExpress.XtraEditors
Imports System.IO
Imports System.Drawing.Imaging
Imports ZalmeRix.My.Resources
Partial Public Class FrmTanAktiviteTip
    ''' <summary>
    ''' Built once from the shared command's connection string, then opened and closed around each
    ''' operation rather than held open.
    ''' </summary>
    Dim Baglan As New SqlConnection(Islemler.Command.Connection.ConnectionString)
    Dim Msg As New Messages(Islemler.ApplicationName)
    ''' <summary>
    ''' Only the description and module TextChanged handler sets this. Changes to the picture or to
    ''' the active flag do not set it. Save, delete, Yeni and grid load clear it.
    ''' </summary>
    Dim Bekle As Boolean = False 'Yeni Kayıt Uyarması Değişkeni
    ''' <summary>The placeholder that Yeni shows. While it is shown, Kaydet stores no picture.</summary>
    Dim BosResim As Image = ResimYok
    ''' <summary>
    ''' Used only to turn the Moduller enum into the lookup's rows in Load.
    ''' </summary>
    Private con As New Convert

    ''' <summary>
    ''' Liste runs here, before Load, so the grid is already filled when the form first shows; the
    ''' default module matches the one Yeni sets.
    ''' </summary>
    Sub New()

        ' Bu çağrı Windows Form Tasarımcısı için gereklidir.
        InitializeComponent()
        ' InitializeComponent() çağrısından sonra başlatma kodunuzu ekleyin.
        Liste()
        txtModul.EditValue = CInt(Obredex.Enums.Moduller.Musteri_Adayi)

    End Sub
    Sub Liste()
        Try
            ' Opening a SqlConnection that is already open throws, so a connection left open by an
            ' earlier failed step is closed first.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim cmdy As New SqlCommand
            cmdy.Connection = Baglan
            ' Reads every row without locks, so rows from uncommitted transactions can appear. The
            ' table is qualified with the database named by Islemler.SirketName. Each call binds a
            ' new DataTable.
            cmdy.CommandText = "SELECT * FROM " & Islemler.SirketName & "..TTANAKTTIP WITH(NOLOCK)"
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter(cmdy)
            da.Fill(dt)
            Baglan.Close()
            GridControl1.DataSource = dt
        Catch ex As Exception
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Setting the editors raises TextChanged, which sets Bekle, so Bekle is cleared last. The id 0
    ''' makes the next Kaydet insert.
    ''' </summary>
    Sub Yeni()
        Try
            txtAciklama.Text = ""
            txtId.Text = 0
            txtModul.EditValue = CInt(Obredex.Enums.Moduller.Musteri_Adayi)
            checkAktif.Checked = True
            picResim.Image = BosResim
            Liste()
            Bekle = False

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Close raises FormClosing, which can still cancel it. Any exception here is ignored.
    ''' </summary>
    Private Sub btnKapat_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKapat.ItemClick

        Try
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FrmTanAktiviteTip_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim Ayar As New Obredex.Views.Grid(GridView1)
            Ayar.Indicator()
            Ayar.ListeAyar(50, False)

            ' ID is the value member, so EditValue holds the enum's integer, as set in New and
            ' Yeni.
            txtModul.Properties.DataSource = con.EnumToDatatable(GetType(Obredex.Enums.Moduller))
            txtModul.Properties.ValueMember = "ID"
            txtModul.Properties.DisplayMember = "NAME"

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub



    ''' <summary>
    ''' Moves the grid to its first row and clears its column filters before saving.
    ''' </summary>
    Private Sub btnKaydet_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKaydet.ItemClick
        Try
            GridView1.FocusedRowHandle = 0
            GridView1.ClearColumnsFilter()
            ' The check is on the untrimmed text, so a description of only spaces passes and is
            ' stored trimmed.
            If txtAciklama.Text = "" Then
                Msg.Mesaj("Lütfen Aktivite Tip Açıklaması Giriniz ...", True)
                txtAciklama.Focus()
                Exit Sub
            End If
            If Msg.Sor(Msg.AskSave, False) = Windows.Forms.DialogResult.OK Then
            Else
                Exit Sub
            End If

            ' The picture is always stored as PNG bytes, whatever format it was loaded in. Yeni's
            ' placeholder is stored as NULL.
            Dim Resim As Byte()
            ' Compares by reference, so only Yeni's own placeholder instance is skipped. A picture
            ' loaded from the database is a new Bitmap and is always saved.
            If Not picResim.Image Is Nothing AndAlso picResim.Image IsNot BosResim Then
                Using ms As New MemoryStream()
                    picResim.Image.Save(ms, ImageFormat.Png)
                    Resim = ms.ToArray()
                End Using
            Else
                Resim = Nothing
            End If


            ' The catch below does not close the connection, so this close-then-open also covers a
            ' connection left open by an earlier failed save.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim cmd As New SqlCommand
            cmd.Connection = Baglan
            Dim SiraNo As Integer = 0

            ' An empty id means a new record, like 0.
            If txtId.Text.Trim = "" Then
                SiraNo = 0
            Else
                ' The text is converted to Integer implicitly, so a non-numeric id throws and is
                ' reported by the catch.
                SiraNo = txtId.Text.Trim
            End If


            If SiraNo = 0 Then
                ' SCOPE_IDENTITY in the same batch returns the identity of this insert; for
                ' example, a new row given ID 17 leaves SiraNo at 17.
                cmd.CommandText = "INSERT INTO " & Islemler.SirketName & "..[TTANAKTTIP](ACIKLAMA,MODUL,RESIM,AKTIF) VALUES(@aciklama,@modul,@img,@aktif) SELECT SCOPE_IDENTITY()"
                cmd.Parameters.AddWithValue("@aciklama", txtAciklama.Text.Trim)
                ' Stored as the text of the enum integer, for example 3 becomes "3". Appending ""
                ' turns a Nothing value into an empty string.
                cmd.Parameters.AddWithValue("@modul", txtModul.EditValue & "")
                cmd.Parameters.AddWithValue("@aktif", If(checkAktif.Checked, 1, 0))
                ' A Nothing byte array becomes DBNull, so the column is set to NULL. The
                ' parameter's type is given explicitly because it cannot be inferred from DBNull.
                cmd.Parameters.Add("@img", SqlDbType.Image).Value = If(CObj(Resim), DBNull.Value)
                SiraNo = cmd.ExecuteScalar()
            Else
                ' Overwrites all four columns, so a record with no picture shown is saved with
                ' RESIM as NULL.
                cmd.CommandText = "UPDATE " & Islemler.SirketName & "..TTANAKTTIP SET ACIKLAMA=@aciklama,MODUL=@modul,RESIM=@img,AKTIF=@aktif WHERE  ID=@id"
                cmd.Parameters.AddWithValue("@aciklama", txtAciklama.Text.Trim)
                cmd.Parameters.AddWithValue("@modul", txtModul.EditValue & "")
                cmd.Parameters.AddWithValue("@aktif", If(checkAktif.Checked, 1, 0))
                cmd.Parameters.AddWithValue("@id", txtId.Text.Trim)
                cmd.Parameters.Add("@img", SqlDbType.Image).Value = If(CObj(Resim), DBNull.Value)
                cmd.ExecuteNonQuery()
            End If

            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Msg.Mesaj(Msg.Saved, False)
            txtId.Text = SiraNo
            Bekle = False
            Yeni()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Also fires when code sets these editors, in Yeni and on a double-click, which is why both
    ''' clear Bekle afterwards.
    ''' </summary>
    Private Sub txtAciklama_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAciklama.TextChanged, txtModul.TextChanged
        Try
            Bekle = True
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub



    Private Sub btnYeni_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYeni.ItemClick
        Try
            ' Asks before discarding only when typing has set Bekle.
            If Bekle = True Then
                If Msg.Sor(Msg.AskNew, True) = Windows.Forms.DialogResult.OK Then
                Else
                    Exit Sub
                End If
            End If
            Yeni()
        Catch ex As System.Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnSil_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSil.ItemClick
        Try
            ' An empty id or 0 means no stored record is loaded.
            If txtId.Text.Trim = "" Or txtId.Text.Trim = "0" Then
                Msg.Mesaj("Silinecek Kayıt Bulunamadı ...", True)
                Exit Sub
            End If

            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim cmd As New SqlCommand
            cmd.Connection = Baglan
            ' If the user declines, the method leaves the connection open, and the next
            ' operation's close-then-open handles it.
            If Msg.Sor(Msg.AskDelete, True) = Windows.Forms.DialogResult.OK Then
            Else
                Exit Sub
            End If

            cmd.CommandText = "DELETE FROM " & Islemler.SirketName & "..TTANAKTTIP WHERE ID =@id"
            cmd.Parameters.AddWithValue("@id", txtId.Text.Trim)
            cmd.ExecuteNonQuery()
            Msg.Mesaj(Msg.Deleted, False)
            ' Yeni reloads the grid through Liste, which closes Baglan itself.
            Yeni()
            Bekle = False

            If Baglan.State = ConnectionState.Open Then Baglan.Close()
        Catch ex As Exception
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub GridControl1_DoubleClick(sender As Object, e As EventArgs) Handles GridControl1.DoubleClick
        Try
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim cmd As New SqlCommand
            cmd.Connection = Baglan
            ' For a negative handle, such as no focused row, no query is run. Description, module
            ' and id come from this grid row, while picture and active flag come from the fresh
            ' query.
            Dim row As DataRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
            If Not GridView1.FocusedRowHandle < 0 Then
                cmd.CommandText = "Select * from " & Islemler.SirketName & "..TTANAKTTIP WHERE ID=@id"
                cmd.Parameters.AddWithValue("@id", GridView1.GetFocusedRowCellValue("ID").ToString.Trim)

                Dim DR As SqlDataReader = cmd.ExecuteReader
                If DR.Read Then
                    txtAciklama.Text = row("ACIKLAMA")
                    txtModul.EditValue = row("MODUL")
                    txtId.Text = row("ID")
                    btnSil.Enabled = True
                    If Not IsDBNull(DR("RESIM")) Then
                        Dim imageData As Byte() = DirectCast(DR("RESIM"), Byte())
                        If imageData.Length > 0 Then
                            Using ms As New MemoryStream(imageData)
                                ' Image.FromStream needs its stream for the image's lifetime, so
                                ' the Bitmap copy lets the stream be disposed here.
                                picResim.Image = New Bitmap(Image.FromStream(ms))
                            End Using
                        Else
                            picResim.Image = Nothing
                        End If
                    Else
                        picResim.Image = Nothing
                    End If

                    If Not IsDBNull(DR("AKTIF")) Then
                        Dim GelenAktif As Integer = System.Convert.ToInt32(DR("AKTIF"))
                        ' Only 1 counts as active; for example 2 or NULL leaves the box unchecked.
                        checkAktif.Checked = GelenAktif = 1
                    Else
                        checkAktif.Checked = False
                    End If
                    DR.Close()
                Else
                    DR.Close()
                    ' A later double-click on a row that is found enables it again.
                    btnSil.Enabled = False
                    Msg.Mesaj("Kayıt Bulunamadı", True)
                End If
                ' Cleared after the editors are filled, because filling them raised TextChanged.
                Bekle = False
            End If

            If Baglan.State = ConnectionState.Open Then Baglan.Close()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub


    ''' <summary>
    ''' With unsaved typing, OK lets the form close without saving and any other answer cancels the
    ''' close.
    ''' </summary>
    Private Sub FrmTanAktiviteTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            If Bekle = True Then
                If Msg.Sor(Msg.AskCloseSave, True) = Windows.Forms.DialogResult.OK Then
                    e.Cancel = False
                Else
                    e.Cancel = True
                End If
            Else
                e.Cancel = False
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
End Class
