Imports ObredexCommon
Imports ObredexCommon.Obredex.Enums

Partial Public Class FrmAktivite
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    ''' <summary>
    ''' Fills the form's pick lists and header for the current modul, then loads the history through
    ''' getir. It reads modul, teklifrefno and Kod, so those must be set before it runs. Items are
    ''' only ever added here and never cleared, so a second call would duplicate the type list and
    ''' the secDurum items.
    ''' </summary>
    Public Sub Parametreler()
        ' Any exception that escapes a branch jumps to the outer Catch. getir, the grid setup and
        ' the image assignment at the end are then skipped, and the type items keep whatever icons
        ' they had before.
        Try
            ' The order of these eight images fixes their indices, 0 to 7. The ImageIndex
            ' constants used below depend on it: 0 Telefon, 1 Ziyaret, 2 Not, 4 Close for
            ' "Kaybedildi", 5 connected for "Kazanıldı", 7 MailGiden. Inserting or reordering an
            ' image here changes the icon of every fixed item.
            Dim resimler As New DevExpress.Utils.ImageCollection()
            resimler.ImageSize = New System.Drawing.Size(24, 24)
            resimler.AddImage(My.Resources.Resources.Telefon24)
            resimler.AddImage(My.Resources.Resources.Ziyaret24)
            resimler.AddImage(My.Resources.Resources.Not24)
            resimler.AddImage(My.Resources.Resources.Mail24)
            resimler.AddImage(My.Resources.Resources.Close24)
            resimler.AddImage(My.Resources.Resources.connected24)
            resimler.AddImage(My.Resources.Resources.MailGelen24)
            resimler.AddImage(My.Resources.Resources.MailGiden24)

            ' The blank first entry has no image (-1) and an empty value, so the combo can show
            ' "no activity type".
            txtAktiviteTipi.Properties.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() With {.ImageIndex = -1, .Description = "", .Value = ""})

            ' The user list is read from the master database named by Islemler.MasterName. This
            ' same Cmd is reused by every branch below and is passed to ManageAktivite.
            Dim Cmd As New SqlClient.SqlCommand("select KULKOD,KULADI FROM " & Islemler.MasterName & "..TKULDETAY ORDER BY KULADI", Baglanti)
            ' The user lookup is filled before the branch on modul, so both user columns resolve
            ' names whatever module the form was opened for.
            RepositoryItemLookUpEdit1.DataSource = Obredex.Data.DataFill.Datatable(Cmd)
            RepositoryItemLookUpEdit1.ValueMember = "KULKOD"
            RepositoryItemLookUpEdit1.DisplayMember = "KULADI"

            ' Both grid columns share one lookup. A stored KULKOD is shown as the user's KULADI in
            ' either column.
            GridColumn8.ColumnEdit = RepositoryItemLookUpEdit1
            GridColumn9.ColumnEdit = RepositoryItemLookUpEdit1
            ' Only one branch runs, and the first match wins. A modul that matches no branch gets
            ' only the blank type item, keeps its title and leaves the name box untouched.
            If modul = Moduller.Teklif Or modul = Moduller.ServisTeklif Then
                ' SqlConnection.Open throws if the connection is already open. Closing first makes
                ' the Open below work whatever state an earlier step left it in.
                If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
                Baglanti.Open()
                Cmd.Connection = Baglanti
                ' Teklif and ServisTeklif both read the customer name from TTEKFIS, keyed by the
                ' quote id held in teklifrefno.
                Cmd.CommandText = "select TEKFISCARUNVAN from TTEKFIS  WHERE TEKFISID=@ID"
                Cmd.Parameters.Clear()
                ' Concatenating with "" turns Nothing into an empty string, so the parameter
                ' always has a value. An empty id matches no row, and the name box is then cleared
                ' and hidden.
                Cmd.Parameters.AddWithValue("@ID", teklifrefno & "")
                Dim rd As SqlClient.SqlDataReader
                ' ExecuteReader needs an open connection, which the Open above guarantees on this
                ' path.
                rd = Cmd.ExecuteReader
                ' The reader is closed on both paths before the connection is closed and Cmd is
                ' used again. Only one open reader is allowed per command on this connection.
                If rd.Read Then
                    ' ToString on a DBNull gives "", so a quote whose name column is NULL still
                    ' counts as found and shows an empty but visible box.
                    txtcarunvan.Text = rd("TEKFISCARUNVAN").ToString.Trim
                    rd.Close()
                    txtcarunvan.Visible = True
                Else
                    rd.Close()
                    txtcarunvan.Text = ""
                    txtcarunvan.Visible = False
                End If
                ' Clearing the parameters here stops the @ID binding from travelling with Cmd into
                ' ManageAktivite below.
                Cmd.Parameters.Clear()
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            Me.Text = "Teklif Aktivitesi"

            ' The inner Try keeps a failed type load local. The fixed Kazanıldı and Kaybedildi
            ' items are still appended after it, and getir still runs.
            Try

                ' Each type's RESIM bytes are decoded into an icon. A missing, empty or
                ' undecodable image leaves Code at -1, so that type is listed without an icon
                ' instead of stopping the loop. If GetAktiviteTip itself throws, the error is
                ' shown and no database types are listed.
                For Each AktiviteTip As Obredex.Data.TTech.MdlAktivite.AktiviteTip In (New Obredex.Data.TTech.Manage.ManageAktivite(Cmd, Islemler.SirketName)).GetAktiviteTip()
                        ' -1 is the "no icon" index, the same value the blank first item uses.
                        Dim Code = -1

                        If AktiviteTip.RESIM IsNot Nothing AndAlso AktiviteTip.RESIM.Length > 0 Then
                            Try
                                Using ms As New System.IO.MemoryStream(AktiviteTip.RESIM)
                                    ' The decoded image is copied into a new Bitmap. An Image made
                                    ' by FromStream needs its stream kept open, and the Using
                                    ' block disposes the MemoryStream right after.
                                    Dim img As System.Drawing.Image = New System.Drawing.Bitmap(System.Drawing.Image.FromStream(ms))
                                    resimler.AddImage(img)
                                    ' The image was just appended, so its index is the last one.
                                    ' After the eight built-in icons, the first decoded type image
                                    ' gets 8, the next 9, and so on.
                                    Code = resimler.Images.Count - 1
                                End Using
                            Catch ex As Exception
                                Code = -1
                            End Try
                        End If

                        ' Description and Value are both ACIKLAMA, so the saved activity type is
                        ' this text. Later checks such as "Kazanıldı" compare against it as a
                        ' string. Two types with the same ACIKLAMA appear as two items with the
                        ' same value.
                        txtAktiviteTipi.Properties.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() With {.ImageIndex = Code, .Description = AktiviteTip.ACIKLAMA, .Value = AktiviteTip.ACIKLAMA})
                    Next
                Catch ex As Exception
                    Msg.Hata(ex)
                End Try

                ' "Kazanıldı" and "Kaybedildi" are always appended after the database types, even
                ' when loading those types failed. They use the fixed icons 5 and 4.
                txtAktiviteTipi.Properties.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() With {.ImageIndex = 5, .Description = "Kazanıldı", .Value = "Kazanıldı"})
                txtAktiviteTipi.Properties.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() With {.ImageIndex = 4, .Description = "Kaybedildi", .Value = "Kaybedildi"})

            ElseIf modul = Moduller.ObredexTeklif Then
                If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
                Baglanti.Open()
                Cmd.Connection = Baglanti
                Cmd.CommandText = "select TEKFISCARUNVAN from TMACTEKFIS WHERE TEKFISID=@ID"
                Cmd.Parameters.Clear()
                Cmd.Parameters.AddWithValue("@ID", teklifrefno & "")
                Dim rd As SqlClient.SqlDataReader
                rd = Cmd.ExecuteReader
                If rd.Read Then
                    txtcarunvan.Text = rd("TEKFISCARUNVAN").ToString.Trim
                    rd.Close()
                    txtcarunvan.Visible = True
                Else
                    rd.Close()
                    txtcarunvan.Text = ""
                    txtcarunvan.Visible = False
                End If
                Cmd.Parameters.Clear()
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            Me.Text = "Teklif Aktivitesi"

            Try

                ' Within one call only one branch runs. Decoded icons are therefore appended once,
                ' and their indices continue from 8.
                For Each AktiviteTip As Obredex.Data.TTech.MdlAktivite.AktiviteTip In (New Obredex.Data.TTech.Manage.ManageAktivite(Cmd, Islemler.SirketName)).GetAktiviteTip()
                        Dim Code = -1

                        If AktiviteTip.RESIM IsNot Nothing AndAlso AktiviteTip.RESIM.Length > 0 Then
                            Try
                                Using ms As New System.IO.MemoryStream(AktiviteTip.RESIM)
                                    Dim img As System.Drawing.Image = New System.Drawing.Bitmap(System.Drawing.Image.FromStream(ms))
                                    resimler.AddImage(img)
                                    Code = resimler.Images.Count - 1
                                End Using
                            Catch ex As Exception
                                Code = -1
                            End Try
                        End If

                        txtAktiviteTipi.Properties.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() With {.ImageIndex = Code, .Description = AktiviteTip.ACIKLAMA, .Value = AktiviteTip.ACIKLAMA})
                    Next
                Catch ex As Exception
                    Msg.Hata(ex)
                End Try

                txtAktiviteTipi.Properties.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() With {.ImageIndex = 5, .Description = "Kazanıldı", .Value = "Kazanıldı"})
                txtAktiviteTipi.Properties.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() With {.ImageIndex = 4, .Description = "Kaybedildi", .Value = "Kaybedildi"})

            ElseIf modul = 110 Then
                Me.Text = "Teklif Aktivitesi"


                txtAktiviteTipi.Properties.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() With {.ImageIndex = 2, .Description = "Not", .Value = "Not"})
                txtAktiviteTipi.Properties.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() With {.ImageIndex = 7, .Description = "E-Posta Gönderildi", .Value = "E-Posta Gönderildi"})
                txtAktiviteTipi.Properties.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() With {.ImageIndex = 0, .Description = "Telefon Görüşmesi", .Value = "Telefon Görüşmesi"})
                txtAktiviteTipi.Properties.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() With {.ImageIndex = 1, .Description = "Ziyaret", .Value = "Ziyaret"})
                txtAktiviteTipi.Properties.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() With {.ImageIndex = 4, .Description = "Kaybedildi", .Value = "Kaybedildi"})

                txtcarunvan.Visible = False
            ElseIf modul = Moduller.Satınalmateklif Then
                Me.Text = "Satınalma Teklif Aktivitesi"
                If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
                Baglanti.Open()
                Cmd.Connection = Baglanti
                ' TOP 1 keeps only the first matching purchase quote if the id is not unique.
                ' NOLOCK reads without waiting on writers' locks.
                Cmd.CommandText = "select TOP 1 SATTEKFISCARUNVAN from SATTEKFIS WITH(NOLOCK) WHERE SATTEKFISID=@ID"
                Cmd.Parameters.Clear()
                Cmd.Parameters.AddWithValue("@ID", teklifrefno & "")
                Dim mrd As SqlClient.SqlDataReader
                mrd = Cmd.ExecuteReader
                If mrd.Read Then
                    txtcarunvan.Text = mrd("SATTEKFISCARUNVAN").ToString.Trim
                    txtcarunvan.Visible = True
                    mrd.Close()
                Else
                    mrd.Close()
                    txtcarunvan.Text = ""
                    txtcarunvan.Visible = False
                End If
                Cmd.Parameters.Clear()
                If Baglanti.State = ConnectionState.Open Then Baglanti.Close()


                ' Unlike the sales-quote branches, no Kazanıldı or Kaybedildi items follow. The
                ' list holds only the blank item and the database types.
                Try
                For Each AktiviteTip As Obredex.Data.TTech.MdlAktivite.AktiviteTip In (New Obredex.Data.TTech.Manage.ManageAktivite(Cmd, Islemler.SirketName)).GetAktiviteTip()
                        Dim Code = -1

                        If AktiviteTip.RESIM IsNot Nothing AndAlso AktiviteTip.RESIM.Length > 0 Then
                            Try
                                Using ms As New System.IO.MemoryStream(AktiviteTip.RESIM)
                                    Dim img As System.Drawing.Image = New System.Drawing.Bitmap(System.Drawing.Image.FromStream(ms))
                                    resimler.AddImage(img)
                                    Code = resimler.Images.Count - 1
                                End Using
                            Catch ex As Exception
                                Code = -1
                            End Try
                        End If

                        txtAktiviteTipi.Properties.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() With {.ImageIndex = Code, .Description = AktiviteTip.ACIKLAMA, .Value = AktiviteTip.ACIKLAMA})
                    Next
                Catch ex As Exception
                    Msg.Hata(ex)
                End Try
            ElseIf modul = 1 Then

                txtAktiviteTipi.Properties.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() With {.ImageIndex = 2, .Description = "Revizyon", .Value = "Revizyon"})
                txtAktiviteTipi.Properties.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() With {.ImageIndex = 2, .Description = "Not", .Value = "Not"})


                If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
                Baglanti.Open()
                Cmd.Connection = Baglanti
                ' The whole STKKART row is read, but only STKCINSI is used. A missing code clears
                ' the text, and this branch never changes the box's visibility.
                Cmd.CommandText = "select TOP 1 * from STKKART WITH(NOLOCK) WHERE STKKOD=@KOD"
                Cmd.Parameters.Clear()
                Cmd.Parameters.AddWithValue("@KOD", Kod & "")
                Dim rd72 As SqlClient.SqlDataReader
                rd72 = Cmd.ExecuteReader
                If rd72.Read Then
                    txtcarunvan.Text = rd72("STKCINSI").ToString.Trim
                    rd72.Close()
                Else
                    rd72.Close()
                    txtcarunvan.Text = ""
                End If
                Cmd.Parameters.Clear()
                If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            ElseIf modul = Moduller.Musteri_Adayi Or modul = Moduller.Cari Then
                ' Yeni_teklifduz_activite resets the entry fields and Bekle before the types are
                ' loaded. Its blank type value matches the blank item, which already exists from
                ' the top of this method.
                Yeni_teklifduz_activite()
                Me.Text = "Kart Aktivitesi"
                txtcarunvan.Visible = True

                Try

                    ' The types are loaded before the connection is reopened below. Cmd is then
                    ' reused for the name lookup with a new text and parameters.
                    For Each AktiviteTip As Obredex.Data.TTech.MdlAktivite.AktiviteTip In (New Obredex.Data.TTech.Manage.ManageAktivite(Cmd, Islemler.SirketName)).GetAktiviteTip()
                        Dim Code = -1

                        If AktiviteTip.RESIM IsNot Nothing AndAlso AktiviteTip.RESIM.Length > 0 Then
                            Try
                                Using ms As New System.IO.MemoryStream(AktiviteTip.RESIM)
                                    Dim img As System.Drawing.Image = New System.Drawing.Bitmap(System.Drawing.Image.FromStream(ms))
                                    resimler.AddImage(img)
                                    Code = resimler.Images.Count - 1
                                End Using
                            Catch ex As Exception
                                Code = -1
                            End Try
                        End If

                        txtAktiviteTipi.Properties.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() With {.ImageIndex = Code, .Description = AktiviteTip.ACIKLAMA, .Value = AktiviteTip.ACIKLAMA})
                    Next
                Catch ex As Exception
                    Msg.Hata(ex)
                End Try
                If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
                Baglanti.Open()
                Cmd.Connection = Baglanti
                Cmd.Parameters.Clear()
                ' The parameter is bound before CommandText is chosen. All three queries use @KOD,
                ' so one binding serves whichever text is set.
                Cmd.Parameters.AddWithValue("@KOD", Kod & "")
                ' The outer condition admits only Musteri_Adayi and Cari, so one of these texts is
                ' always set before ExecuteReader runs.
                If modul = Moduller.Musteri_Adayi Then
                    ' Every variant aliases its name column to CARUNVAN, so the single read below
                    ' works for supplier and customer cards alike.
                    Cmd.CommandText = "select TOP 1 SATUNVAN AS CARUNVAN from SATKART WITH(NOLOCK) WHERE SATKOD=@KOD"
                ElseIf modul = Moduller.Cari Then

                    If Islemler.Uygulama = Obredex.Enums.Uygulama.Casablanca Then
                        ' dbo.TRK is applied to CARI_KOD in the WHERE, so @KOD is compared with
                        ' its result rather than with the stored code.
                        Cmd.CommandText = "select TOP 1 dbo.TRK(CARI_ISIM) AS CARUNVAN from TBLCASABIT WITH(NOLOCK) WHERE dbo.TRK(CARI_KOD)=@KOD"
                    Else
                        Cmd.CommandText = "select TOP 1 CARUNVAN AS CARUNVAN from CARKART WITH(NOLOCK) WHERE CARKOD=@KOD"
                    End If

                End If

                Dim rd1 As SqlClient.SqlDataReader
                rd1 = Cmd.ExecuteReader
                If rd1.Read Then
                    txtcarunvan.Text = rd1("CARUNVAN").ToString.Trim
                Else
                    ' A missing card clears the name, but the box stays visible because the branch
                    ' already set Visible to True.
                    txtcarunvan.Text = ""
                End If
                ' A single Close after the If covers both the found and the not-found case.
                rd1.Close()
                If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            ElseIf modul = 122 Then
                ' This branch runs no query and loads no database types. The name box is emptied
                ' and hidden before Kod picks the fixed list.
                txtcarunvan.Text = ""
                txtcarunvan.Visible = False

                ' Kod picks the list: 1 calibration, 2 maintenance, 3 quality with only a title
                ' and no items. Any other value adds nothing and leaves the title unchanged.
                Select Case Kod.ToString
                    Case 1
                        Me.Text = "Kalibrasyon Aktivitesi"

                        txtAktiviteTipi.Properties.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() With {.ImageIndex = -1, .Description = "Uygun", .Value = "Uygun"})
                        txtAktiviteTipi.Properties.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() With {.ImageIndex = -1, .Description = "Red", .Value = "Red"})
                        txtAktiviteTipi.Properties.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() With {.ImageIndex = -1, .Description = "Sınırlı Kabul", .Value = "Sınırlı Kabul"})
                        txtAktiviteTipi.Properties.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() With {.ImageIndex = -1, .Description = "Tamir", .Value = "Tamir"})

                    Case 2
                        Me.Text = "Bakım Aktivitesi"

                        txtAktiviteTipi.Properties.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() With {.ImageIndex = -1, .Description = "Uygun", .Value = "Uygun"})
                        txtAktiviteTipi.Properties.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() With {.ImageIndex = -1, .Description = "Hurda", .Value = "Hurda"})
                        txtAktiviteTipi.Properties.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() With {.ImageIndex = -1, .Description = "Satıldı", .Value = "Satıldı"})
                        txtAktiviteTipi.Properties.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() With {.ImageIndex = -1, .Description = "Tamir", .Value = "Tamir"})
                    ' Kod 3 sets only the title, so the type list keeps just the blank item.
                    Case 3
                        Me.Text = "Kalite Döf Aktivitesi"

                End Select
            ElseIf modul = Moduller.Servis Then

                If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
                Baglanti.Open()
                Cmd.Connection = Baglanti
                ' The name comes from TSERVIS, keyed by SERID, using teklifrefno as the id, as in
                ' the quote branches.
                Cmd.CommandText = "select SERCARUNVAN from TSERVIS WHERE TSERVIS.SERID=@ID"
                Cmd.Parameters.Clear()
                Cmd.Parameters.AddWithValue("@ID", teklifrefno & "")
                Dim rd2 As SqlClient.SqlDataReader
                rd2 = Cmd.ExecuteReader
                If rd2.Read Then
                    txtcarunvan.Text = rd2("SERCARUNVAN").ToString.Trim
                    rd2.Close()
                    txtcarunvan.Visible = True
                Else
                    rd2.Close()
                    txtcarunvan.Text = ""
                    txtcarunvan.Visible = False
                End If
                Cmd.Parameters.Clear()
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            ' The title is set after the lookup, so an exception in the query leaves the previous
            ' title.
            Me.Text = "Servis Aktivitesi"

            Try

                For Each AktiviteTip As Obredex.Data.TTech.MdlAktivite.AktiviteTip In (New Obredex.Data.TTech.Manage.ManageAktivite(Cmd, Islemler.SirketName)).GetAktiviteTip()
                        Dim Code = -1

                        If AktiviteTip.RESIM IsNot Nothing AndAlso AktiviteTip.RESIM.Length > 0 Then
                            Try
                                Using ms As New System.IO.MemoryStream(AktiviteTip.RESIM)
                                    Dim img As System.Drawing.Image = New System.Drawing.Bitmap(System.Drawing.Image.FromStream(ms))
                                    resimler.AddImage(img)
                                    Code = resimler.Images.Count - 1
                                End Using
                            Catch ex As Exception
                                Code = -1
                            End Try
                        End If

                        txtAktiviteTipi.Properties.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() With {.ImageIndex = Code, .Description = AktiviteTip.ACIKLAMA, .Value = AktiviteTip.ACIKLAMA})
                    Next
                Catch ex As Exception
                    Msg.Hata(ex)
                End Try

            ElseIf modul = 17 Then

                If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
                Baglanti.Open()
                Cmd.Connection = Baglanti
                ' Orders are keyed by SIPFISREFNO, again read from teklifrefno. The database types
                ' are listed without the fixed Kazanıldı and Kaybedildi items.
                Cmd.CommandText = "select SIPFISCARUNVAN from SIPFIS  WHERE SIPFISREFNO=@ID"
                Cmd.Parameters.Clear()
                Cmd.Parameters.AddWithValue("@ID", teklifrefno & "")
                Dim rd6 As SqlClient.SqlDataReader
                rd6 = Cmd.ExecuteReader
                If rd6.Read Then
                    txtcarunvan.Text = rd6("SIPFISCARUNVAN").ToString.Trim
                    rd6.Close()
                    txtcarunvan.Visible = True
                Else
                    rd6.Close()
                    txtcarunvan.Text = ""
                    txtcarunvan.Visible = False
                End If
                Cmd.Parameters.Clear()
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            Me.Text = "Sipariş Aktivitesi"

            Try

                    For Each AktiviteTip As Obredex.Data.TTech.MdlAktivite.AktiviteTip In (New Obredex.Data.TTech.Manage.ManageAktivite(Cmd, Islemler.SirketName)).GetAktiviteTip()
                        Dim Code = -1

                        If AktiviteTip.RESIM IsNot Nothing AndAlso AktiviteTip.RESIM.Length > 0 Then
                            Try
                                Using ms As New System.IO.MemoryStream(AktiviteTip.RESIM)
                                    Dim img As System.Drawing.Image = New System.Drawing.Bitmap(System.Drawing.Image.FromStream(ms))
                                    resimler.AddImage(img)
                                    Code = resimler.Images.Count - 1
                                End Using
                            Catch ex As Exception
                                Code = -1
                            End Try
                        End If

                        txtAktiviteTipi.Properties.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() With {.ImageIndex = Code, .Description = AktiviteTip.ACIKLAMA, .Value = AktiviteTip.ACIKLAMA})
                    Next
                Catch ex As Exception
                    Msg.Hata(ex)
                End Try
            End If
            ' getir reloads the activity history grid. It runs only after a branch has completed
            ' without an exception escaping.
            getir()


            Dim _myTFONGRID = New Obredex.Views.Grid(GridView2)
            _myTFONGRID.Indicator(50)

            ' The images are assigned only after every branch has appended its database icons. The
            ' indices stored in the items therefore point into the finished collection.
            Me.secDurum.LargeImages = resimler
            ' The editor and secDurum get the collection only now, after any decoded icons have
            ' been appended. An index stored earlier in an item is then valid in both controls.
            txtAktiviteTipi.Properties.LargeImages = resimler
            ' secDurum gets the same item list as txtAktiviteTipi, including the blank first item.
            ' Both controls share one image collection, so the indices match in both.
            Me.secDurum.Items.AddRange(Me.txtAktiviteTipi.Properties.Items)

            ' This icon is set on every path that reaches here, including branches that hid the
            ' name box.
            txtcarunvan.ImageOptions.Image = My.Resources.Resources.musteri16
        Catch ex As Exception
            ' A branch can fail while the shared connection is still open. Closing it first leaves
            ' the next Open elsewhere free to succeed before the error is shown.
            If Baglanti.State = ConnectionState.Open Then Baglanti.Close()
            Msg.Hata(ex)
        End Try
    End Sub
End Class
