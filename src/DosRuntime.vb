Imports System.IO

Module DosRuntime
    Public Sub StartProject()
        Dim s As String = Diagnostics.Process.GetCurrentProcess.MainModule.ModuleName
        Dim App As String = IO.Path.GetFileNameWithoutExtension(s)
        ' In testing state nothing runs, not even the welcome text.
        If Project.CheckTestingState = True Then Exit Sub
        Runtime.Print("Welcome to " & ProjectName & "!", False)
        Console.WriteLine(" " & vbCr & " " & vbCr)
        ' A game only starts when the players folder exists; otherwise the folder is created and
        ' this start ends.
        If (Directory.Exists(Runtime.ProjectDirectory & "players")) Then
            Dim txtCommandLine As String
            Dim runtimeGame As New TBG.Utility.CFileSearcher("*.*")
            Dim bFileExists As Boolean = False
            Dim playername As String
            Dim loadplayer As String
            Dim ContinueString As String
            Dim fi As FileInfo
            runtimeGame.Search(Runtime.ProjectDirectory & "Players", False)
            Do While (bFileExists = False)
                Console.WriteLine("Enter your name: ")
                playername = Console.ReadLine()
                For Each fi In runtimeGame.Matches
                    ' A player's save is the typed name plus ".information"; the prompt repeats
                    ' until such a file is found.
                    If (fi.Name = playername & ".information") Then
                        Player.Load(playername)
                        bFileExists = True
                    End If
                Next fi
                If (bFileExists = False) Then
                    Console.WriteLine("Name was not found! Do you want to create a new character? {y/n}")
                    ContinueString = Console.ReadLine()
                    If (ContinueString.ToLower = "y") Then

                    End If
                End If
            Loop
            ' The log is named after the executable, and the first entry overwrites it.
            LogFilename = App & ".log"
            Log("Starting the Text Based Game Engine...", True)
            Log("Startup time: " & DateTime.Now)
            Log("Loading " & App & "...")
            bEngineRunning = True
            Dim lineIn As String
            Dim filecontent As String
            ' The story is read line by line on file number 1 and joined with vbCr.
            FileOpen(1, Runtime.ProjectDirectory & ProjectName & ".Story", OpenMode.Input, OpenAccess.Read)
            Do Until EOF(1) = True
                lineIn = LineInput(1)
                filecontent &= lineIn & vbCr
            Loop
            FileClose(1)
            ' The first room comes from the loaded player's saved world folder and room.
            Room.Load(Runtime.ProjectDirectory & "Worlds\" & Player.PlayerInformation.World & "\", Player.PlayerInformation.Room)
            Runtime.Print(vbCr, False)
            Runtime.Print(filecontent, False)
            Runtime.look()
            Runtime.currentRoom = Room.Information.Name
            Runtime.currentWorld = Room.Information.World
            ' Commands are read until bEngineRunning turns False; End then stops the whole
            ' process.
            Do While (bEngineRunning = True)
                Console.Write("Command: ")
                txtCommandLine = Console.ReadLine
                Runtime.FormAccess.getCommand(txtCommandLine)
                ' DoEvents lets window events run between commands.
                Application.DoEvents()
            Loop
            End
        Else
            Directory.CreateDirectory(Runtime.ProjectDirectory & "Players")
        End If
    End Sub

End Module
