Imports System
Imports System.IO
Imports System.Collections

Namespace TBG.Utility
''' <summary>
''' File searching class.
''' Searches through a directory and all of its subdirectories
''' via recursion. Returns an ArrayList of the files that
''' matched a file filter. False matches are possible.
''' </summary>
''' <remarks>
''' Matches field is a chached set of the last search result.
''' </remarks>
Public Class CFileSearcher
    'Property Matches : Stores the found matches of the search.
    Private _Matches As ArrayList = New ArrayList
    ''' <summary>
    ''' This is the same list on every call, and each search clears it, so copy any results you need
    ''' to keep. It holds FileInfo after Search and DirectoryInfo after Find_Directory.
    ''' </summary>
    Public ReadOnly Property Matches() As ArrayList
        Get
            Return _Matches
        End Get
    End Property

    'Property FileFilter : what to search for, filter
    Private _FileFilter As String
    Public Property FileFilter() As String
        Get
            Return _FileFilter
        End Get
        Set(ByVal Value As String)
            _FileFilter = Value
        End Set
    End Property
    'PrivateRecursive : is it recursive?
    Private Recursive As Boolean

    ''' <summary>
    ''' Constructor
    ''' </summary>
    ''' <param name="filefilter">What to search for.  Wild cards filter into the .net fx so that * = ANY and ? = ONE character.</param>
    Sub New(Optional ByVal filefilter As String = "*.*")
        ' The pattern goes straight to GetFiles. A three-character extension such as "*.txt" also
        ' matches longer ones like ".txte", which is the false match noted above.
        Me.FileFilter = filefilter
    End Sub

    ''' <summary>
    ''' This method applies the User inputs and Runs the search of the given path.
    ''' </summary>
    ''' <param name="startingpath">Starting search path.  This is where the search will begin.</param>
    ''' <param name="recursive">Is the search recursive?  If so then the search will continue into all subdirectories.</param>
    ''' <remarks>
    ''' We wrap the search method with this method to buffer the methods from the user directly using the
    ''' private search fields.
    ''' </remarks>
    Public Sub Search(ByVal startingpath As String, Optional ByVal recursive As Boolean = False)
        ' Clear the old search that could be cached.
        Matches.Clear()

        Me.Recursive = recursive

        ' Start the recursive search
        SearchDirectory(New DirectoryInfo(startingpath))
    End Sub

    ''' <summary>
    ''' This method applies the user inputs and runs a sub-directory search from the given path.
    ''' </summary>
    ''' <param name="StartingPath">Starting path for the search.  This is where the search will begin.</param>
    ''' <param name="recursive">Is this search recursive?</param>
    ''' <remarks>
    ''' This method is used to open a new know as a call.  By wrapping a recursive search in a method the call
    ''' gets pushed on the stack and doesn't blow our nice structured variables.
    ''' </remarks>
    Public Sub Find_Directory(ByVal StartingPath As String, Optional ByVal recursive As Boolean = True)
        ' Clear the old search that could be cached.
        Matches.Clear()

        Me.Recursive = recursive

        ' Start the recursive search
        FindDirectory(New DirectoryInfo(StartingPath))
    End Sub

    ''' <summary>
    ''' Searches for subdirectories of the current directory.
    ''' </summary>
    ''' <param name="dir">The starting point of the search.</param>
    ''' <remarks>
    ''' Recursive method calls occur only if Recursive is set.
    ''' </remarks>
    Private Sub SearchDirectory(ByVal dir As DirectoryInfo)
        'Loop through every file in the current directory that matches
        'the filefilter and store it.
        Dim fi As FileInfo
        ' A directory's own files are added before its subdirectories are searched, so results
        ' come parent-first.
        For Each fi In dir.GetFiles(FileFilter)
            Matches.Add(fi)
        Next

        'If recursive, continue through the other directories.
        If Recursive Then
            Dim d As DirectoryInfo
            'Loop through each subdirectory
            For Each d In dir.GetDirectories
                'This try-catch will catch directories that we
                'don't have access to and lets us go on searching.
                Try

                    SearchDirectory(d)
                Catch ex As UnauthorizedAccessException
                End Try
            Next
        End If
    End Sub

    ''' <summary>
    ''' Runs the subdirectory search.
    ''' </summary>
    ''' <param name="dir">Directory to search</param>
    ''' <remarks>
    ''' Recursive method calls occur if Recursive Is Set.
    ''' </remarks>
    Private Sub FindDirectory(ByVal dir As DirectoryInfo)
        ' Get the directories in the current directory.
        Dim d As DirectoryInfo

        'Look through the directories contained in d
        For Each d In dir.GetDirectories("*")
            ' In recursive mode each level adds its own children, so every descendant appears
            ' once.
            Matches.Add(d)
        Next

        ' If we are recursive then we will continue down the directory tree.
        If Recursive Then
            Dim sd As DirectoryInfo

            For Each sd In dir.GetDirectories
                ' Any exception skips that subdirectory without notice.
                Try
                    ' increment the search on the sub directory.
                    FindDirectory(sd)
                Catch ex As Exception
                End Try
            Next
        End If
    End Sub

End Class
End Namespace
