''' <summary>
''' Reaches the bar's own default instances and settings, and makes folders of stand-in shortcuts.
''' </summary>
Module Bar
    Function Form1() As Global.TextBar.Form1
        Return Global.TextBar.My.MyProject.Forms.Form1
    End Function

    Function Settings() As Global.TextBar.My.MySettings
        Return Global.TextBar.My.MySettings.Default
    End Function

    ''' <summary>
    ''' A new empty folder under the system's temporary folder.
    ''' </summary>
    Function NewFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "textbar-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>
    ''' Writes folder/name.lnk through the Windows Script Host stand-in, pointing at target.
    ''' </summary>
    Function MakeShortcut(ByVal folder As String, ByVal name As String, ByVal target As String) As String
        Dim lnk As String = Path.Combine(folder, name & ".lnk")
        Dim shortcut As IWshRuntimeLibrary.IWshShortcut = New IWshRuntimeLibrary.WshShellClass().CreateShortcut(lnk)
        shortcut.TargetPath = target
        shortcut.Save()
        Return lnk
    End Function

    ''' <summary>
    ''' The rows the bar shows, top to bottom.
    ''' </summary>
    Function Rows() As List(Of Label)
        Return Form1().Panel1.Controls.OfType(Of Label)().OrderBy(Function(row) row.Top).ToList()
    End Function
End Module
