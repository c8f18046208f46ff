' ObredexCommon: the maker's shared library, written from its callers in ZalmeRix (not a stand-in).
Imports System.IO
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid

Namespace ObredexCommon.Obredex.Editors

    ''' <summary>Message boxes under the caption given.</summary>
    Public Class Messages
        ''' <summary>
        ''' Holds the caption that every box from this instance shows.
        ''' </summary>
        Private ReadOnly baslik As String

        Public Sub New(Optional caption As String = "")
            ' A Nothing caption becomes "", so MessageBox always receives a string.
            baslik = If(caption, "")
        End Sub

        ''' <summary>Warning (uyari) or information.</summary>
        Public Sub Mesaj(metin As String, uyari As Boolean)
            MessageBox.Show(metin, baslik, MessageBoxButtons.OK, If(uyari, MessageBoxIcon.Warning, MessageBoxIcon.Information))
        End Sub

        ''' <summary>OK/Cancel question; OK confirms. With uyari a warning icon and Cancel as default.</summary>
        Public Function Sor(soru As String, uyari As Boolean) As DialogResult
            ' Callers test the result against DialogResult.OK, as the delete step of userDocument
            ' does.
            Return MessageBox.Show(soru, baslik, MessageBoxButtons.OKCancel, If(uyari, MessageBoxIcon.Warning, MessageBoxIcon.Question),
                                   If(uyari, MessageBoxDefaultButton.Button2, MessageBoxDefaultButton.Button1))
        End Function

        ''' <summary>
        ''' Only ex.Message is shown, so inner exceptions and the stack trace are not displayed.
        ''' </summary>
        Public Sub Hata(ex As Exception)
            MessageBox.Show(ex.Message, baslik, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Sub

        ''' <summary>
        ''' Each instance carries the same fixed texts, which callers pass to Sor, such as AskDelete
        ''' when deleting a file.
        ''' </summary>
        Public ReadOnly Property AskAdd As String = "Ekrandaki bilgiler kayıt edilmemiş. Yine de devam etmek istiyor musunuz ?"
        Public ReadOnly Property AskNew As String = "Ekrandaki bilgiler kayıt edilmemiş. Yine de yeni kayıt açmak istiyor musunuz ?"
        Public ReadOnly Property AskClose As String = "Ekrandaki bilgiler kayıt edilmemiş. Yine de kapatmak istiyor musunuz ?"
        Public ReadOnly Property AskCloseSave As String = "Kayıt edilmeden çıkılsın mı ?"
        Public ReadOnly Property AskSave As String = "Kayıt edilsin mi ?"
        Public ReadOnly Property AskDelete As String = "Kayıt silinsin mi ?"
        Public ReadOnly Property Saved As String = "Kayıt başarıyla kaydedildi."
        Public ReadOnly Property Deleted As String = "Kayıt silindi."
    End Class

    ''' <summary>
    ''' Per-user layouts of grid views and split containers, kept as files under path\user named
    ''' form_control.xml: restored when registered, saved when the form closes.
    ''' </summary>
    Public Class SaveRestore
        Private ReadOnly klasor As String

        Public Sub New(layoutPath As String, kulKod As String)
            ' The folder is layoutPath\kulKod, with Nothing treated as "". If both are empty,
            ' layout files are written relative to the current directory.
            klasor = System.IO.Path.Combine(If(layoutPath, ""), If(kulKod, ""))
        End Sub

        ''' <summary>
        ''' Restores the saved layout now and hooks the save to the form's FormClosing. The control
        ''' must already be on its form, because when FindForm returns Nothing only the restore
        ''' happens.
        ''' </summary>
        Public Sub EventObject(nesne As Object, formName As String)
            Dim kaydet As Action, form As Form, dosya As String
            If TypeOf nesne Is GridView Then
                Dim v = CType(nesne, GridView)
                dosya = DosyaAdi(formName, v.Name)
                ' With no file yet, as on a user's first run, the designer layout stays.
                If File.Exists(dosya) Then v.RestoreLayoutFromXml(dosya)
                kaydet = Sub() v.SaveLayoutToXml(dosya)
                form = v.GridControl?.FindForm()
            ElseIf TypeOf nesne Is SplitContainerControl Then
                Dim s = CType(nesne, SplitContainerControl)
                dosya = DosyaAdi(formName, s.Name)
                Dim konum As Integer
                ' The file holds the position as plain integer text, such as "250". Unparsable
                ' text leaves the splitter where it is.
                If File.Exists(dosya) AndAlso Integer.TryParse(File.ReadAllText(dosya), konum) Then s.SplitterPosition = konum
                kaydet = Sub() File.WriteAllText(dosya, s.SplitterPosition.ToString())
                form = s.FindForm()
            Else
                ' Any other type throws before a handler is hooked.
                Throw New ArgumentException("Desteklenmeyen nesne: " & nesne?.GetType().Name)
            End If
            If form IsNot Nothing Then AddHandler form.FormClosing, Sub()
                                                                       ' The user's folder may not exist at the first save.
                                                                       ' CreateDirectory does nothing when it already
                                                                       ' exists.
                                                                       Directory.CreateDirectory(klasor)
                                                                       kaydet()
                                                                   End Sub
        End Sub

        Private Function DosyaAdi(formName As String, ad As String) As String
            ' For example, form "FrmX" and control "gridView1" give klasor\FrmX_gridView1.xml.
            Return System.IO.Path.Combine(klasor, formName & "_" & ad & ".xml")
        End Function
    End Class

End Namespace
