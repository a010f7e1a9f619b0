' Declares the shell32 and user32 entry points, message codes, state bits and sequential
' structures that Taskbar uses to query the taskbar.
Imports System.Runtime.InteropServices
Public NotInheritable Class ABS
    ''' <summary>
    ''' These are single-bit masks tested with And against the GetState result, so each flag is read
    ''' independently.
    ''' </summary>
    Public Const Autohide As Integer = &H1
    Public Const AlwaysOnTop As Integer = &H2

    Private Sub New()
    End Sub
End Class

Public NotInheritable Class Shell32

    ''' <summary>
    ''' The caller must set cbSize in pData first, and Taskbar reads uEdge and rc back from the same
    ''' variable after the call.
    ''' </summary>
    <DllImport("shell32.dll", SetLastError:=True)> _
    Public Shared Function SHAppBarMessage(ByVal dwMessage As ABM, <[In]()> ByRef pData As APPBARDATA) As IntPtr
    End Function

    Private Sub New()
    End Sub
End Class

Public NotInheritable Class User32

    <DllImport("user32.dll", SetLastError:=True)> _
    Public Shared Function FindWindow(ByVal lpClassName As String, ByVal lpWindowName As String) As IntPtr
    End Function

    Private Sub New()
    End Sub
End Class

''' <summary>
''' The screen edge a taskbar is docked to, as uEdge holds it.
''' </summary>
Public Enum TaskbarPosition
    Left = 0
    Top = 1
    Right = 2
    Bottom = 3
End Enum

''' <summary>
''' The SHAppBarMessage messages that the taskbar class sends.
''' </summary>
Public Enum ABM As UInteger
    GetState = 4
    GetTaskbarPos = 5
End Enum

''' <summary>
''' The field order and types follow the native layout, so Marshal.SizeOf gives the cbSize value the
''' shell expects.
''' </summary>
<StructLayout(LayoutKind.Sequential)> _
Public Structure APPBARDATA
    Public cbSize As UInteger
    Public hWnd As IntPtr
    Public uCallbackMessage As UInteger
    Public uEdge As UInteger
    Public rc As RECT
    Public lParam As IntPtr
End Structure

<StructLayout(LayoutKind.Sequential)> _
Public Structure RECT
    Public left As Integer
    Public top As Integer
    Public right As Integer
    Public bottom As Integer
End Structure
