Imports System.Diagnostics

Public Class StartButtonTests
    Inherits FormsTest

    <Fact>
    Public Sub ProgramStartsWithTheStartButtonAndItsTrayMenu()
        Dim main As FrmStartButton = Nothing
        Dim shown, onTop, iconShown As Boolean
        ' Fires once the message loop runs, inspects the start button after startup and then
        ' closes it, which lets Run return.
        Dim look As New Timer With {.Interval = 300}
        AddHandler look.Tick,
            Sub(sender, e)
                look.Stop()
                ' Single fails the test if there is no start button, or more than one.
                main = Application.OpenForms.OfType(Of FrmStartButton)().Single()
                shown = main.Visible
                onTop = main.TopMost
                iconShown = main.NotifyIcon1.Visible
                main.Close()
            End Sub
        look.Start()
        ' Runs the application's normal startup with no arguments and blocks until the timer
        ' closes the main form.
        My.Application.Run(New String() {})

        Assert.True(shown)
        Assert.True(onTop)
        Assert.True(iconShown)
        Assert.Equal(FormBorderStyle.None, main.FormBorderStyle)
        ' The tray menu must hold exactly About and then Exit, in that order.
        Assert.Equal({"About", "Exit"}, From item As ToolStripItem In main.NotifyIcon1.ContextMenuStrip.Items Select item.Text)
    End Sub

    <Fact>
    Public Sub StartButtonSitsAboveABottomTaskbar()
        Dim button = My.Forms.FrmStartButton
        button.Show()
        Pump(300)
        ' Expects left 0, top 38 pixels above the screen bottom and width 52; on a 1080-pixel
        ' screen the top is 1042.
        Assert.Equal(New Rectangle(0, ScreenHeight - 38, 52, button.Height), button.Bounds)
    End Sub

    <Fact>
    Public Sub StartButtonIsPutBackOnTop()
        Dim button = My.Forms.FrmStartButton
        button.Show()
        button.TopMost = False
        ' Pumping gives the form's own code time to set TopMost again after it was cleared.
        Pump(300)
        Assert.True(button.TopMost)
    End Sub

    <Fact>
    Public Sub AboutMenuItemShowsTheAboutWindow()
        My.Forms.FrmStartButton.AboutToolStripMenuItem.PerformClick()
        Assert.True(My.Forms.Form2.Visible)
    End Sub

    <Fact>
    Public Sub ExitMenuItemHidesTheTrayIconAndEndsTheProgram()
        ' Exit ends the process it runs in, so ExitChild clicks it in a process of its own.
        Dim child As New ProcessStartInfo("mono", """" & New Uri(GetType(ExitChild).Assembly.CodeBase).LocalPath & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        Using running As Process = Process.Start(child)
            ' Reads all output before waiting, so the child cannot block on a full pipe; the
            ' 30-second limit fails a child that hangs.
            Dim output As String = running.StandardOutput.ReadToEnd()
            Assert.True(running.WaitForExit(30000))
            ' The exact match also proves that nothing after the Exit click wrote output.
            Assert.Equal("tray icon visible: False", output)
        End Using
    End Sub

End Class

''' <summary>The test program's entry point, run by the Exit test: it shows the start button and clicks Exit.</summary>
Module ExitChild

    Sub Main()
        Dim button = My.Forms.FrmStartButton
        button.Show()
        ' Writes the icon's state as the process ends, after Exit has run.
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() Console.Write("tray icon visible: " & button.NotifyIcon1.Visible)
        button.ExitToolStripMenuItem.PerformClick()
        ' Printed only if PerformClick returns, which the parent's exact match rejects.
        Console.Write("still running; ")
    End Sub

End Module
