Imports System.IO

Module DosRuntime
    ''' <summary>
    ''' The console line being read. A test run that ends while it is read leaves it here, and the
    ''' next read takes it, so that no typed line goes to a reader that nobody asks.
    ''' </summary>
    Private lineReader As Threading.Tasks.Task(Of String)

    Public Sub StartProject()
        Dim s As String = Diagnostics.Process.GetCurrentProcess.MainModule.ModuleName
        Dim App As String = IO.Path.GetFileNameWithoutExtension(s)
        ' In testing state nothing runs, not even the welcome text.
        If Project.CheckTestingState = True Then Exit Sub
        Runtime.Print("Welcome to " & ProjectName & "!", False)
        Console.WriteLine(" " & vbCr & " " & vbCr)
        ' A game only starts when the Players folder exists; otherwise the folder is created and
        ' this start ends.
        If (Directory.Exists(Runtime.ProjectDirectory & "Players")) Then
            Dim txtCommandLine As String
            Dim playerSearcher As New TBG.Utility.CFileSearcher("*.*")
            Dim bFileExists As Boolean = False
            Dim playername As String
            Dim ContinueString As String
            Dim fi As FileInfo
            playerSearcher.Search(Runtime.ProjectDirectory & "Players", False)
            Do While (bFileExists = False)
                Console.WriteLine("Enter your name: ")
                playername = ReadLine()
                For Each fi In playerSearcher.Matches
                    ' A player's save is the typed name plus ".information"; the prompt repeats
                    ' until such a file is found.
                    If (fi.Name = playername & ".information") Then
                        Player.Load(playername)
                        bFileExists = True
                    End If
                Next fi
                If (bFileExists = False) Then
                    Console.WriteLine("Name was not found! Do you want to create a new character? {y/n}")
                    ContinueString = ReadLine()
                    If (ContinueString.ToLower = "y") Then
                        Player = New TBG.Runtimes.CPlayer
                        Player.Create(playername)
                        bFileExists = True
                    End If
                End If
            Loop
            ' The log is named after the executable, and the first entry overwrites it.
            LogFilename = App & ".log"
            Log("Starting the Text Based Game Engine...", True)
            Log("Startup time: " & DateTime.Now)
            Log("Loading " & App & "...")
            bEngineRunning = True
            Runtime.StartGame()
            ' Commands are read until bEngineRunning turns False, which Runtime.Quit does in a test
            ' run; in a game, exit ends the process there.
            Do While (bEngineRunning = True)
                Console.Write("Command: ")
                txtCommandLine = ReadLine()
                ' Nothing comes when the run ended while the player typed, as a death ends it.
                If txtCommandLine Is Nothing Then Exit Do
                Runtime.FormAccess.getCommand(txtCommandLine)
                ' DoEvents lets window events run between commands.
                Application.DoEvents()
            Loop
        Else
            Directory.CreateDirectory(Runtime.ProjectDirectory & "Players")
        End If
    End Sub

    ''' <summary>
    ''' Reads the next console line on another thread, so that window events, the battle's timer
    ''' among them, run while the player types. Nothing is returned when the run ends first.
    ''' </summary>
    Private Function ReadLine() As String
        Dim bRunning As Boolean = bEngineRunning
        If lineReader Is Nothing Then lineReader = Threading.Tasks.Task.Run(Function() Console.ReadLine())
        Do Until lineReader.IsCompleted Or bEngineRunning <> bRunning
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        If Not lineReader.IsCompleted Then Return Nothing
        ReadLine = lineReader.Result
        lineReader = Nothing
    End Function

End Module
