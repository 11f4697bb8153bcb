''' <summary>
''' A small always-on-top form that docks itself into the strip the primary screen's working area
''' leaves free. Timer1 moves and sizes it on every tick, following wherever that strip lies. Timer2
''' keeps reasserting TopMost. Clicking the picture shows Form1, and the context menu shows Form2 or
''' exits.
''' </summary>
Public Class FrmStartButton

    Private Sub FrmStartButton_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Timer1.Start()
        Timer2.Start()
        Me.TopMost = True
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' A working area that starts right of zero leaves a band on the left edge, so the form
        ' sits at the top-left corner.
        If System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.X >= 1 AndAlso System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Y = 0 Then
            Me.Left = 0
            Me.Top = 0
        ElseIf System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.X = 0 AndAlso System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Y = 0 Then
            ' Full-width working area: the form sits 38 pixels above the bottom edge, e.g. 1080 -
            ' 38 = 1042, and is 52 wide.
            If System.Windows.Forms.SystemInformation.PrimaryMonitorSize.Width = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width Then
                Me.Left = 0
                Me.Top = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - 38
                Me.Width = 52
            ElseIf System.Windows.Forms.SystemInformation.PrimaryMonitorSize.Width < System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width Then
            Else
                ' Narrower working area with no offset leaves a band on the right, e.g. 1920 -
                ' 1860 = 60 wide starting at x 1860.
                Me.Width = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width
                Me.Height = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height
                Me.Left = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width
                Me.Top = 0
            End If
        ElseIf System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.X = 0 AndAlso System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Y >= 1 Then
            Me.Left = 0
            Me.Top = 0
        End If

    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Form1.Show()

    End Sub

    Private Sub PictureBox1_MouseEnter(sender As Object, e As EventArgs) Handles PictureBox1.MouseEnter
        Me.TopMost = True

    End Sub

    Private Sub PictureBox1_MouseHover(sender As Object, e As EventArgs) Handles PictureBox1.MouseHover

    End Sub

    Private Sub PictureBox1_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox1.MouseLeave

    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        ' Reasserted on every tick so the form stays above windows that later come to the front.
        Me.TopMost = True

    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        Form2.Show()

    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        ' End stops the process at once without the usual closing events, so the tray icon is
        ' hidden first.
        NotifyIcon1.Visible = False
        End
    End Sub

End Class
