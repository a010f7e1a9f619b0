Imports System.Diagnostics
''' <summary>
''' Runs the taskbar console as a user does, standard input closed, on the stand-in taskbar that
''' SHELL_TRAY describes.
''' </summary>
Public Class TaskbarConsoleTests
    ''' <summary>
    ''' Runs TaskbarConsole.exe under mono and returns its exit code, with standard output followed
    ''' by standard error in output.
    ''' </summary>
    Private Shared Function RunConsole(ByVal tray As String, ByRef output As String) As Integer
        Dim start As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "TaskbarConsole.exe") & """")
        start.UseShellExecute = False
        start.RedirectStandardInput = True
        start.RedirectStandardOutput = True
        start.RedirectStandardError = True
        ' The inherited SHELL_TRAY is removed so that a Nothing tray means the variable is truly
        ' unset.
        start.EnvironmentVariables.Remove("SHELL_TRAY")
        If tray IsNot Nothing Then start.EnvironmentVariables("SHELL_TRAY") = tray
        Using console As Process = Process.Start(start)
            console.StandardInput.Close()
            ' Standard error is read asynchronously while standard output is read to the end, so
            ' neither pipe can fill and stall the process.
            Dim errors = console.StandardError.ReadToEndAsync()
            output = console.StandardOutput.ReadToEnd() & errors.Result
            console.WaitForExit()
            Return console.ExitCode
        End Using
    End Function

    ''' <summary>
    ''' The four middle numbers are left, top, right and bottom: 1080 − 1040 gives height 40. A
    ''' first number of 0 gives Left and 3 gives Bottom. A last number of 1 gives AutoHide and 2
    ''' gives AlwaysOnTop.
    ''' </summary>
    <Theory>
    <InlineData("0 0 0 60 1080 1", "Position: Left, AlwaysOnTop: False; AutoHide: True; Bounds: {X=0,Y=0,Width=60,Height=1080}")>
    <InlineData("3 0 1040 1920 1080 2", "Position: Bottom, AlwaysOnTop: True; AutoHide: False; Bounds: {X=0,Y=1040,Width=1920,Height=40}")>
    Public Sub PrintsTheTaskbarThatIsSet(ByVal tray As String, ByVal expected As String)
        Dim output As String = Nothing
        Assert.Equal(0, RunConsole(tray, output))
        Assert.Equal(expected, output.Trim())
    End Sub

    <Fact>
    Public Sub WithoutATaskbarTheConstructorThrows()
        Dim output As String = Nothing
        ' The failure must come from the Taskbar constructor, seen in the stack trace written to
        ' the output.
        Assert.NotEqual(0, RunConsole(Nothing, output))
        Assert.Contains("System.InvalidOperationException", output)
        Assert.Contains("at TextBar.Taskbar..ctor", output)
    End Sub
End Class
