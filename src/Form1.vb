Public Class Form1
    Private Sub Form1_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        ' Both windows are only hidden, not closed, so a later Show brings them back with their
        ' state intact.
        Me.Hide()
        frmclock.Hide()
    End Sub
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Timer1 has no Interval set, so it ticks at the default 100 ms and keeps re-placing the
        ' panel for as long as the form lives.
        Timer1.Start()
        frmclock.Show()

    End Sub
    Public Sub RelocateWindow()
        Dim ScreenInstances() As Screen = Screen.AllScreens
        Dim TotalMonitors As Integer = ScreenInstances.Length
        ' Only the single-monitor case is handled; with two or more screens this method changes
        ' nothing.
        If TotalMonitors = 1 Then
            Me.Width = 126
            Me.Height = Screen.PrimaryScreen.Bounds.Height
            ' Any tick branch that sets Top overwrites this fixed 399.
            Me.Top = 399
            Me.TopMost = True
            Exit Sub
        End If

    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        'opens a prog called start menu. this may or may not be obvious
        Try
            ' The relative path resolves against the current directory; a failure to start is
            ' shown in a message.
            System.Diagnostics.Process.Start("Resource Files\startmenu.exe")
        Catch ex As Exception
            '^this also could be used to open anything (could open a notepad menu when clicking a text icon, you know what i meen)
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Enter and Hover both set the hover image, and only MouseLeave restores the normal one.
    ''' </summary>
    Private Sub PictureBox1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseEnter
        Me.PictureBox1.Image = My.Resources.start_hover
    End Sub

    Private Sub PictureBox1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseHover
        Me.PictureBox1.Image = My.Resources.start_hover
    End Sub

    Private Sub PictureBox1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseLeave
        Me.PictureBox1.Image = My.Resources.start_normal
    End Sub

    ''' <summary>
    ''' The search button has no action, so clicking it does nothing.
    ''' </summary>
    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
    End Sub

    Private Sub PictureBox2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.MouseEnter
        Me.PictureBox2.Image = My.Resources.search_hover
    End Sub
    Private Sub PictureBox2_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.MouseHover
        Me.PictureBox2.Image = My.Resources.search_hover
    End Sub

    Private Sub PictureBox2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.MouseLeave
        Me.PictureBox2.Image = My.Resources.search_normal
    End Sub
    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        Try
            System.Diagnostics.Process.Start("outlook.exe")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub PictureBox3_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.MouseEnter
        Me.PictureBox3.Image = My.Resources.share_hover
    End Sub

    Private Sub PictureBox3_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.MouseHover
        Me.PictureBox3.Image = My.Resources.share_hover
    End Sub

    Private Sub PictureBox3_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.MouseLeave
        Me.PictureBox3.Image = My.Resources.share_normal
    End Sub

    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        Try
            System.Diagnostics.Process.Start("devmgmt.msc")

        Catch ex As Exception

        End Try

    End Sub

    Private Sub PictureBox4_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.MouseEnter
        Me.PictureBox4.Image = My.Resources.devices_hover

    End Sub

    Private Sub PictureBox4_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.MouseHover
        Me.PictureBox4.Image = My.Resources.devices_hover
    End Sub

    Private Sub PictureBox4_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.MouseLeave
        Me.PictureBox4.Image = My.Resources.devices_normal
    End Sub
    Private Sub Form1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        ' TopMost is set again whenever the mouse enters the form.
        Me.TopMost = True
    End Sub

    Private Sub PictureBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        System.Diagnostics.Process.Start("control.exe")
    End Sub

    Private Sub PictureBox5_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.MouseEnter
        Me.PictureBox5.Image = My.Resources.settings_hover
    End Sub

    Private Sub PictureBox5_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.MouseHover
        Me.PictureBox5.Image = My.Resources.settings_hover
    End Sub

    Private Sub PictureBox5_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.MouseLeave
        Me.PictureBox5.Image = My.Resources.settings_normal
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Form2.Show()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        'Working area starts right of x=0 at the top: the taskbar is on the left
        If Screen.PrimaryScreen.WorkingArea.X >= 1 Then
            ' X of 1 or more with Y at 0 means the taskbar is on the left, and the panel goes to
            ' the screen's top-left corner.
            If Screen.PrimaryScreen.WorkingArea.Y = 0 Then
                Me.Left = 0
                Me.Top = 0

            End If
        End If
        'If the x of the working area of the primary screen is 0, then...
        If Screen.PrimaryScreen.WorkingArea.X = 0 Then

            'If the working area's Y location is also 0...
            If Screen.PrimaryScreen.WorkingArea.Y = 0 Then
                'The taskbar is not on the left or at the top of the screen.

                'Now we can detect the size on the monitor to see if the working area is the full width of the monitor.
                If SystemInformation.PrimaryMonitorSize.Width = Screen.PrimaryScreen.WorkingArea.Width Then
                    'Full width working area: the taskbar is at the bottom.

                    Me.Left = 0
                    ' This leaves 200 pixels below the panel; on a 768-high screen Top becomes
                    ' 568.
                    Me.Top = Screen.PrimaryScreen.Bounds.Height - 200

                    Me.Width = 126
                    'For all you reading, this a step by step taskbar detection, using the actual workingarea
                    '(not including the taskbar)
                    'To determine where the taskbar is at, what size it is, if it's the default size or changed size
                    'We can detect the size of the primary screen, and the taskbar.

                    ' some screen sizes may have a full width of 1366x768, depending upon the resolution. if a user selects 1366x768 at 60hz, he gets 1366x768, at 75Hz he may get 1360x768.

                    'Now, time to do the same thing for vertical taskbars!
                ElseIf SystemInformation.PrimaryMonitorSize.Width >= Screen.PrimaryScreen.WorkingArea.Width Then

                    'The working area is narrower than the monitor: the taskbar is on the right.
                    Me.Width = Screen.PrimaryScreen.Bounds.Width - Screen.PrimaryScreen.WorkingArea.Width

                    ' Here the height follows the working area, not the fixed 203 client height.
                    Me.Height = Screen.PrimaryScreen.WorkingArea.Height

                    ' The panel starts where the working area ends, so it covers the taskbar
                    ' strip; at 1366 bounds and 1306 working width it is 60 wide at Left 1306.
                    Me.Left = Screen.PrimaryScreen.WorkingArea.Width
                    Me.Top = 0
                End If

            End If
            'The working area starts below y=0: the taskbar is at the top
            If Screen.PrimaryScreen.WorkingArea.X = 0 Then
                ' This sits inside the X = 0 block, so a top taskbar is matched only when it spans
                ' from the left edge.
                If Screen.PrimaryScreen.WorkingArea.Y >= 1 Then
                    Me.Left = 0
                    Me.Top = 0

                End If
            End If
        End If
    End Sub

    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    End Sub

    Public Sub FadeIn()
        Dim i As Double = 0

        ' This runs on the UI thread and blocks it for about 12 steps of 50 ms; Refresh forces
        ' each repaint because no messages are pumped meanwhile.
        Do
            Me.Opacity = i
            Me.Refresh()
            System.Threading.Thread.Sleep(50)
            i = i + 0.1
        Loop While i <= 1.1

    End Sub
    ''' <summary>
    ''' This mirrors FadeIn, stepping down from 1.1 by 0.1 and blocking the same way.
    ''' </summary>
    Public Sub FadeOut()
        Dim i As Double = 1.1

        Do
            Me.Opacity = i
            Me.Refresh()
            System.Threading.Thread.Sleep(50)
            i = i - 0.1
        Loop While i >= 0

    End Sub
End Class
