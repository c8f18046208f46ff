' ObredexComponents: the maker's shared controls, written from their callers in ZalmeRix (not a stand-in).
Imports System.IO
Imports ObredexCommon
Imports ObredexCommon.Obredex.Editors

Namespace ObredexComponents

    ''' <summary>
    ''' The documents of one folder: lists its files; Ekle copies a chosen file in, Sil deletes the
    ''' selected one, Aç (or a double-click) opens it with its program.
    ''' </summary>
    Public Class userDocument
        Inherits UserControl

        Private ReadOnly dosyalar As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True, .MultiSelect = False}
        ''' <summary>
        ''' Stays Nothing until Getir runs, so Islem ignores every action before then.
        ''' </summary>
        Private klasor As String

        Public Sub New()
            dosyalar.Columns.Add("Dosya", 300)
            dosyalar.Columns.Add("Tarih", 140)
            Dim araclar As New FlowLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True}
            ' All three buttons share one handler that passes the button's text to Islem. The text
            ' is therefore the command name, and any text other than Ekle or Sil falls through to
            ' opening the file.
            For Each b In {New Button With {.Text = "Ekle"}, New Button With {.Text = "Sil"}, New Button With {.Text = "Aç"}}
                AddHandler b.Click, AddressOf Buton_Click
                araclar.Controls.Add(b)
            Next
            AddHandler dosyalar.ItemActivate, Sub() Islem("Aç")
            Controls.Add(dosyalar)
            Controls.Add(araclar)
        End Sub

        ''' <summary>Shows the files of that folder (it must exist).</summary>
        Public Sub Getir(path As String)
            klasor = path
            dosyalar.Items.Clear()
            ' GetFiles throws when the folder is missing. Each item's Tag holds the full path that
            ' Sil and Aç use.
            For Each f In New DirectoryInfo(path).GetFiles().OrderBy(Function(x) x.Name)
                dosyalar.Items.Add(New ListViewItem({f.Name, f.LastWriteTime.ToString("g")}) With {.Tag = f.FullName})
            Next
        End Sub

        Private Sub Buton_Click(sender As Object, e As EventArgs)
            Islem(CType(sender, Button).Text)
        End Sub

        Private Sub Islem(ad As String)
            If klasor Is Nothing Then Return
            Dim msg As New Messages(Islemler.ApplicationName)
            Try
                ' MultiSelect is off, so at most one item is selected. secili is Nothing when none
                ' is.
                Dim secili = If(dosyalar.SelectedItems.Count > 0, CStr(dosyalar.SelectedItems(0).Tag), Nothing)
                Select Case ad
                    Case "Ekle"
                        Using d As New OpenFileDialog
                            If d.ShowDialog(Me) <> DialogResult.OK Then Return
                            ' The file keeps its name, and a file of the same name is overwritten
                            ' without asking.
                            File.Copy(d.FileName, System.IO.Path.Combine(klasor, System.IO.Path.GetFileName(d.FileName)), True)
                        End Using
                    Case "Sil"
                        If secili Is Nothing OrElse msg.Sor(msg.AskDelete, True) <> DialogResult.OK Then Return
                        File.Delete(secili)
                    Case Else
                        ' Opening changes nothing in the folder, so the list is not reloaded.
                        If secili IsNot Nothing Then Process.Start(secili)
                        Return
                End Select
                ' Reloads the list after Ekle or Sil.
                Getir(klasor)
            Catch ex As Exception
                ' Any failure, such as a locked file or no program for the file type, is shown and
                ' leaves the list as it was.
                msg.Hata(ex)
            End Try
        End Sub
    End Class

End Namespace
