' Stand-in for IWshRuntimeLibrary, the Windows Script Host object model (WScript.Shell), which only
' Windows has. On this machine a shortcut is an executable shell script that runs its target, so
' that starting the .lnk starts the target as it does on Windows.
Imports System.IO
Imports System.Runtime.InteropServices

Namespace IWshRuntimeLibrary
    Public Interface IWshShortcut
        Property TargetPath As String
        Sub Save()
    End Interface

    <ProgId("WScript.Shell")>
    Public Class WshShellClass
        ''' <summary>
        ''' A shortcut at PathLink; where that file is already a shortcut, its TargetPath is read back.
        ''' </summary>
        Public Function CreateShortcut(ByVal PathLink As String) As IWshShortcut
            Return New WshShortcut(PathLink)
        End Function
    End Class

    Friend Class WshShortcut
        Implements IWshShortcut

        Private Const RunLine As String = "exec '"
        Private ReadOnly m_PathLink As String

        Public Property TargetPath As String Implements IWshShortcut.TargetPath

        Public Sub New(ByVal pathLink As String)
            m_PathLink = pathLink
            If Not File.Exists(pathLink) Then Exit Sub
            For Each line As String In File.ReadAllLines(pathLink)
                If line.StartsWith(RunLine) Then
                    TargetPath = line.Substring(RunLine.Length, line.LastIndexOf("'"c) - RunLine.Length).Replace("'\''", "'")
                End If
            Next
        End Sub

        Public Sub Save() Implements IWshShortcut.Save
            File.WriteAllText(m_PathLink, "#!/bin/sh" & vbLf & RunLine & TargetPath.Replace("'", "'\''") & "' ""$@""" & vbLf)
            ' libc takes the path as it is, so the Windows separators are turned round first.
            chmod(m_PathLink.Replace("\"c, "/"c), &H1ED) ' rwxr-xr-x
        End Sub

        <DllImport("libc", SetLastError:=True)>
        Private Shared Function chmod(ByVal path As String, ByVal mode As UInteger) As Integer
        End Function
    End Class
End Namespace
