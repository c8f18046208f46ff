Imports System.Data.SqlClient
Imports ObredexCommon

''' <summary>
''' One entry or exit record of a user in TMOBKULGCKONT (GCFLAG: the GirisCikis values of
''' FrmListKullaniciGirisCikis, 1 Giriş / 2 Çıkış).
''' </summary>
Public Class FrmTanGirisCikisKayit
    ''' <summary>
    ''' One connection serves both the name lookup and the insert. Every use closes it again, so
    ''' KullaniciAdi can run inside btnKaydet_ItemClick before the insert reopens it.
    ''' </summary>
    Dim Baglan As New SqlConnection(Islemler.Command.Connection.ConnectionString)
    Dim Msg As New Obredex.Editors.Messages(Islemler.ApplicationName)
    Dim con As New Obredex.Convert

    Private Sub FrmTanGirisCikisKayit_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' The Giriş/Çıkış lookup is filled from the GirisCikis enum of
            ' FrmListKullaniciGirisCikis. Its selected value is the enum's integer, which is what
            ' GCFLAG receives on save.
            txtGirisCikis.Properties.DataSource = con.EnumToDatatable(GetType(FrmListKullaniciGirisCikis.GirisCikis))
            txtGirisCikis.Properties.ValueMember = "ID"
            txtGirisCikis.Properties.DisplayMember = "NAME"
            ' The defaults are Giriş, today's date and the current time. Only the hour and minute
            ' of that time are kept when saving.
            txtGirisCikis.EditValue = CInt(FrmListKullaniciGirisCikis.GirisCikis.Giris)
            txtTarih.EditValue = Date.Today
            txtSaat.EditValue = Now
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub txtKulKod_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtKulKod.ButtonClick
        Try
            Dim frm As New ObredexForms.FrmListKullanici(True)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Only the first selected user is taken. The name shown comes from TKULDETAY, not
                ' from the list, and is Nothing when the code is not there.
                txtKulKod.Text = frm.Result(0).KulKod
                txtKulAd.Text = KullaniciAdi(txtKulKod.Text.Trim)
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>KULADI of a user code in TKULDETAY; Nothing when there is no such user.</summary>
    Private Function KullaniciAdi(kulKod As String) As String
        Try
            ' Closing first keeps Open from throwing on a connection that an earlier step left
            ' open.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim cmd As New SqlCommand("SELECT KULADI FROM " & Islemler.MasterName & "..TKULDETAY WITH(NOLOCK) WHERE KULKOD=@KULKOD", Baglan)
            cmd.Parameters.AddWithValue("@KULKOD", kulKod)
            Dim ad As Object = cmd.ExecuteScalar()
            ' ExecuteScalar gives Nothing when no row matches and DBNull when KULADI is null. Both
            ' become Nothing, which btnKaydet_ItemClick takes as an unknown user.
            Return If(ad Is Nothing OrElse IsDBNull(ad), Nothing, ad.ToString.Trim)
        Finally
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
        End Try
    End Function

    Private Sub btnKaydet_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKaydet.ItemClick
        Try
            ' The checks run in this order and stop at the first failure, moving focus to the
            ' field that needs correcting.
            If txtKulKod.Text.Trim = "" Then
                Msg.Mesaj("Lütfen Kullanıcı Seçiniz ...", True)
                txtKulKod.Focus()
                Exit Sub
            End If
            If txtTarih.EditValue Is Nothing OrElse txtSaat.EditValue Is Nothing Then
                Msg.Mesaj("Lütfen Tarih ve Saat Giriniz ...", True)
                txtTarih.Focus()
                Exit Sub
            End If
            If txtGirisCikis.EditValue Is Nothing Then
                Msg.Mesaj("Lütfen Giriş / Çıkış Seçiniz ...", True)
                txtGirisCikis.Focus()
                Exit Sub
            End If
            ' The name is read again even if the picker filled it. This way a code typed by hand
            ' is checked against TKULDETAY, and the stored GCKULAD matches the table.
            Dim KulAd As String = KullaniciAdi(txtKulKod.Text.Trim)
            If KulAd Is Nothing Then
                Msg.Mesaj("Seçmiş Olduğunuz Kullanıcı Tabloda Kayıtlı Değil ...", True)
                txtKulKod.Focus()
                Exit Sub
            End If
            txtKulAd.Text = KulAd

            ' The day of txtTarih at the hour and minute of txtSaat.
            Dim Saat As Date = CDate(txtSaat.EditValue)
            ' For example, a time of 14:37:52 on the chosen day gives that day at 14:37:00. The
            ' seconds and the time editor's own date are dropped.
            Dim Tarih As Date = CDate(txtTarih.EditValue).Date.AddHours(Saat.Hour).AddMinutes(Saat.Minute)

            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim cmd As New SqlCommand("INSERT INTO TMOBKULGCKONT(GCKULKOD,GCKULAD,GCTAR,GCFLAG) VALUES(@KULKOD,@KULAD,@TAR,@FLAG)", Baglan)
            cmd.Parameters.AddWithValue("@KULKOD", txtKulKod.Text.Trim)
            cmd.Parameters.AddWithValue("@KULAD", KulAd)
            cmd.Parameters.Add("@TAR", SqlDbType.DateTime).Value = Tarih
            cmd.Parameters.Add("@FLAG", SqlDbType.Int).Value = CInt(txtGirisCikis.EditValue)
            cmd.ExecuteNonQuery()
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Msg.Mesaj(Msg.Saved, False)
        Catch ex As Exception
            ' Closing here covers an insert that fails after Open, so the shared connection is not
            ' left open for the next click.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnKapat_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKapat.ItemClick
        Me.Close()
    End Sub
End Class
