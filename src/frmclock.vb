''' <summary>
''' Shows the current long time above the long date and refreshes both on every timer tick.
''' </summary>
Public Class frmclock

    Private Sub frmclock_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Fills the label at once, so it is not blank until the first tick.
        Timer1_Tick(sender, e)
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim current As Date = Now
        Label1.Text = current.ToLongTimeString() & vbCrLf & current.ToLongDateString()
    End Sub

End Class
