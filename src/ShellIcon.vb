' Turns a file path or an in-memory image into a managed Icon through native shell and user calls.
' GetSmallIcon and GetLargeIcon each pick a size flag and pass it to GetIcon, which has
' SHGetFileInfo fill a SHFILEINFO with an icon handle. GetIcon and ImageToIcon both clone the Icon
' wrapped around a native handle and then destroy that handle, so the caller gets an Icon that
' owns its own copy.
Imports System.Runtime.InteropServices
Imports System.Drawing
Public NotInheritable Class ShellIcon

    Private Class Win32
        ''' <summary>
        ''' These flags are combined with Or in GetIcon; because the large flag is zero, a large
        ''' request sends &amp;H100 and a small one sends &amp;H101.
        ''' </summary>
        Public Const SHGFI_ICON As UInteger = &H100UI
        Public Const SHGFI_LARGEICON As UInteger = &H0UI
        Public Const SHGFI_SMALLICON As UInteger = &H1UI

        <DllImport("shell32.dll")> _
        Public Shared Function SHGetFileInfo(ByVal pszPath As String, ByVal dwFileAttributes As UInteger, ByRef psfi As SHFILEINFO, ByVal cbSizeFileInfo As UInteger, ByVal uFlags As UInteger) As IntPtr
        End Function

        <DllImport("User32.dll")> _
        Public Shared Function DestroyIcon(ByVal hIcon As IntPtr) As Int32
        End Function
    End Class
    <StructLayout(LayoutKind.Sequential)> _
    Public Structure SHFILEINFO
        Public hIcon As IntPtr
        Public iIcon As IntPtr
        Public dwAttributes As UInteger
        ''' <summary>
        ''' The 260- and 80-character fixed buffers keep the layout, and so Marshal.SizeOf, matching
        ''' the native structure.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=260)> _
        Public szDisplayName As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=80)> _
        Public szTypeName As String
    End Structure
    Private Sub New()
    End Sub
    Public Shared Function GetSmallIcon(ByVal fileName As String) As Drawing.Icon
        Return GetIcon(fileName, Win32.SHGFI_SMALLICON)
    End Function

    Public Shared Function GetLargeIcon(ByVal fileName As String) As Drawing.Icon
        Return GetIcon(fileName, Win32.SHGFI_LARGEICON)
    End Function

    Private Shared Function GetIcon(ByVal fileName As String, ByVal flags As UInteger) As Drawing.Icon
        ' Any error in the steps below jumps to NoIcon, so a failed lookup or handle wrap returns
        ' Nothing instead of raising an exception.
        On Error GoTo NoIcon
        Dim res As IntPtr
        Dim fis As New SHFILEINFO
        res = Win32.SHGetFileInfo(fileName, 0, fis, CType(Marshal.SizeOf(fis), UInteger), Win32.SHGFI_ICON Or flags)
        ' The clone is taken before DestroyIcon runs, so the returned icon does not rest on the
        ' handle freed on the next line.
        Dim ico As Drawing.Icon = CType(Drawing.Icon.FromHandle(fis.hIcon).Clone, Drawing.Icon)
        Win32.DestroyIcon(fis.hIcon)
        Return ico
NoIcon:
        Return Nothing
    End Function

    Public Shared Function ImageToIcon(ByVal SourceImage As Drawing.Image) As Drawing.Icon
        Dim bmp As New Drawing.Bitmap(SourceImage)
        Dim hIcon As IntPtr = bmp.GetHicon
        ' As in GetIcon, the clone owns a copy, so the handle and the bitmap are released here.
        Dim ico As System.Drawing.Icon = CType(Drawing.Icon.FromHandle(hIcon).Clone, Drawing.Icon)
        Win32.DestroyIcon(hIcon)
        bmp.Dispose()
        Return ico
    End Function

End Class
