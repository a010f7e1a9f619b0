Imports System.Runtime.InteropServices
Imports System.Text
Imports System.IO
Imports System.Linq
Module Paths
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

    ''' <summary>
    ''' The path of the real file or folder that a Windows path names on this machine: backslashes
    ''' become the system's separator, and each part that exists takes the case it has in its
    ''' folder; the rest is kept as given. MONO_IOMAP turns the separators round for System.IO
    ''' alone, and matches no other case, so GDI+, Process.Start and lower-cased names need this.
    ''' </summary>
    Function RealPath(ByVal path As String) As String
        Dim separator As Char = IO.Path.DirectorySeparatorChar
        Dim parts() As String = path.Replace("\"c, separator).Split(separator)
        Dim real As String = parts(0)
        For i As Integer = 1 To parts.Length - 1
            Dim name As String = parts(i)
            Dim folder As String = If(real = "", separator.ToString(), real)
            If name <> "" AndAlso Directory.Exists(folder) Then
                Dim entries = Directory.GetFileSystemEntries(folder).Select(Function(entry) IO.Path.GetFileName(entry)).ToList()
                If Not entries.Contains(name) Then
                    name = If(entries.FirstOrDefault(Function(entry) String.Equals(entry, name, StringComparison.OrdinalIgnoreCase)), name)
                End If
            End If
            real = real & separator & name
        Next
        Return real
    End Function
End Module
