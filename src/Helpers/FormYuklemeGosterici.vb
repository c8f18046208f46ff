' Wraps a long operation in a Using block: construction turns on the form's wait cursor and shows
' the default wait form, and Dispose undoes both.
Imports DevExpress.XtraSplashScreen

Namespace Helpers
Public NotInheritable Class FormYuklemeGosterici
    Implements IDisposable

    Private ReadOnly _form As Form
    Private _gosterildi As Boolean

    Public Sub New(form As Form, aciklama As String)
        _form = form
        _form.UseWaitCursor = True

        Try
            SplashScreenManager.ShowDefaultWaitForm(form, True, True, "Lütfen Bekleyiniz", aciklama)
            _gosterildi = True
        Catch
            ' Display failures are ignored so work continues; the flag stops Dispose from closing
            ' a wait form this instance never opened.
            _gosterildi = False
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If _gosterildi Then

            Try
                SplashScreenManager.CloseDefaultWaitForm()
            Catch
            End Try
        End If

        If _form IsNot Nothing AndAlso Not _form.IsDisposed Then
            _form.UseWaitCursor = False
        End If
    End Sub
End Class
End Namespace
