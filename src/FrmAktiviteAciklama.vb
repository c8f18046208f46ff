' Modal dialog that adds or edits one note row in TEKAKTACIK for the activity identified by Kod,
' RefNo, Modul and SiraNo, which the constructor captures. The caller prepares it with yeni for a
' new note or Getir for an existing one, then shows it. Saving inserts when txtId is empty or "0"
' and updates by id otherwise, then returns OK so the caller can reload its list. Bekle records
' unsaved typing, and closing asks before discarding it.
Imports ObredexCommon.Islemler
Imports System.Data.SqlClient
Imports ObredexCommon.Obredex.Editors
Imports DevExpress.XtraEditors

Public Class FrmAktiviteAciklama
    Dim baglan As New SqlConnection(Command.Connection.ConnectionString)
    Dim Kod, RefNo As String
    Dim Modul, SiraNo As Integer
    Dim Msg As New Messages(ApplicationName)
    ''' <summary>
    ''' Set by any text change in the memo and cleared after each load, reset or save.
    ''' </summary>
    Dim Bekle As Boolean = False

    Sub New(ByVal _Kod As String, ByVal _RefNo As String, ByVal _Modul As Integer, ByVal _SiraNo As Integer)
        InitializeComponent()
        Kod = _Kod
        RefNo = _RefNo
        Modul = _Modul
        SiraNo = _SiraNo
    End Sub
    ''' <summary>
    ''' Loads the note with this id only when it belongs to the current KulKod; if no row matches,
    ''' the editors keep their previous contents.
    ''' </summary>
    Sub Getir(ByVal Id As Integer)
        Try
            If baglan.State = ConnectionState.Open Then baglan.Close()
            baglan.Open()
            Dim Cmd As SqlCommand = New SqlCommand
            Cmd.Connection = baglan
            Cmd.CommandText = "SELECT * FROM " & SirketName & "..TEKAKTACIK WITH(NOLOCK)" & vbCrLf & _
                                       "WHERE TEKACIKKULKOD=@KULKOD AND TEKACIKID=@ID"
            Cmd.Parameters.AddWithValue("@KULKOD", KulKod & "")
            Cmd.Parameters.AddWithValue("@ID", CStr(Id))
            Dim DrCek As SqlDataReader = Cmd.ExecuteReader
            If DrCek.Read Then

                MemoEdit1.Text = DrCek("TEKACIKACIKLAMA").ToString.Trim
                txtId.Text = CStr(Id)

                DrCek.Close()
            Else

                DrCek.Close()
            End If
            If baglan.State = ConnectionState.Open Then baglan.Close()

            ' Filling MemoEdit1 above fires TextChanged and sets Bekle, so it is cleared here and
            ' a freshly loaded note closes without a prompt.
            Bekle = False
        Catch ex As Exception
            If baglan.State = ConnectionState.Open Then baglan.Close()
            Msg.Hata(ex)
        End Try
    End Sub

    Sub yeni()
        Try
            txtId.Text = ""
            MemoEdit1.Text = ""
            ' Clearing the memo also sets Bekle through TextChanged, so it is reset afterwards.
            Bekle = False
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Try

            ' An empty or whitespace-only note is refused before any database work.
            If MemoEdit1.Text.Trim = "" Then
                Msg.Mesaj("Lütfen Yorum Giriniz ...", True)
                Exit Sub
            End If

            If baglan.State = ConnectionState.Open Then baglan.Close()
            baglan.Open()
            Dim Cmd As SqlCommand = New SqlCommand
            Cmd.Connection = baglan
            ' An id of "" (from yeni) or "0" means the note has not been saved yet, so a row is
            ' inserted; any other id updates that row.
            If txtId.Text = "0" Or txtId.Text = "" Then
                Cmd.CommandText = "INSERT INTO " & SirketName & "..TEKAKTACIK([TEKACIKKULKOD], " & vbCrLf & _
                                    "[TEKACIKACIKLAMA], [TEKACIKILKTAR], [TEKACIKSONTAR], [TEKACIKKOD], [TEKACIKREFNO]," & vbCrLf & _
                                    "[TEKACIKSIRANO], [TEKACIKMODUL])" & vbCrLf & _
                                   "VALUES(@KULKOD,@ACIKLAMA," & vbCrLf & _
                                   "@ILKTAR," & vbCrLf & _
                                   "@SONTAR,@KOD,@REFNO," & vbCrLf & _
                                   "@SIRANO,@MODUL)"
                Cmd.Parameters.AddWithValue("@KULKOD", KulKod & "")
                Cmd.Parameters.AddWithValue("@ACIKLAMA", MemoEdit1.Text.Trim)
                ' Both timestamps are stored as text, an eight-digit year-month-day followed by a
                ' 24-hour time; an insert sets both, an update changes only TEKACIKSONTAR.
                Cmd.Parameters.AddWithValue("@ILKTAR", Now.ToString("yyyyMMdd HH:mm:ss"))
                Cmd.Parameters.AddWithValue("@SONTAR", Now.ToString("yyyyMMdd HH:mm:ss"))
                Cmd.Parameters.AddWithValue("@KOD", Kod & "")
                Cmd.Parameters.AddWithValue("@REFNO", RefNo & "")
                Cmd.Parameters.AddWithValue("@SIRANO", CStr(SiraNo))
                Cmd.Parameters.AddWithValue("@MODUL", CStr(Modul))
                Cmd.ExecuteNonQuery()

            Else
                Cmd.CommandText = "UPDATE " & SirketName & "..TEKAKTACIK SET TEKACIKKULKOD=@KULKOD," & vbCrLf & _
                                  "TEKACIKACIKLAMA=@ACIKLAMA, TEKACIKSONTAR=@SONTAR," & vbCrLf & _
                                  "TEKACIKKOD=@KOD,TEKACIKREFNO=@REFNO,TEKACIKSIRANO=@SIRANO,TEKACIKMODUL=@MODUL WHERE " & _
                                  "TEKACIKID=@ID"
                Cmd.Parameters.AddWithValue("@KULKOD", KulKod & "")
                Cmd.Parameters.AddWithValue("@ACIKLAMA", MemoEdit1.Text.Trim)
                Cmd.Parameters.AddWithValue("@SONTAR", Now.ToString("yyyyMMdd HH:mm:ss"))
                Cmd.Parameters.AddWithValue("@KOD", Kod & "")
                Cmd.Parameters.AddWithValue("@REFNO", RefNo & "")
                Cmd.Parameters.AddWithValue("@SIRANO", CStr(SiraNo))
                Cmd.Parameters.AddWithValue("@MODUL", CStr(Modul))
                Cmd.Parameters.AddWithValue("@ID", txtId.Text.Trim)
                Cmd.ExecuteNonQuery()
            End If
            If baglan.State = ConnectionState.Open Then baglan.Close()
            ' Bekle is cleared before DialogResult is set, because setting DialogResult closes the
            ' dialog and would otherwise trigger the unsaved-changes prompt in FormClosing.
            Bekle = False
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            If baglan.State = ConnectionState.Open Then baglan.Close()
            Me.Msg.Hata(ex)
        End Try
    End Sub
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Try
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub MemoEdit1_TextChanged(sender As Object, e As EventArgs) Handles MemoEdit1.TextChanged
        Try
            Bekle = True
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub FrmAktiviteAciklama_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            If Bekle Then
                ' Closing goes ahead only when the question is answered OK; any other answer keeps
                ' the dialog open.
                If Msg.Sor(Msg.AskClose, True) <> DialogResult.OK Then
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
End Class
