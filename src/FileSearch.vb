Imports System.IO
''' <summary>
''' Collects the files in a folder that match a file pattern, and those in every subfolder whose
''' name matches a folder pattern, at any depth.
''' </summary>
Public Class FileSearch
    Private m_SearchDirectory As DirectoryInfo
    Private m_FilePattern As String
    Private m_DirPattern As String
    Private m_Files As New List(Of FileInfo)

    Public Sub New(ByVal searchDirectory As DirectoryInfo, ByVal filePattern As String, ByVal dirPattern As String)
        m_SearchDirectory = searchDirectory
        m_FilePattern = filePattern
        m_DirPattern = dirPattern
    End Sub

    ''' <summary>
    ''' Every match found so far; each Search adds to it.
    ''' </summary>
    Public ReadOnly Property Files() As List(Of FileInfo)
        Get
            Return m_Files
        End Get
    End Property

    ''' <summary>
    ''' Nothing in an argument means the value given to the constructor. A folder that does not
    ''' exist holds no files.
    ''' </summary>
    Public Sub Search(ByVal searchDirectory As DirectoryInfo, ByVal filePattern As String, ByVal dirPattern As String)
        If searchDirectory Is Nothing Then searchDirectory = m_SearchDirectory
        If filePattern Is Nothing Then filePattern = m_FilePattern
        If dirPattern Is Nothing Then dirPattern = m_DirPattern
        If Not searchDirectory.Exists Then Exit Sub

        m_Files.AddRange(searchDirectory.GetFiles(filePattern))
        For Each subDirectory As DirectoryInfo In searchDirectory.GetDirectories(dirPattern)
            Search(subDirectory, filePattern, dirPattern)
        Next
    End Sub
End Class
