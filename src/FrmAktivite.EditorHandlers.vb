' Handlers that keep the activity form in step with its editors: choosing a team adds its members
' to GridView1, the sequence number in txtsirano switches the document panel and reloads the
' activity notes, and Kopyala turns the loaded activity into a blank new entry. Kod, teklifrefno,
' modul and txtsirano are the shared keys that the notes dialog and UserAktiviteAciklama1.Getir
' both receive. The connection Baglanti is closed and reopened before each query batch, so each
' handler starts on a fresh connection.
Imports ObredexCommon.Obredex.Editors
Imports System.Data.SqlClient
Imports ObredexCommon.Obredex.Mesajlar
Imports ObredexCommon.Islemler
Imports ObredexCommon.Obredex.Enums
Imports ObredexForms
Imports ObredexCariForms
Imports ObredexStokForms
Imports ObredexServicesForms
Imports ObredexMacTeklif
Imports DevExpress.XtraEditors
Imports ObredexSatinAlmaForms

Partial Public Class FrmAktivite
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm


    ''' <summary>
    ''' Adds each member of the chosen team to the grid once, skipping codes already in column
    ''' TEKAKTILGSATKOD; for example, with members A and B and a grid already holding A, only B is
    ''' added.
    ''' </summary>
    Private Sub txtEkip_EditValueChanged(sender As Object, e As EventArgs) Handles txtEkip.EditValueChanged
        Try
            If txtEkip.EditValue IsNot Nothing Then
                If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
                Baglanti.Open()
                Dim CMD As New SqlCommand
                CMD.Connection = Baglanti
                CMD.CommandText = "select * from TEKAKTEKIP WHERE EKIPFISID=@EKIPFISID ORDER BY EKIPKULKOD"
                CMD.Parameters.AddWithValue("@EKIPFISID", txtEkip.EditValue.ToString)
                Dim da As SqlDataAdapter = New SqlDataAdapter(CMD)
                Dim dt As DataTable = New DataTable()
                da.Fill(dt)

                ' The same command object is reused, so its parameters are cleared before each
                ' member lookup.
                For i As Integer = 0 To dt.Rows.Count - 1
                    CMD.Parameters.Clear()
                    CMD.CommandText = "SELECT KULKOD FROM " & MasterName & "..TKULDETAY WITH(NOLOCK) WHERE KULKOD=@KULKOD"
                    CMD.Parameters.AddWithValue("@KULKOD", dt.Rows(i).Item("EKIPKULKOD").ToString.Trim)
                    Dim dr As SqlDataReader
                    dr = CMD.ExecuteReader
                    ' A member is added only if its code exists in TKULDETAY; otherwise a message
                    ' is shown for that member and the loop moves on.
                    If dr.Read() Then
                        ' The reader is closed before the grid scan so the next ExecuteReader on
                        ' this connection can run.
                        dr.Close()
                        Dim ilicount As Integer = 0
                        ' ilicount stays 0 only when no grid row holds this code, since the scan
                        ' exits at the first match.
                        For ii As Integer = 0 To GridView1.DataRowCount - 1
                            If GridView1.GetRowCellValue(ii, "TEKAKTILGSATKOD").ToString.Trim = dt.Rows(i).Item("EKIPKULKOD").ToString.Trim Then
                                ilicount = ilicount + 1
                                Exit For
                            End If
                        Next
                        If ilicount = 0 Then
                            GridView1.AddNewRow()
                            GridView1.SetFocusedRowCellValue("TEKAKTILGSATKOD", dt.Rows(i).Item("EKIPKULKOD").ToString.Trim)
                            GridView1.RefreshRow(GridView1.FocusedRowHandle)
                            GridView1.RefreshRowCell(GridView1.FocusedRowHandle, GridView1.FocusedColumn)
                            GridView1.RefreshData()
                            ' Focus goes back to the first row after each new row has been filled
                            ' and refreshed.
                            GridView1.FocusedRowHandle = 0
                        End If
                        dr.Close()
                    Else
                        dr.Close()
                        Msg.Mesaj("Seçmiş Olduğunuz İlgili Tabloda Kayıtlı Değil ...", True)
                    End If
                Next
                ' Clearing the editor fires this handler again, but the Nothing check at the top
                ' stops it, and the same team can be chosen again later.
                txtEkip.EditValue = vbNullString
                If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            End If

        Catch ex As Exception
            Me.Msg.Hata(ex)
        End Try
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Try
            ' An empty or non-numeric txtsirano makes CInt throw, and the empty Catch then drops
            ' the click without opening the dialog.
            Dim frm As New FrmAktiviteAciklama(Kod, teklifrefno, modul, CInt(txtsirano.Text.Trim))
            frm.yeni()
            If frm.ShowDialog() = DialogResult.OK Then
                ' The note list is reloaded only when the dialog returns OK, which it sets after a
                ' save.
                UserAktiviteAciklama1.Getir(Kod, teklifrefno, CInt(txtsirano.Text.Trim), modul)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtsirano_TextChanged(sender As Object, e As EventArgs) Handles txtsirano.TextChanged
        Try
            ' With no sequence number there is no saved activity to attach documents to, so the
            ' document panel is disabled.
            If txtsirano.Text.Trim = "" Then
                UserDocument1.Enabled = False
            Else
                UserDocument1.Enabled = True
                UserAktiviteAciklama1.Getir(Kod, teklifrefno, CInt(txtsirano.Text.Trim), modul)
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub txtsirano_EditValueChanged(sender As Object, e As EventArgs) Handles txtsirano.EditValueChanged
        Try
            txtkayitno.Caption = "Kayıt No : " & txtsirano.Text.Trim
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sil, Tamamlandı and Kopyala work only on an existing activity; Tamamlandı stays off for a
    ''' "Kazanıldı" one.
    ''' </summary>
    Private Sub txteskiaktivite_EditValueChanged(sender As Object, e As EventArgs) Handles txteskiaktivite.EditValueChanged, txteskiaktivite.TextChanged
        Try
            Dim eski As Boolean = txteskiaktivite.Text.Trim <> ""
            BarButtonItem9.Enabled = eski
            ' Appending "" turns a Nothing EditValue into an empty string before Trim.
            BarButtonItem8.Enabled = eski AndAlso (txtAktiviteTipi.EditValue & "").Trim <> "Kazanıldı"
            btnKopyala.Enabled = eski
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnKopyala_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKopyala.ItemClick
        Try
            ' teklifrefno and txtsirano are cleared so the copy is saved as a new activity;
            ' clearing txtsirano also disables the document panel through its TextChanged handler.
            teklifrefno = 0
            txtaktivetar.EditValue = Now
            txtguncellemetar.Text = ""
            txtekleyen.Text = ""
            txtguncelleyen.Text = ""
            txtaktivitenot.Text = ""
            txtsirano.Text = ""

            ' With the reminder off, its note and date editors are disabled.
            chkhatirlat.IsOn = False
            If chkhatirlat.IsOn = False Then
                txthatnot.Enabled = False
                txthattar.Enabled = False
            Else
                txthatnot.Enabled = True
                txthattar.Enabled = True
            End If

            txthatnot.Text = ""
            txthattar.EditValue = vbNullString
            txtiptalnedeni.Text = ""
            ' txtsirano is empty at this point, so the notes list is reloaded with sequence 0.
            UserAktiviteAciklama1.Getir(Kod, teklifrefno, If(txtsirano.Text.Trim = "", 0, txtsirano.Text.Trim), modul)
            chktamam.Checked = False
            ' The entry tab is selected only when it is still in the tab control.
            If XtraTabControl1.TabPages.Contains(XtraTabPage1) Then XtraTabControl1.SelectedTabPage = XtraTabPage1
            ShowActivityEntry()
            getir()
            Bekle = False
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub txtTeklifDurum_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtTeklifDurum.ButtonClick
        Try
            Dim d As New FrmListOzkod(2, Moduller.FiyatTeklifi)
            If d.ShowDialog() = DialogResult.OK Then
                ' Only the first selected result is used.
                txtTeklifDurum.Text = d.Result(0).OzKod.Trim
            End If
        Catch ex As Exception

        End Try
    End Sub



    ''' <summary>
    ''' Opens the card behind the title: the quote, the customer or lead card, or the stock card.
    ''' </summary>
    Private Sub txtcarunvan_DoubleClick(sender As Object, e As EventArgs) Handles txtcarunvan.DoubleClick, BarButtonItem10.ItemClick
        Try
            ' Both quote forms are loaded with teklifrefno through Eski before being shown; any
            ' modul value not listed here opens nothing.
            Select Case modul
                Case Moduller.Teklif, Moduller.ServisTeklif
                    Dim teklif As New ObredexTeklif.FrmTeklif
                    teklif.Eski(teklifrefno)
                    teklif.Show()
                Case Moduller.ObredexTeklif
                    Dim teklif As New ObredexMacTeklif.FrmTeklif
                    teklif.Eski(teklifrefno)
                    teklif.Show()
                Case Moduller.Cari, Moduller.Musteri_Adayi
                    Call New FrmCarKart(Kod, modul).Show()
                Case 1
                    Call New FrmStkKart(Kod).Show()
            End Select
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
End Class
