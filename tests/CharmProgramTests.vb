Imports System.IO

''' <summary>The charms that start programs, run as README's start command runs the program: from stubs/, with stubs/ on PATH.</summary>
Public Class CharmProgramTests
    Inherits FormsTest

    ' The panel is made, and with it the display opened, before the environment is changed.
    Private ReadOnly panel As Form1 = My.Forms.Form1
    ''' <summary>
    ''' Goes four folders up from the test assembly's folder to reach the stubs folder.
    ''' </summary>
    Private ReadOnly stubs As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs"))
    ''' <summary>
    ''' GetTempFileName creates the file empty, so ReadAllText works before any stub writes to it.
    ''' </summary>
    Private ReadOnly log As String = Path.GetTempFileName()
    ''' <summary>
    ''' Saved with the PATH below so that Dispose can restore what the constructor changes.
    ''' </summary>
    Private ReadOnly folder As String = Environment.CurrentDirectory
    Private ReadOnly searchPath As String = Environment.GetEnvironmentVariable("PATH")

    Public Sub New()
        Environment.SetEnvironmentVariable("STUBS_LOG", log)
        ' The stubs come first on PATH, so a program name resolves to its stub before any real
        ' program.
        Environment.SetEnvironmentVariable("PATH", stubs & Path.PathSeparator & searchPath)
        Environment.CurrentDirectory = stubs
    End Sub

    Public Overrides Sub Dispose()
        Environment.SetEnvironmentVariable("STUBS_LOG", Nothing)
        Environment.SetEnvironmentVariable("PATH", searchPath)
        Environment.CurrentDirectory = folder
        File.Delete(log)
        MyBase.Dispose()
    End Sub

    Private Sub Click(charm As Integer)
        ' Finds the charm's picture by name, so charm 3 clicks PictureBox3.
        Raise(panel.Controls("PictureBox" & charm), "Click")
    End Sub

    <Theory>
    <InlineData(1, "startmenu.exe")>
    <InlineData(2, "")>
    <InlineData(3, "outlook.exe")>
    <InlineData(4, "devmgmt.msc")>
    <InlineData(5, "control.exe")>
    Public Sub CharmRunsItsProgram(charm As Integer, program As String)
        Click(charm)
        ' Polls every 50 ms for up to three seconds because the started program writes the log on
        ' its own; charm 2 expects nothing, so it waits the full three seconds and must still find
        ' the log empty.
        Dim until As Date = Date.Now.AddSeconds(3)
        Do While File.ReadAllText(log) = "" AndAlso Date.Now < until
            Threading.Thread.Sleep(50)
        Loop
        Assert.Equal(program, File.ReadAllText(log).Trim())
    End Sub

    <Theory>
    <InlineData(3)>
    <InlineData(4)>
    Public Sub ShareAndDevicesSwallowAProgramThatCannotStart(charm As Integer)
        ' With the stubs off PATH and the working folder moved, the program cannot start, and the
        ' test passes only if Click throws nothing.
        Environment.SetEnvironmentVariable("PATH", searchPath)
        Environment.CurrentDirectory = Path.GetTempPath()
        Click(charm)
    End Sub

End Class
