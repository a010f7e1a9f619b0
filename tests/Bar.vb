Imports System.Reflection
''' <summary>
''' Reaches the bar's own default instances and settings, raises the events a user raises, and
''' makes folders of stand-in shortcuts.
''' </summary>
Module Bar
    Function Form1() As Global.TextBar.Form1
        Return Global.TextBar.My.MyProject.Forms.Form1
    End Function

    Function Form2() As Global.TextBar.Form2
        Return Global.TextBar.My.MyProject.Forms.Form2
    End Function

    Function Form3() As Global.TextBar.Form3
        Return Global.TextBar.My.MyProject.Forms.Form3
    End Function

    Function Settings() As Global.TextBar.My.MySettings
        Return Global.TextBar.My.MySettings.Default
    End Function

    ''' <summary>
    ''' The bar's favourites folder, links/ beside the program.
    ''' </summary>
    Function Links() As String
        Return Path.Combine(Application.StartupPath, "links")
    End Function

    ''' <summary>
    ''' A new empty folder under the system's temporary folder.
    ''' </summary>
    Function NewFolder(Optional ByVal under As String = Nothing) As String
        Dim folder As String = If(under, Path.Combine(Path.GetTempPath(), "textbar-" & Guid.NewGuid().ToString("N")))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>
    ''' Writes folder/name.lnk through the Windows Script Host stand-in, pointing at target.
    ''' </summary>
    Function MakeShortcut(ByVal folder As String, ByVal name As String, ByVal target As String) As String
        Directory.CreateDirectory(folder)
        Dim lnk As String = Path.Combine(folder, name & ".lnk")
        Dim shortcut As IWshRuntimeLibrary.IWshShortcut = New IWshRuntimeLibrary.WshShellClass().CreateShortcut(lnk)
        shortcut.TargetPath = target
        shortcut.Save()
        Return lnk
    End Function

    ''' <summary>
    ''' Writes an executable script that records each start of it in a file beside it, and returns
    ''' the script's path and that file's.
    ''' </summary>
    Function MakeProgram(ByVal folder As String, ByVal name As String, ByRef record As String) As String
        Dim program As String = Path.Combine(folder, name)
        record = program & ".started"
        File.WriteAllText(program, "#!/bin/sh" & vbLf & "echo ""$@"" >> '" & record & "'" & vbLf)
        Process.Start("chmod", "+x '" & program & "'").WaitForExit()
        Return program
    End Function

    ''' <summary>
    ''' Puts a recording program of that name first on PATH and returns the PATH before it.
    ''' </summary>
    Function PutOnPath(ByVal name As String, ByRef record As String) As String
        Dim tools As String = NewFolder()
        MakeProgram(tools, name, record)
        Dim searchPath As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", tools & ":" & searchPath)
        Return searchPath
    End Function

    ''' <summary>
    ''' The rows the bar shows, top to bottom.
    ''' </summary>
    Function Rows() As List(Of Label)
        Return Form1().Panel1.Controls.OfType(Of Label)().OrderBy(Function(row) row.Top).ToList()
    End Function

    Function RowNames() As String()
        Return Rows().Select(Function(row) row.Text.Trim()).ToArray()
    End Function

    ''' <summary>
    ''' Calls a protected or private method of an object, as the events of a form do.
    ''' </summary>
    Function Raise(ByVal target As Object, ByVal method As String, ParamArray ByVal args() As Object) As Object
        Return target.GetType().GetMethod(method, BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, args)
    End Function

    ''' <summary>
    ''' A mouse click on a control: MouseDown, Click and MouseUp, each with the button.
    ''' </summary>
    Sub ClickOn(ByVal control As Control, Optional ByVal button As MouseButtons = MouseButtons.Left)
        Dim e As New MouseEventArgs(button, 1, 2, 2, 0)
        Raise(control, "OnMouseDown", e)
        Raise(control, "OnClick", e)
        Raise(control, "OnMouseUp", e)
    End Sub

    ''' <summary>
    ''' Waits up to five seconds for a file to appear, letting the forms run meanwhile.
    ''' </summary>
    Function WaitForFile(ByVal file As String) As Boolean
        Dim until As Date = Now.AddSeconds(5)
        While Not IO.File.Exists(file) AndAlso Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        End While
        Return IO.File.Exists(file)
    End Function
End Module

''' <summary>
''' Each test starts from the default settings and an empty links/ folder, and ends with the forms
''' closed, so the next one opens them anew.
''' </summary>
Public MustInherit Class BarTest
    Implements IDisposable

    Protected Sub New()
        Settings().Reset()
        Settings().Save()
        If Directory.Exists(Links()) Then Directory.Delete(Links(), True)
        Directory.CreateDirectory(Links())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form2().Dispose()
        Form1().Dispose()
    End Sub
End Class
