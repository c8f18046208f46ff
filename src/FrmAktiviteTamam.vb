' Lets the user view and record the completion note for one activity row in TEKAKT, identified by
' the four constructor values that every query filters on. Load fills in the note, who last
' updated it and when; editing the note sets the unsaved flag Bekle, which FormClosing checks
' before the form may close. Saving first checks that the logged-in user (KulKod) has a matching
' TEKAKTILG row, then marks the TEKAKT row complete. Load and save share one connection field,
' which is closed before each open and after use or failure.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports ObredexCommon
Imports ObredexCommon.Islemler
Imports ObredexCommon.Obredex.Editors
Imports System.Drawing.Color

Public Class FrmAktiviteTamam
#Region "Defines"
    Dim refno As Integer
    Dim kod As String
    Dim modul As Integer
    Dim sirano As Integer
    ''' <summary>
    ''' True while txttamam holds edits not yet written; TextChanged sets it, and Load and a
    ''' successful save clear it.
    ''' </summary>
    Dim Bekle As Boolean = False
    Dim Baglanti As New SqlConnection(Command.Connection.ConnectionString)
    Dim Msg As New Messages(ApplicationName)
    ''' <summary>
    ''' TEKAKTNOT as read at load; double-clicking LabelControl1 copies it into the completion box.
    ''' </summary>
    Dim AktiviteNotu As String = ""
#End Region

    Public Sub New(ByVal frefno As Integer, ByVal fkod As String, ByVal fmodul As Integer, ByVal fsirano As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        refno = frefno
        kod = fkod
        modul = fmodul
        sirano = fsirano

    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' With no pending edits the form closes silently; otherwise the user must confirm, and
    ''' declining keeps the form open. Errors here are swallowed.
    ''' </summary>
    Private Sub FrmAktiviteTamam_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If Bekle = True Then
                If Msg.Sor("Ekrandaki Bilgi Kayıt Edilmemiş." + vbNewLine + "Yinede Pencereyi Kapatmak İstediğinizden Emin misiniz ...", True) = DialogResult.OK Then
                    Me.Dispose()
                    e.Cancel = False
                Else
                    e.Cancel = True
                End If
            Else
                e.Cancel = False
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Try
            If Msg.Sor(Msg.AskSave, False) = DialogResult.OK Then
            Else
                Exit Sub
            End If

            ' Whitespace-only input counts as empty, so "   " is rejected before any database
            ' access.
            If txttamam.Text.Trim = "" Then
                Msg.Mesaj("Lütfen Tamamlama Bilgisini Giriniz ...", True)
                Exit Sub
            End If

            ' Closing first keeps Open from throwing when a previous step left the connection open.
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            Baglanti.Open()

            Dim Sorgu As New SqlCommand
            Dim mydatareader As SqlDataReader

            With Sorgu
                .Connection = Baglanti
                Dim sql_sorgu As String

                ' This lookup only tests whether a row exists: if no TEKAKTILG row ties this
                ' activity key to the logged-in user code, the update is refused.
                sql_sorgu = "select TOP 1 TEKAKTILGREFNO from TEKAKTILG " & vbNewLine & _
                            "WHERE TEKAKTILGREFNO='" & refno & "' AND TEKAKTILGKOD=@KOD AND TEKAKTILGSIRANO='" & sirano & "' AND TEKAKTILGSATKOD=@KULKOD" & vbNewLine & _
                            "AND TEKAKTILGMODUL='" & modul & "'"

                .CommandText = sql_sorgu
                .Parameters.AddWithValue("@KOD", If(kod, ""))
                .Parameters.AddWithValue("@KULKOD", If(KulKod, ""))

                mydatareader = .ExecuteReader
                If mydatareader.Read = True Then

                Else
                    If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
                    Msg.Mesaj("Bu Aktivite İle Siz İlgili Değilsiniz ...", True)
                    Exit Sub
                End If
                mydatareader.Close()
                ' Cleared because the update reuses @KOD and @KULKOD; adding them again without
                ' clearing would give duplicate parameter names.
                .Parameters.Clear()

                ' The timestamp comes from the local clock and is sent as text in yyyyMMdd
                ' HH:mm:ss form; Load later parses it back into a Date.
                sql_sorgu = "update TEKAKT set TEKAKTTAMAM=1,TEKAKTOKMESAJ=@TEKAKTOKMESAJ,TEKAKTGUNCELLEYEN=@KULKOD,TEKAKTGUNCELLEMETAR='" & Now.ToString("yyyyMMdd HH:mm:ss") & "'" & vbNewLine & _
                            "WHERE TEKAKTREFNO='" & refno & "' AND TEKAKTKOD=@KOD AND TEKAKTMODUL='" & modul & "' AND TEKAKTSIRANO='" & sirano & "'"

                .CommandText = sql_sorgu
                .Parameters.AddWithValue("@TEKAKTOKMESAJ", txttamam.Text.Trim)
                .Parameters.AddWithValue("@KULKOD", If(KulKod, ""))
                .Parameters.AddWithValue("@KOD", If(kod, ""))

                .ExecuteNonQuery()

            End With

            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()

            Msg.Mesaj(Msg.Saved, False)

            ' Reset before DialogResult is set, because setting it closes the modal form, and
            ' FormClosing must not ask about unsaved data.
            Bekle = False

            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub FrmAktiviteTamam_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            txtTamamlayan.Text = ""
            txtTamamlamaTar.Text = ""

            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            Baglanti.Open()

            Dim Komut As New SqlCommand

            With Komut
                .Connection = Baglanti

                .CommandText = "select TOP 1 TEKAKTOKMESAJ,TEKAKTNOT,TEKAKTGUNCELLEYEN,TEKAKTGUNCELLEMETAR from TEKAKT " & vbNewLine & _
                    "WHERE TEKAKTREFNO='" & refno & "' AND TEKAKTKOD=@KOD AND TEKAKTMODUL='" & modul & "' AND TEKAKTSIRANO='" & sirano & "'" & vbNewLine & _
                    "AND TEKAKTMODUL='" & modul & "'"
                .Parameters.AddWithValue("@KOD", If(kod, ""))

                Dim MyDataReader As SqlDataReader
                MyDataReader = .ExecuteReader

                If MyDataReader.Read = True Then

                    txttamam.Text = MyDataReader("TEKAKTOKMESAJ").ToString.Trim
                    AktiviteNotu = MyDataReader("TEKAKTNOT").ToString.Trim

                    ' The stored text is parsed to a Date and shown as day, month, year, weekday
                    ' name and time; a NULL leaves the box empty.
                    If Not IsDBNull(MyDataReader("TEKAKTGUNCELLEMETAR")) Then txtTamamlamaTar.Text = CType(MyDataReader("TEKAKTGUNCELLEMETAR").ToString, Date).ToString("dd.MM.yyyy dddd HH:mm:ss")
                    txtTamamlayan.Text = MyDataReader("TEKAKTGUNCELLEYEN").ToString
                    MyDataReader.Close()

                    ' Appends the user's name to the code. For example, code ABC becomes "ABC - "
                    ' plus its KULADI; with no match, the bare code remains.
                    For i = 0 To DtKullanicilar.Rows.Count - 1

                        If DtKullanicilar(i)("KULKOD").ToString = txtTamamlayan.Text Then
                            txtTamamlayan.Text += " - " + DtKullanicilar(i)("KULADI").ToString
                            Exit For
                        End If

                    Next

                End If
                MyDataReader.Close()

            End With

            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            ' Setting txttamam.Text above fires TextChanged, so the flag is cleared here to treat
            ' loaded data as saved. An exception skips this reset and is not reported.
            Bekle = False
        Catch ex As Exception
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
        End Try
    End Sub

    Private Sub txttamam_TextChanged(sender As Object, e As EventArgs) Handles txttamam.TextChanged
        Try
            Bekle = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub LabelControl1_DoubleClick(sender As Object, e As EventArgs) Handles LabelControl1.DoubleClick
        Try
            ' Replaces any typed text; the resulting TextChanged marks the form as unsaved.
            txttamam.Text = AktiviteNotu.Trim
        Catch ex As Exception

        End Try
    End Sub

End Class
