' Shows an activity report for a date range in a grid, with a user picker and an export dialog.
' Form load binds the user list to secKullanici and then calls ListeAsync, and the button click
' calls ListeAsync again. ListeAsync is guarded by the Yukleniyor flag, so a call made while
' another is running returns at once.
Imports ObredexCommon
Imports ObredexCommon.Obredex.Editors
Imports ZalmeRix.Helpers
Imports ZalmeRix.Services

Public Class FrmAktiviteReport

    Private ReadOnly Msg As New Messages(Islemler.ApplicationName)
    Private ReadOnly AktiviteVerisi As New AktiviteService(Islemler.Command.Connection.ConnectionString)
    ''' <summary>
    ''' Set while ListeAsync runs and cleared in its Finally block, even when the fetch throws.
    ''' </summary>
    Private Yukleniyor As Boolean

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        txtilktar.EditValue = Now
        txtsontar.EditValue = Now

    End Sub

    Private Sub GroupControl1_CustomButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles GroupControl1.CustomButtonClick
        Try

            ' Exports the rows GridView8 currently shows, under the title "Aktivite Listesi".
            Dim frm As New ObredexForms.FrmExport(GridView8, "Aktivite Listesi")
            frm.ShowDialog()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub

    Private Async Sub FrmAktiviteReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim dtKullanicilar = Await AktiviteVerisi.KullanicilariGetirAsync(Islemler.MasterName, Threading.CancellationToken.None)

            secKullanici.DataSource = dtKullanicilar
            secKullanici.ValueMember = "KULKOD"
            secKullanici.DisplayMember = "KULADI"

            ' The user list is bound before the first report loads, and an exception from either
            ' step is reported through Msg.Hata.
            Await ListeAsync()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Async Sub SimpleButton1_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton1.Click
        Await ListeAsync()
    End Sub

    Private Async Function ListeAsync(Optional yuklemeGoster As Boolean = True) As Task
        If Yukleniyor Then Exit Function
        Yukleniyor = True

        Dim bekleme As FormYuklemeGosterici = Nothing

        Try
            Dim mdltip As String = "TTEKFIS"
            ' The order of these checks matters: if MdlTeklif or MdlSatisSonrasiDestekTeklif is
            ' set, it turns the value back to TTEKFIS. TMACTEKFIS is used only when
            ' MdlObredexTeklif is the only one of the three flags set.
            If Islemler.Config(0).MdlObredexTeklif Then mdltip = "TMACTEKFIS"
            If Islemler.Config(0).MdlTeklif OrElse Islemler.Config(0).MdlSatisSonrasiDestekTeklif Then mdltip = "TTEKFIS"

            ' The wait indicator appears only when yuklemeGoster is True; otherwise bekleme stays
            ' Nothing and Finally skips disposing it.
            If yuklemeGoster Then bekleme = New FormYuklemeGosterici(Me, "Aktivite raporu hazırlanıyor ...")

            ' The third argument is True only when the current user's KULACIKLAMA1 equals "1"; the
            ' user code and the mdltip chosen above are also passed.
            Dim veri = Await AktiviteVerisi.RaporGetirAsync(txtilktar.EditValue, txtsontar.EditValue, Islemler.KulInfo.KULACIKLAMA1 = "1", Islemler.KulKod, mdltip, Threading.CancellationToken.None)

            GridControl8.DataSource = veri
        Catch ex As Exception
            Msg.Hata(ex)
        Finally
            If bekleme IsNot Nothing Then

                bekleme.Dispose()
            End If

            ' Clearing the flag here keeps a failed fetch from blocking every later refresh.
            Yukleniyor = False
        End Try
    End Function
End Class
