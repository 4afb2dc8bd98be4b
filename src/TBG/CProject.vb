' Holds a game project's settings and stores them as key=value lines in a ".information" file
' under Projects\<name>. CheckTestingState picks the project directory from the testing flag.
' LoadProject then parses every ".information" file in that directory into the shared Startup
' state and lists saved players. LoadProject reads Startup.Runtime.ProjectDirectory, so
' CheckTestingState has to run first.
Imports TBGEngine.TBG.Utility
Imports System.IO

Namespace TBG
    Public Class CProject
        Structure s_messages
            Dim InvalidDirection As String
            Dim NPCDescription As String
        End Structure

        Public StartingWorld As String
        Public StartingRoom As String
        Public bTesting As Boolean = False
        Public useGUI As Boolean = False
        Public Messages As New s_messages
        Public FoundPlayers As New ArrayList


        ''' <summary>
        ''' Each key is written with the exact prefix LoadProject matches. Boolean fields
        ''' concatenate as "True" or "False", which CBool reads back. The messages come from
        ''' Startup.Project, not from this instance.
        ''' </summary>
        Sub save()
            Dim filer As New CFileManager
            filer.FoundFiles.Add("ProjectName=" & Startup.ProjectName)
            filer.FoundFiles.Add("AuthorName=" & Startup.AuthorName)
            filer.FoundFiles.Add("ProjectVersion=" & Startup.ProjectVersion)
            filer.FoundFiles.Add("StartingWorld=" & StartingWorld)
            filer.FoundFiles.Add("StartingRoom=" & StartingRoom)
            filer.FoundFiles.Add("UseGUI=" & useGUI)
            filer.FoundFiles.Add("DosStyle=" & Startup.Runtime.bDosMode)
            filer.FoundFiles.Add("InvalidDirection=" & Startup.Project.Messages.InvalidDirection)
            filer.FoundFiles.Add("NPCDescription=" & Startup.Project.Messages.NPCDescription)

            filer.SaveFile(Startup.ProjectName & ".information", "Projects\" & Startup.ProjectName)
        End Sub

        ''' <summary>
        ''' Returns True only in testing mode with no project name, after telling the user. Every
        ''' other path returns False once the directory is set.
        ''' </summary>
        Function CheckTestingState() As Boolean
            If Startup.Project.bTesting = True Then
                If Startup.ProjectName = "" Then
                    MessageBox.Show("No project loaded.", "Project Test", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return True
                Else
                    ' The trailing backslash matters because LoadProject appends file names
                    ' straight onto this path.
                    Startup.Runtime.ProjectDirectory = Application.StartupPath & "\Projects\" & Startup.ProjectName & "\"
                End If
            Else
                Startup.Log("Setting up engine paths...", False)

                Startup.bEngineRunning = True
                ' Outside testing, the project files sit in the application folder itself.
                Startup.Runtime.ProjectDirectory = Application.StartupPath & "\"
                Startup.InstallDirectory = Startup.Runtime.ProjectDirectory
                Return False
            End If
            Return False
        End Function

        Sub LoadProject()
            Dim fSearcher As New CFileSearcher("*.information")
            ' Clearing first keeps repeated loads from duplicating player names.
            FoundPlayers.Clear()
            fSearcher.Search(Startup.Runtime.ProjectDirectory, False)

            Startup.Log("Loading project information...", False)

            ' Every matching file is parsed in turn, so when there are several, keys in later
            ' files overwrite earlier values. File number 1 is hard-coded.
            For Each match As FileInfo In fSearcher.Matches
                FileOpen(1, Startup.Runtime.ProjectDirectory & match.Name, OpenMode.Input, OpenAccess.Read)
                Dim Value As String

                Do While Not EOF(1)
                    Value = LineInput(1)
                    If Value.StartsWith("ProjectName=") Then
                        ' Each Substring offset equals the length of its key prefix, "=" included.
                        ' For example, "ProjectName=Demo" skips 12 characters and yields "Demo".
                        Startup.ProjectName = Value.Substring(12)
                    End If
                    If Value.StartsWith("StartingRoom=") Then
                        Startup.Project.StartingRoom = Value.Substring(13)
                    End If
                    If Value.StartsWith("StartingWorld=") Then
                        Startup.Project.StartingWorld = Value.Substring(14)
                    End If
                    If Value.StartsWith("UseGUI=") Then
                        ' CBool throws if the stored text is not a recognised boolean.
                        Startup.Project.useGUI = CBool(Value.Substring(7))
                    End If
                    If Value.StartsWith("DosStyle=") Then Startup.Runtime.bDosMode = CBool(Value.Substring(9))
                    If Value.StartsWith("InvalidDirection=") Then Startup.Project.Messages.InvalidDirection = Value.Substring(17)
                    If Value.StartsWith("NPCDescription=") Then Startup.Project.Messages.NPCDescription = Value.Substring(15)
                    If Value.StartsWith("ProjectVersion=") Then Startup.ProjectVersion = Value.Substring(15)
                Loop
                FileClose(1)
            Next

            If Directory.Exists(Startup.Runtime.ProjectDirectory & "Players") Then
                ' The searcher keeps its "*.information" pattern, so only player files with that
                ' extension are found.
                fSearcher.Search(Startup.Runtime.ProjectDirectory & "Players", False)

                Startup.Log("Generating Player list...", False)

                For Each fi As FileInfo In fSearcher.Matches
                    ' Drops the last 12 characters, the length of ".information", so
                    ' "hero.information" becomes "hero".
                    FoundPlayers.Add(fi.Name.Substring(0, fi.Name.Length - 12))
                Next
            Else
                Startup.Log("Players directory missing! A new directory has been created.", False)
                ' The new folder is empty, so FoundPlayers stays empty for this load.
                Directory.CreateDirectory(Startup.Runtime.ProjectDirectory & "Players")
            End If
        End Sub


    End Class
End Namespace
