Imports System.Data.SqlClient
Imports ObredexCommon.Islemler
Imports DevExpress.XtraEditors.Controls
Imports ObredexCommon.Obredex.Editors

Public Class FrmGorevEkle
    Dim bekle As Boolean = False
    ''' <summary>
    ''' One connection is shared by every method here; each one closes and reopens it rather than
    ''' keeping it open.
    ''' </summary>
    Dim Baglanti As New SqlConnection(Command.Connection.ConnectionString)
    Dim Msg As New Messages(ApplicationName)
    Dim Con As New ObredexCommon.Obredex.Convert
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Set after InitializeComponent, which creates the repository item. Grid values are KULKOD
        ' codes shown as KULADI names.
        RepositoryItemLookUpEdit1.DataSource = DtKullanicilar
        RepositoryItemLookUpEdit1.ValueMember = "KULKOD"
        RepositoryItemLookUpEdit1.DisplayMember = "KULADI"
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub btnKaydet_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKaydet.ItemClick,
        btnKaydetYeni.ItemClick

    End Sub

    Private Sub frm_gorev_ekle_FormClosing(sender As Object, e As FormClosingEventArgs)
        Try
            If bekle = True Then
                If Msg.Sor("Ekrandaki Bilgi Kayıt Edilmemiş." & vbNewLine &
                "Yinede Çıkmak İstediğinizden Emin misiniz ...", True) = DialogResult.OK Then
                    Me.Dispose()
                    e.Cancel = False
                Else
                    e.Cancel = True
                End If
            Else
                Me.Dispose()
                e.Cancel = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnYeni_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYeni.ItemClick
        Try
            If bekle = True Then
                If Msg.Sor("Ekrandaki Bilgi Kayıt Edilmemiş." & vbNewLine &
                "Yinede Yeni Görev Açmak İstediğinizden Eminmsiniz ...", True) = DialogResult.OK Then
                Else
                    Exit Sub
                End If

            End If
            yeni_gorev()

        Catch ex As Exception
        End Try
    End Sub
    Sub yeni_gorev()
    End Sub

    Sub eski_gorev(ByVal id As Integer)
        Try
        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub
    Private Sub txtid_EditValueChanged(sender As Object, e As EventArgs) Handles txtid.EditValueChanged
        Try
            ' For example, id " 42 " shows as "Kayıt No:42".
            Me.txtkayitno.Caption = "Kayıt No:" & Me.txtid.Text.Trim()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub txtilgili_TextChanged(sender As Object, e As EventArgs)
        Try
            bekle = True
        Catch ex As Exception
        End Try
    End Sub

    Sub gridekle()
        Try
        Catch ex As Exception
        End Try
    End Sub
    Private Sub txtilgili_ButtonClick(sender As Object, e As ButtonPressedEventArgs)
        Try
        Catch ex As Exception
        End Try
    End Sub



    Private Sub GridControl1_DoubleClick(sender As Object, e As EventArgs)

    End Sub

    Private Sub BarButtonItem8_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        Try
            ' An empty or non-numeric id makes CInt throw. The exception is swallowed, so no form
            ' opens.
            Dim frm As New FrmGorevTamam(CInt(Me.txtid.Text.Trim))
            frm.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FrmGorevEkle_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            hatirlat()
            EkipList()
        Catch ex As Exception
        End Try
    End Sub

    Sub hatirlat()
        Try
        Catch ex As Exception
        End Try
    End Sub

    Private Sub chkHatirlat_Toggled(sender As Object, e As EventArgs)
        Try
            hatirlat()
        Catch ex As Exception
        End Try
    End Sub

    Sub EkipList()
        Try
            ' Open throws on a connection that is already open, so the shared connection is closed
            ' first.
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            Baglanti.Open()
            Dim cmd As New SqlCommand
            cmd.Connection = Baglanti

            ' TEKAKTEKIP holds one row per team member, so grouping lists each team once. Only
            ' teams whose EKIPSATKOD is the current user are listed.
            cmd.CommandText = "SELECT EKIPACIKLAMA,EKIPFISID FROM TEKAKTEKIP WHERE EKIPSATKOD=@kulkod
GROUP BY EKIPACIKLAMA,EKIPFISID ORDER BY EKIPACIKLAMA"
            ' A Nothing KulKod is sent as an empty string, which matches only rows with an empty
            ' EKIPSATKOD.
            cmd.Parameters.AddWithValue("@kulkod", If(KulKod, ""))

            Dim ad As New SqlDataAdapter(cmd)
            Dim tablo As New DataTable
            ad.Fill(tablo)

            ' The connection is closed here because Fill leaves a connection open when it was
            ' already open.
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            txtEkip.Properties.DataSource = tablo
            txtEkip.Properties.ValueMember = "EKIPFISID"
            txtEkip.Properties.DisplayMember = "EKIPACIKLAMA"
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    Private Sub txtEkip_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        Try
            ' Index 2 is the third button (Right) in the designer's list Combo, Undo, Right.
            ' Reordering those buttons changes which one opens the team form.
            If e.Button.Index = 2 Then
                Dim frm As New FrmIlgiliEkip(True)
                If frm.ShowDialog() = DialogResult.OK Then
                    Me.EkipList()

                End If
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Copies every member of the picked team into GridView1, once each. Members missing from
    ''' TKULDETAY are skipped, with one message per missing member.
    ''' </summary>
    Private Sub txtEkip_EditValueChanged(sender As Object, e As EventArgs)
        Try
            If Me.txtEkip.EditValue IsNot Nothing Then
                If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
                Baglanti.Open()
                Dim cmd As New SqlCommand
                cmd.Connection = Baglanti
                cmd.CommandText = "select * from TEKAKTEKIP WITH(NOLOCK) WHERE EKIPFISID=@fisid ORDER BY EKIPKULKOD"
                cmd.Parameters.AddWithValue("@fisid", Me.txtEkip.EditValue.ToString)
                Dim ad As New SqlDataAdapter(cmd)
                Dim dt As New DataTable
                ad.Fill(dt)
                For v As Integer = 0 To dt.Rows.Count - 1
                    ' The database name is concatenated in because SQL parameters cannot stand for
                    ' object names; only the user code is parameterised.
                    cmd.CommandText = "SELECT KULKOD,KULADI FROM " & MasterName & "..TKULDETAY WITH(NOLOCK) WHERE KULKOD=@kulkod"
                    ' The same command is reused for each member, so the previous parameters must
                    ' go before @kulkod is added again.
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@kulkod", dt(v).Item("EKIPKULKOD").ToString().Trim)
                    Dim rtr As SqlDataReader
                    rtr = cmd.ExecuteReader
                    If rtr.Read Then
                        ' A connection allows one open reader at a time, so it is closed before
                        ' the next ExecuteReader in the loop.
                        rtr.Close()
                        Dim sat As Integer = 0
                        ' sat stays 0 only when no existing row has this member in ILGILI; the
                        ' scan stops at the first match.
                        For s As Integer = 0 To Me.GridView1.DataRowCount - 1
                            If Me.GridView1.GetRowCellValue(s, "ILGILI").ToString.Trim = dt(v).Item("EKIPKULKOD").ToString.Trim Then
                                sat = sat + 1
                                Exit For
                            End If
                        Next
                        If sat = 0 Then

                            Me.GridView1.AddNewRow()
                            Me.GridView1.SetFocusedRowCellValue("ILGILI", dt(v).Item("EKIPKULKOD").ToString.Trim)
                            GridView1.RefreshRow(GridView1.FocusedRowHandle)
                            GridView1.RefreshRowCell(GridView1.FocusedRowHandle, GridView1.FocusedColumn)
                            GridView1.RefreshData()
                            GridView1.FocusedRowHandle = 0
                        End If
                        rtr.Close()
                    Else
                        rtr.Close()
                        Msg.Mesaj("Seçmiş Olduğunuz İlgili Listede Kayıtlı Değil ...", True)
                    End If
                Next
                ' Clearing the lookup lets the same team be picked again later. The change it
                ' raises re-enters this handler and is skipped by the Nothing check.
                Me.txtEkip.EditValue = Nothing

                If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            End If

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub RepositoryItemButtonEdit1_ButtonClick(sender As Object, e As ButtonPressedEventArgs)
        Try
            Me.GridView1.DeleteRow(Me.GridView1.FocusedRowHandle)

        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnKapat_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKapat.ItemClick
        Try
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnListe_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnListe.ItemClick
        Try
            If bekle = True Then
                If Msg.Sor(Msg.AskAdd, True) = DialogResult.OK Then

                Else
                    Exit Sub
                End If

            End If
            Dim frm As New FrmListGorev(True)
            If frm.ShowDialog() = DialogResult.OK Then
                ' Only the first selected row is used.
                Me.eski_gorev(CInt(frm.Iresult.Item(0).GorevKod))
            End If

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub GridView1_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs)
        Try
            bekle = True

        Catch ex As Exception
        End Try
    End Sub

    Private Sub GridView1_RowDeleted(sender As Object, e As DevExpress.Data.RowDeletedEventArgs)
        Try
            bekle = True

        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnSil_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSil.ItemClick
        Try
            Dim yet As String = ""
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            Baglanti.Open()
            Dim cmd As New SqlCommand
            cmd.Connection = Baglanti

            cmd.CommandText = "select TOP 1 EKLEYEN,TAMAMLANDI from TGOREV where ID=@id"
            cmd.Parameters.AddWithValue("@id", Me.txtid.Text.Trim)
            Dim rtr As SqlDataReader = cmd.ExecuteReader

            If rtr.Read Then
                ' Only the user stored in EKLEYEN passes. When no row matches the id, nothing is
                ' shown.
                If rtr.Item("EKLEYEN").ToString.Trim = KulKod Then
                Else
                    If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
                    Msg.Mesaj("Size Ait Olmayan Görevi Silemezsiniz ...", True)
                    Exit Sub
                End If
                rtr.Close()
            End If

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub txtaciklama_TextChanged(sender As Object, e As EventArgs) Handles txtaciklama.TextChanged, txtBaslaSaat.TextChanged, txtBitisSaat.TextChanged
        Try
            bekle = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Focus set in Load does not stick because the form is not yet visible; Shown runs after it
    ''' is.
    ''' </summary>
    Private Sub FrmGorevEkle_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            Me.txtoncelik.Focus()
        Catch ex As Exception
        End Try
    End Sub
End Class
