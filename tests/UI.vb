Imports System.Reflection

' Windows Forms wants one thread: the tests run one at a time, on xunit's one worker thread.
<Assembly: CollectionBehavior(DisableTestParallelization:=True, MaxParallelThreads:=1)>

Friend Module UI

    ''' <summary>Pumps the message loop for a while, so that the forms' timers tick.</summary>
    Sub Pump(milliseconds As Integer)
        Dim until As Date = Date.Now.AddMilliseconds(milliseconds)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop While Date.Now < until
    End Sub

    ''' <summary>Raises a control's event as Windows Forms does, through its protected On... method.</summary>
    Sub Raise(target As Control, eventName As String)
        Dim raiser As MethodInfo = target.GetType().GetMethod("On" & eventName, BindingFlags.Instance Or BindingFlags.NonPublic)
        raiser.Invoke(target, New Object() {EventArgs.Empty})
    End Sub

    ReadOnly Property ScreenHeight As Integer
        Get
            Return Screen.PrimaryScreen.Bounds.Height
        End Get
    End Property

End Module

''' <summary>Closes the forms that a test opened, so that the next test starts from new default instances.</summary>
Public MustInherit Class FormsTest
    Implements IDisposable

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        For Each opened As Form In Application.OpenForms.Cast(Of Form)().ToList()
            opened.Close()
        Next
    End Sub

End Class
