' Main menu form. On construction it fills the shared Islemler state with fixed user and database
' settings, points the shared command at the TfondbContext connection and loads the user list into
' Islemler.DtKullanicilar. Bagimlilik runs in the constructor, so this shared state is set before
' any button can be clicked. Each button then opens one activity-related form. The activity
' buttons first let the user pick an account or stock record and pass its code to FrmAktivite.
' Several handlers send exceptions to Msg.Hata.
Imports ObredexCommon
Imports DevExpress.XtraEditors
Imports ObredexStokForms
Imports ObredexCariForms
Public Class FrmAnamenu

    Private Baglanti As New SqlClient.SqlConnection
    ''' <summary>
    ''' Field initializers run before the constructor calls Bagimlilik, so Messages receives
    ''' ApplicationName as it stood then, not the value Bagimlilik assigns.
    ''' </summary>
    Private Msg As ObredexCommon.Obredex.Editors.Messages = New ObredexCommon.Obredex.Editors.Messages(Islemler.ApplicationName)
    ''' <summary>
    ''' Created from the settings string but not opened here. Baglanti and each command handed to
    ''' Islemler.Command refer to this same object.
    ''' </summary>
    Public TfondbContext As New System.Data.SqlClient.SqlConnection(My.Settings.TfondbConnectionString)


    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Bagimlilik opens a database connection. An exception from Open or Fill escapes New, and
        ' the form is not created.
        Bagimlilik()


        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        ' SqlConnection is a reference type, so Baglanti becomes another name for the same
        ' connection object.
        Baglanti = TfondbContext
        Islemler.Uygulama = ObredexCommon.Obredex.Enums.Uygulama.Olacak_Teklif

        Dim Command As New SqlClient.SqlCommand
        Command.Connection = Baglanti
        ' Replaces the shared command set in Bagimlilik with a new one on the same connection.
        Islemler.Command = Command

        ' Satis_Teklif lists accounts through FrmListNCarKart and passes a time-based id. Any
        ' other value uses FrmListCarKart and passes 0.
        Select Case Islemler.Uygulama
            Case ObredexCommon.Obredex.Enums.Uygulama.Satis_Teklif
                Dim Cari As New ObredexCariForms.FrmListNCarKart(True)
                If Cari.ShowDialog = DialogResult.OK Then
                    Dim Aktivite_CARKOD As String
                    ' Only the first selected row is used.
                    Aktivite_CARKOD = Cari.Result(0).CARI_KOD

                    ' The id comes from the clock. At 14:05:09 the text "140509" becomes 140509,
                    ' so values stay between 0 and 235959.
                    Dim frm As New FrmAktivite(CInt(Date.Now.ToString("HHmmss")), Aktivite_CARKOD, ObredexCommon.Obredex.Enums.Moduller.Cari)
                    frm.ShowDialog()

                End If

            Case Else

                Dim Tedarikci As New ObredexCariForms.FrmListCarKart(True)
                If Tedarikci.ShowDialog = DialogResult.OK Then


                    Dim frm As New FrmAktivite(0, Tedarikci.Result(0).CarKod, ObredexCommon.Obredex.Enums.Moduller.Cari)
                    frm.ShowDialog()
                End If
        End Select

    End Sub

    Sub Bagimlilik()
        Islemler.ApplicationName = "Obredex Tech"

        Islemler.KulAdi = "Obredex Tech"
        Islemler.KulDepartman = ""
        Islemler.KulKod = "87520"
        Islemler.KulSevNo = 1
        Islemler.KulInfo.KULYONETICI = 1
        ' MasterName is also used below as the database prefix of the user query.
        Islemler.MasterName = "ETA_MASTERTLF"
        Islemler.SirketName = "ETA_TFONTECH_2023"
        Islemler.KulInfo.KULYETKIKOD = 1

        Dim Command As New SqlClient.SqlCommand
        Command.Connection = TfondbContext
        Islemler.Command = Command

        ' Both paths are relative to the folder of the running executable.
        Islemler.LayoutPath = Application.StartupPath & "\" & "users"
        Islemler.Path.DizaynPath = Application.StartupPath & "\Design"

        ' A separate connection built from the same string leaves TfondbContext untouched. It is
        ' closed again once the users are read, or when reading them fails.
        Dim connection As New SqlClient.SqlConnection(TfondbContext.ConnectionString)
        If connection.State = ConnectionState.Open Then connection.Close()
        connection.Open()
        Dim sqlcommand As New SqlClient.SqlCommand
        sqlcommand.Connection = connection
        ' The query reads TKULDETAY in the database named by MasterName, using the default schema.
        ' NOLOCK reads without shared locks, so uncommitted rows can appear.
        sqlcommand.CommandText = "select KULKOD,KULADI FROM " & Islemler.MasterName & "..TKULDETAY WITH(NOLOCK) "
        Dim da As New SqlClient.SqlDataAdapter(sqlcommand)

        Try
            ' Fill adds rows to whatever DtKullanicilar already holds. Constructing the menu a
            ' second time appends the users again.
            da.Fill(Islemler.DtKullanicilar)
        Finally
            If connection.State = ConnectionState.Open Then connection.Close()
        End Try

    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        Baglanti = TfondbContext
        Dim frm As New FrmAktiviteAtamalarim
        frm.ShowDialog()
    End Sub

    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        Dim frm As New FrmAktivitePano
        frm.ShowDialog()
    End Sub

    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click

    End Sub

    Private Sub SimpleButton5_Click(sender As Object, e As EventArgs) Handles SimpleButton5.Click
        Try
            Dim frmgorev As New FrmGorevEkle
            frmgorev.yeni_gorev()
            frmgorev.ShowDialog()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub

    Private Sub SimpleButton6_Click(sender As Object, e As EventArgs) Handles SimpleButton6.Click
        Try
            Dim frmGant As New FrmAktiviteGant
            frmGant.ShowDialog()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub
    Private Sub SimpleButton7_Click(sender As Object, e As EventArgs) Handles SimpleButton7.Click

        Dim frmKanban As New FrmAktiviteKanban
        ' Show is modeless, so the menu stays usable while the kanban form is open.
        frmKanban.Show()

    End Sub

    Private Sub SimpleButton8_Click(sender As Object, e As EventArgs) Handles SimpleButton8.Click
        Try
            Dim frmgorev As New FrmAktiviteReport
            frmgorev.ShowDialog()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub

    Private Sub SimpleButton9_Click(sender As Object, e As EventArgs) Handles SimpleButton9.Click
        Try

            Dim frmList As New FrmListStk(True)
            If frmList.ShowDialog = DialogResult.OK Then
                ' Stock activities pass module 1 as the last argument, while account activities pass Cari.
                Dim frm As New FrmAktivite(0, frmList.Result(0).StkKod, 1)
                ' Show returns at once, so the Try covers only building and opening the form, not
                ' errors raised later inside it.
                frm.Show()
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub

    Private Sub SimpleButton10_Click(sender As Object, e As EventArgs) Handles SimpleButton10.Click
        Try
            Dim frmTip As New FrmTanAktiviteTip
            frmTip.ShowDialog()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub

    Private Sub SimpleButton11_Click(sender As Object, e As EventArgs) Handles SimpleButton11.Click
        Try
            Dim frmGirisCikis As New FrmListKullaniciGirisCikis
            frmGirisCikis.ShowDialog()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub
End Class
