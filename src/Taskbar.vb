' Takes a one-time snapshot of the shell taskbar's docked edge, screen rectangle, auto-hide state
' and always-on-top state. All of the work happens in the constructor. It finds the taskbar window
' by class name, asks SHAppBarMessage for its position, and then reuses the same APPBARDATA to ask
' for its state. Only the constructor calls the private setters, so later moves or setting changes
' are not reflected.
Imports System.Runtime.InteropServices
Public Class Taskbar
    Private Const ClassName As String = "Shell_TrayWnd"

    Private m_Bounds As Rectangle
    Public Property Bounds() As Rectangle
        Get
            Return m_Bounds
        End Get
        Private Set(ByVal value As Rectangle)
            m_Bounds = value
        End Set
    End Property

    Private m_Position As TaskbarPosition
    Public Property Position() As TaskbarPosition
        Get
            Return m_Position
        End Get
        Private Set(ByVal value As TaskbarPosition)
            m_Position = value
        End Set
    End Property

    Public ReadOnly Property Location() As Point
        Get
            Return Bounds.Location
        End Get
    End Property

    Public ReadOnly Property Size() As Size
        Get
            Return Bounds.Size
        End Get
    End Property

    Private m_AlwaysOnTop As Boolean
    Public Property AlwaysOnTop() As Boolean
        Get
            Return m_AlwaysOnTop
        End Get
        Private Set(ByVal value As Boolean)
            m_AlwaysOnTop = value
        End Set
    End Property

    Private m_AutoHide As Boolean
    Public Property AutoHide() As Boolean
        Get
            Return m_AutoHide
        End Get
        Private Set(ByVal value As Boolean)
            m_AutoHide = value
        End Set
    End Property

    Public Sub New()
        Dim taskbarHandle As IntPtr = User32.FindWindow(Taskbar.ClassName, Nothing)

        Dim data As New APPBARDATA()
        data.cbSize = CUInt(Marshal.SizeOf(GetType(APPBARDATA)))
        data.hWnd = taskbarHandle
        Dim result As IntPtr = Shell32.SHAppBarMessage(ABM.GetTaskbarPos, data)
        ' A zero return means the position query failed, so the constructor throws instead of
        ' leaving the fields at their defaults.
        If result = IntPtr.Zero Then
            Throw New InvalidOperationException()
        End If

        Me.Position = CType(data.uEdge, TaskbarPosition)
        ' The native edges become a Rectangle: left 0, top 1040, right 1920 and bottom 1080 give Y
        ' 1040, width 1920 and height 40.
        Me.Bounds = Rectangle.FromLTRB(data.rc.left, data.rc.top, data.rc.right, data.rc.bottom)

        data.cbSize = CUInt(Marshal.SizeOf(GetType(APPBARDATA)))
        result = Shell32.SHAppBarMessage(ABM.GetState, data)
        Dim state As Integer = result.ToInt32()
        ' GetState returns a bit set, so a state of 3 makes both flags true and a state of 1 makes
        ' only AutoHide true.
        Me.AlwaysOnTop = ((state And ABS.AlwaysOnTop) = ABS.AlwaysOnTop)
        Me.AutoHide = ((state And ABS.Autohide) = ABS.Autohide)
    End Sub

End Class
