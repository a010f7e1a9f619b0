Imports System.Runtime.InteropServices
Imports System.Text
Module ShortPath
    <DllImport("kernel32.dll", CharSet:=CharSet.Auto)> _
    Private Function GetShortPathName(ByVal longPath As String, ByVal shortPath As StringBuilder, ByVal bufferSize As Integer) As Integer
    End Function

    ''' <summary>
    ''' The short (8.3) form of a path where the system gives one, else the path as given: a system
    ''' without kernel32, or a path that has no short form.
    ''' </summary>
    Function GetShortPath(ByVal path As String) As String
        Dim shortPath As New StringBuilder(260)
        Try
            Dim length As Integer = GetShortPathName(path, shortPath, shortPath.Capacity)
            If length > 0 AndAlso length < shortPath.Capacity Then Return shortPath.ToString()
        Catch ex As DllNotFoundException
        Catch ex As EntryPointNotFoundException
        End Try
        Return path
    End Function
End Module
