' Marks one task row in the GOREV table as completed. The constructor stores the task id, and the
' load handler reads that task's completion flag, any saved completion message and the task note.
' The confirm button refuses tasks that are already completed, re-checking the flag in the
' database. It also requires the current user (Islemler.KulKod) to be listed in GOREVILG for the
' task and needs a non-empty message. Only then does it write the completion fields and drop an
' empty marker file under sending\aktivite. One connection field is shared by both database
' handlers.
Imports ObredexCommon

Public Class FrmGorevTamam
    Dim id As Integer
    Dim tamam As Boolean = False
    ''' <summary>
    ''' Load and the confirm handler both use this connection. Each closes it first if it is still
    ''' open, then reopens it, so an open state left by an earlier failure doesn't make Open throw.
    ''' </summary>
    Dim Baglanti As New SqlClient.SqlConnection(Islemler.Command.Connection.ConnectionString)
    Dim Msg As New Obredex.Editors.Messages(Islemler.ApplicationName)
    Dim bekle As Boolean = False
    Dim gorevnotu As String = ""
    Public Sub New(ByVal fid As Integer)
        InitializeComponent()
        id = fid
    End Sub
    Private Sub FrmGorevTamam_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            Baglanti.Open()
            Dim Komut As New SqlClient.SqlCommand
            With Komut
                .Connection = Baglanti
                ' Only the first matching row is read. If the id matches nothing, tamam stays
                ' False and the note and message stay empty.
                .CommandText = "select TOP 1 TAMAMLANDI, TAMAMLAMA_MESAJI, ACIKLAMA from GOREV WHERE ID='" & id & "'"
                Dim sqlRead As SqlClient.SqlDataReader = Komut.ExecuteReader
                If sqlRead.Read Then
                    ' The column value is turned into a string and then converted to Boolean by
                    ' VB. Text such as "True" or "False" converts cleanly; text that can't be
                    ' converted throws and is reported by the Catch.
                    tamam = sqlRead.Item("TAMAMLANDI").ToString
                    txttamam.Text = sqlRead.Item("TAMAMLAMA_MESAJI").ToString.Trim
                    gorevnotu = sqlRead.Item("ACIKLAMA").ToString.Trim
                End If
            End With
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
        Catch ex As Exception
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            Msg.Hata(ex)
        End Try
    End Sub
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Try
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Try
            ' This first check uses the flag read at load. The query below reads it again from the
            ' database, so a task completed elsewhere after the form opened is also refused.
            If tamam = True Then
                Msg.Mesaj("Tamamlanmış Görev Üzerinde Değişiklik Yapılamaz ...", True)
                Exit Sub
            End If
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            Baglanti.Open()
            Dim Komut As New SqlClient.SqlCommand
            Komut.Connection = Baglanti
            If tamam = False Then
                Komut.CommandText = "select * from GOREV WHERE ID='" & id & "'"
                Dim sqlRead As SqlClient.SqlDataReader = Komut.ExecuteReader
                If sqlRead.Read Then
                    tamam = sqlRead.Item("TAMAMLANDI").ToString.Trim
                    ' The reader is closed on both branches because the same connection runs the
                    ' next command.
                    sqlRead.Close()
                Else
                    sqlRead.Close()
                End If
                If tamam = True Then
                    If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
                    Msg.Mesaj("Tamamlanmış Görev Üzerinde Değişiklik Yapılamaz ...", True)
                    Exit Sub
                End If
            End If
            Komut.CommandText = "select * from GOREVILG WHERE GOREV_ID='" & id & "' AND ILGILI=@ilgili"
            ' A missing user code becomes an empty string, so the parameter value is never Nothing
            ' and a user without a code finds no GOREVILG row.
            Komut.Parameters.AddWithValue("@ilgili", If(Islemler.KulKod, ""))
            Dim sqlRead3 As SqlClient.SqlDataReader = Komut.ExecuteReader
            If sqlRead3.Read Then
                sqlRead3.Close()
            Else
                sqlRead3.Close()
                If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
                Msg.Mesaj("Görevli Siz İlgili Değilsiniz." & vbCrLf & "Görev Tamamlama İşlemi Başarısız ...", True)
                Exit Sub
            End If
            If txttamam.Text.Trim = "" Then
                Msg.Mesaj("Lütfen Tamamlamamsg.mesajı Giriniz ...", True)
                If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
                Exit Sub
            End If
            ' The command still carries @ilgili from the membership query, and the three update
            ' parameters are added to that same collection. The completion time comes from the
            ' local clock in the yyyyMMdd HH:mm:ss form.
            Komut.CommandText = "UPDATE GOREV SET TAMAMLANDI=1," & vbCrLf &
                "TAMAMLAMA_MESAJI=@mesaj,TAMAMLAMATAR='" & Now.ToString("yyyyMMdd HH:mm:ss") & "'," & vbCrLf &
                "TAMAMLAYAN=@tamamlayan," & vbCrLf &
                "TAMAMLAYANADI=@tamamlayanadi" & vbCrLf &
                "where ID='" & id & "'"
            Komut.Parameters.AddWithValue("@mesaj", txttamam.Text.Trim)
            Komut.Parameters.AddWithValue("@tamamlayan", If(Islemler.KulKod, ""))
            Komut.Parameters.AddWithValue("@tamamlayanadi", If(Islemler.KulAdi, ""))
            Komut.ExecuteNonQuery()
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()

            Try
                ' For task id 42 the marker is StartupPath\sending\aktivite\G42. Any existing file
                ' is deleted and then recreated empty. File errors are swallowed here, so the
                ' success message still shows once the update has run.
                If My.Computer.FileSystem.FileExists(Application.StartupPath & "\sending\aktivite\G" & id.ToString.Trim) = True Then
                    Kill(Application.StartupPath & "\sending\aktivite\" & "G" & id)
                End If
                My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\sending\aktivite\" & "G" & id.ToString.Trim, "", True)
            Catch ex As Exception

            End Try
            Msg.Mesaj("Görev Başarıyla Tamamlandı ...", False)
            Me.Close()
        Catch ex As Exception
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            Msg.Hata(ex)
        End Try
    End Sub
    Private Sub FrmGorevTamam_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' The form is disposed as it closes, so each use needs a new instance built with a
            ' task id.
            Me.Dispose()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub LabelControl1_DoubleClick(sender As Object, e As EventArgs) Handles LabelControl1.DoubleClick
        Try
            ' Double-clicking the label replaces the typed message with the task's own note,
            ' trimmed.
            txttamam.Text = gorevnotu.Trim
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub txttamam_TextChanged(sender As Object, e As EventArgs) Handles txttamam.TextChanged
        Try
            bekle = False

        Catch ex As Exception

        End Try
    End Sub
End Class
