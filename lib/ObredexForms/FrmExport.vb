' ObredexForms: the maker's shared forms, written from their callers in ZalmeRix (not a stand-in).
Imports DevExpress.XtraGrid.Views.Grid
Imports ObredexCommon
Imports ObredexCommon.Obredex.Editors

Namespace ObredexForms

    ''' <summary>Saves a grid view's rows to an .xls file the user picks.</summary>
    Public Class FrmExport
        Inherits Form

        Private ReadOnly view As GridView
        Private ReadOnly baslik As String

        Public Sub New(view As GridView, title As String)
            Me.view = view
            ' The title also becomes the default file name; for example, "Liste" gives
            ' "Liste.xls".
            baslik = title
            Text = "Dışa Aktar - " & title
            FormBorderStyle = FormBorderStyle.FixedDialog
            StartPosition = FormStartPosition.CenterParent
            ClientSize = New Size(320, 90)
            Dim btnKaydet As New Button With {.Text = "Excel (.xls) Kaydet", .Location = New Point(20, 30), .Width = 160}
            Dim kapat As New Button With {.Text = "Kapat", .Location = New Point(200, 30), .DialogResult = DialogResult.Cancel}
            AddHandler btnKaydet.Click, Sub() Kaydet()
            Controls.AddRange({btnKaydet, kapat})
            CancelButton = kapat
        End Sub

        Private Sub Kaydet()
            Dim msg As New Messages(Islemler.ApplicationName)
            Try
                Using d As New SaveFileDialog With {.Filter = "Excel (*.xls)|*.xls", .FileName = baslik & ".xls"}
                    ' Cancelling the dialog leaves this form open with no message.
                    If d.ShowDialog(Me) <> DialogResult.OK Then Return
                    view.ExportToXls(d.FileName)
                End Using
                ' The confirmation and the OK result come only after the export has returned. An
                ' exception skips both, and the form stays open.
                msg.Mesaj("Dosya kaydedildi.", False)
                DialogResult = DialogResult.OK
                Close()
            Catch ex As Exception
                msg.Hata(ex)
            End Try
        End Sub
    End Class

End Namespace
