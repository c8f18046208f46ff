Imports System.Reflection

''' <summary>
''' Test helper: runs a step of the program and answers each modal window (a message box or another
''' form shown with ShowDialog) that opens while it runs, the way a person would.
''' </summary>
Public Class Dialogs
    ''' <summary>Texts of the message boxes that were answered, in order.</summary>
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>Forms (other than message boxes) that were shown modally, in order.</summary>
    Public ReadOnly Forms As New List(Of Form)

    ''' <summary>Answer given to message boxes (OK answers Sor with yes).</summary>
    Public Property MessageAnswer As DialogResult = DialogResult.OK
    ''' <summary>Called for each other modal form; it may fill it in and must close it (DialogResult).</summary>
    Public Property FormAnswer As Action(Of Form) = Sub(f) f.DialogResult = DialogResult.Cancel

    Public Shared Function Run(action As Action, Optional messageAnswer As DialogResult = DialogResult.OK, Optional formAnswer As Action(Of Form) = Nothing) As Dialogs
        Dim d As New Dialogs With {.MessageAnswer = messageAnswer}
        If formAnswer IsNot Nothing Then d.FormAnswer = formAnswer
        d.Watch(action)
        Return d
    End Function

    ' Mono's WindowsFormsSynchronizationContext posts every continuation to the thread that first created one, and
    ' xunit runs the tests on several threads: the forms' Await continuations go to a control of the test's own thread.
    Private NotInheritable Class TestThreadContext
        Inherits Threading.SynchronizationContext
        Private ReadOnly _control As New Control

        Public Sub New()
            Dim handle = _control.Handle ' BeginInvoke needs it
        End Sub

        Public Overrides Sub Post(d As Threading.SendOrPostCallback, state As Object)
            _control.BeginInvoke(d, state)
        End Sub

        Public Overrides Sub Send(d As Threading.SendOrPostCallback, state As Object)
            _control.Invoke(d, state)
        End Sub

        Public Overrides Function CreateCopy() As Threading.SynchronizationContext
            Return Me
        End Function
    End Class

    <ThreadStatic> Private Shared _context As TestThreadContext

    ''' <summary>Pumps messages until the condition holds (an async load ended) or 30 seconds pass.</summary>
    Public Shared Sub Bekle(kosul As Func(Of Boolean))
        Dim son = Now.AddSeconds(30)
        Do Until kosul() OrElse Now > son
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Application.DoEvents()
    End Sub

    ''' <summary>Runs a step (answering its message boxes) and waits until the grid got a new data source.</summary>
    Public Shared Function Yenile(grid As DevExpress.XtraGrid.GridControl, adim As Action) As Dialogs
        Dim eski = grid.DataSource
        Return Run(Sub()
                       adim()
                       Bekle(Function() grid.DataSource IsNot eski AndAlso grid.DataSource IsNot Nothing)
                   End Sub)
    End Function

    Public Sub Watch(action As Action)
        Dim previous = Threading.SynchronizationContext.Current
        WindowsFormsSynchronizationContext.AutoInstall = False
        If _context Is Nothing Then _context = New TestThreadContext
        Threading.SynchronizationContext.SetSynchronizationContext(_context)
        Dim handled As New HashSet(Of Form)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If Not f.Modal OrElse Not f.Visible OrElse handled.Contains(f) Then Continue For
                    handled.Add(f)
                    Dim text = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                    If text IsNot Nothing Then
                        Messages.Add(CStr(text.GetValue(f)))
                        f.DialogResult = MessageAnswer
                    Else
                        Forms.Add(f)
                        FormAnswer.Invoke(f)
                    End If
                Next
            End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Stop()
            timer.Dispose()
            Threading.SynchronizationContext.SetSynchronizationContext(previous)
        End Try
    End Sub
End Class
