''' <summary>
''' Drives the charms panel and the clock through their events and public methods on default form
''' instances. Where timers must run first, it pumps the message loop before checking visibility,
''' position, images and opacity. FormsTest closes every opened form after each test, so each test
''' starts from fresh default instances.
''' </summary>
Public Class CharmsPanelTests
    Inherits FormsTest

    <Fact>
    Public Sub StartButtonOpensThePanelAboveABottomTaskbarAndTheClock()
        Dim button = My.Forms.FrmStartButton
        button.Show()
        Raise(button.PictureBox1, "Click")
        ' Lets the forms' timers tick so that the panel and clock have settled before they are
        ' checked.
        Pump(300)
        Assert.True(My.Forms.Form1.Visible)
        ' On a 1080-pixel screen this expects the panel at (0, 880).
        Assert.Equal(New Point(0, ScreenHeight - 200), My.Forms.Form1.Location)
        Assert.True(My.Forms.frmclock.Visible)
    End Sub

    <Fact>
    Public Sub CharmsShowTheirHoverImageWhileTheMouseIsOverThem()
        Dim panel = My.Forms.Form1
        Dim charms = {
            (panel.PictureBox1, My.Resources.start_normal, My.Resources.start_hover),
            (panel.PictureBox2, My.Resources.search_normal, My.Resources.search_hover),
            (panel.PictureBox3, My.Resources.share_normal, My.Resources.share_hover),
            (panel.PictureBox4, My.Resources.devices_normal, My.Resources.devices_hover),
            (panel.PictureBox5, My.Resources.settings_normal, My.Resources.settings_hover)}
        For Each charm In charms
            ' Compares a single pixel, at (1,1), of the shown image with the expected one.
            Dim shows = Function(picture As Bitmap) CType(charm.Item1.Image, Bitmap).GetPixel(1, 1) = picture.GetPixel(1, 1)
            Raise(charm.Item1, "MouseEnter")
            Assert.True(shows(charm.Item3))
            Raise(charm.Item1, "MouseLeave")
            Assert.True(shows(charm.Item2))
            ' Hovering after leaving must also bring the hover image back.
            Raise(charm.Item1, "MouseHover")
            Assert.True(shows(charm.Item3))
        Next
    End Sub

    <Fact>
    Public Sub PanelAndClockAreHiddenWhenThePanelLosesFocus()
        Dim panel = My.Forms.Form1
        panel.Show()
        Pump(100)
        Raise(panel, "Deactivate")
        Assert.False(panel.Visible)
        Assert.False(My.Forms.frmclock.Visible)
        ' Hidden, not closed, so that the same default instances can be shown again.
        Assert.False(panel.IsDisposed Or My.Forms.frmclock.IsDisposed)
    End Sub

    <Fact>
    Public Sub ClockShowsTheTimeAndDateAndKeepsThemCurrent()
        My.Forms.Form1.Show()
        Dim clock = My.Forms.frmclock
        Assert.True(clock.Visible)
        ' Line one holds the long time and line two the long date, split on the CRLF the clock
        ' puts between them.
        Dim shown As String() = clock.Label1.Text.Split({vbCrLf}, StringSplitOptions.None)
        Assert.Equal(Date.Today.ToLongDateString(), shown(1))
        ' Allows three seconds on either side for the tick and the parse.
        Assert.InRange((Date.Parse(shown(0)) - Date.Now).TotalSeconds, -3, 3)
        ' Blanking the label and then pumping past a second proves that the timer fills it again.
        clock.Label1.Text = ""
        Pump(1200)
        Assert.Contains(Date.Today.ToLongDateString(), clock.Label1.Text)
    End Sub

    <Fact>
    Public Sub RelocateWindowMakesThePanelAFullHeightStripOnOneMonitor()
        Dim panel = My.Forms.Form1
        panel.TopMost = False
        panel.RelocateWindow()
        ' Expects top 399, width 126 and the full screen height, and keeps whatever left edge the
        ' panel had.
        Assert.Equal(New Rectangle(panel.Left, 399, 126, ScreenHeight), panel.Bounds)
        Assert.True(panel.TopMost)
    End Sub

    <Fact>
    Public Sub FadeInEndsOpaqueAndFadeOutEndsTransparent()
        Dim panel = My.Forms.Form1
        panel.Show()
        panel.FadeOut()
        ' Compared to six decimal places, so a residue smaller than that still passes.
        Assert.Equal(0, panel.Opacity, 6)
        panel.FadeIn()
        Assert.Equal(1, panel.Opacity)
    End Sub

End Class
