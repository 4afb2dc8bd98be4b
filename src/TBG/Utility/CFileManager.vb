' Keeps directory listings and text-file lines in FoundFiles and FoundFolders for callers to read
' or edit. LoadFile clears FoundFiles and fills it with the file's lines, and SaveFile writes
' whatever FoundFiles holds, one entry per line. FindFiles appends without clearing. Paths are
' resolved under startup.InstallDirectory, except in LoadFile, which takes its directory as given.
Imports System.IO
Imports Microsoft.VisualBasic
Namespace TBG.Utility
Public Class CFileManager
    Public FoundFiles As New ArrayList
    Public FoundFolders As New ArrayList
    ''' <summary>
    ''' Returns True only when the Projects folder was missing and has just been created.
    ''' </summary>
    Function DirectoriesExist() As Boolean
        If Directory.Exists(startup.InstallDirectory & "Projects") = False Then
            Directory.CreateDirectory(startup.InstallDirectory & "Projects")
        Else
            Return False
        End If
        Return True
    End Function

    Public Sub FindFiles(ByVal directory As String, Optional ByVal fileExtension As String = "*.*")
        Dim search As New CFileSearcher(fileExtension)

        Dim file As FileInfo
        ' The search is not recursive, so only files directly in the folder are listed, by name
        ' without path.
        search.Search(startup.InstallDirectory & directory)

        For Each file In search.Matches
            FoundFiles.Add(file.Name.ToString)
        Next
    End Sub
    Public Sub FindFolders(ByVal directory As String)
        Dim Search As New CFileSearcher
        Dim folder As DirectoryInfo
        Search.Find_Directory(startup.InstallDirectory & directory, False)
        For Each folder In Search.Matches
            FoundFolders.Add(folder.Name.ToString)
        Next
    End Sub

    Sub SaveFile(ByVal Filename As String, ByVal directory As String)
        Dim fileid As Integer = FreeFile()
        ' Output mode replaces any existing file.
        FileOpen(fileid, startup.InstallDirectory & directory & "\" & Filename, OpenMode.Output, OpenAccess.Write)
        Dim Information As String
        For Each Information In FoundFiles
            PrintLine(fileid, Information)
        Next
        FileClose(fileid)
    End Sub
    Sub LoadFile(ByVal filename As String, ByVal directory As String)
        Dim fileId As Integer = FreeFile()
        Dim Information As String
        FoundFiles.Clear()
        FileOpen(fileId, directory & "\" & filename, OpenMode.Input, OpenAccess.Read)
        While Not EOF(fileId)
            Information = LineInput(fileId)
            FoundFiles.Add(Information)
        End While
        FileClose(fileId)
    End Sub
End Class
End Namespace
