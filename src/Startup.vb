' Runs the program in one of two modes chosen by the executable's name, and holds the shared state
' that both modes use: the project, runtime, player and game-object instances. The editor mode
' shows the editor form and pumps window events until it is hidden. The game mode loads the
' project, then either hands control to the console loop in DosRuntime or shows the startup form
' and pumps events while bEngineRunning stays True. Logging, random numbers and event-pumping
' waits serve both modes.
Imports Microsoft.Win32
Imports System.IO
Module Startup
    Public Const EngineVersion As String = "1.3"
    Public Const DevelopmentStage As String = "Pre-Alpha"
    Public InstallDirectory As String = Application.StartupPath & "\"
    Public ProjectName$
    Public AuthorName$
    Public ProjectVersion$
    Public LogFilename As String = "TBGEngine.log"
    Public useLog As Boolean = True
    Public bEditorRunning As Boolean = False
    Public bEngineRunning As Boolean = False
    Public Project As New TBG.CProject
    Public Runtime As New TBG.Runtimes.CRunTimes
    Public Player As New TBG.Runtimes.CPlayer
    Public Room As New CRoom
    Public Item As New TBG.Runtimes.CItems
    Public NPC As New CNPC
    Public Monster As New CMonster
    Public Skill As New CSkills
    Public Core As TBG.CCore = New TBG.CCore
    Public BattleSystem As New CBattleSystem

    Public Structure s_battle
        Dim attackmonster As Boolean
        Dim run As Boolean
        Dim monstername As String
    End Structure

    <STAThread()> _
    Public Sub main()
        Dim s As String = Diagnostics.Process.GetCurrentProcess.MainModule.ModuleName
        Dim App As String = IO.Path.GetFileNameWithoutExtension(s)
        ' The name test ignores case, so "TBGEditor.exe" opens the editor, while "MyGame.exe" runs
        ' a game.
        If (App.ToString.ToLower.StartsWith("tbg")) Then
            Log("Starting the Text Based Game Engine...", True)
            Log("Startup time: " & DateTime.Now)
            Log("Loading Engine's Development Environment...")
            Dim frmEditor As New frmEditor
            frmEditor.Show()
            ' Hiding the editor ends this loop, and End then stops the whole process.
            Do While (frmEditor.Visible = True)
                System.Windows.Forms.Application.DoEvents()
            Loop
            End
        Else
            ' Exiting here on a testing state means no project is loaded.
            If Project.CheckTestingState = True Then Exit Sub
            Project.LoadProject()
            If (Runtime.bDosMode = True) Then
                DosRuntime.StartProject()
            Else
                Dim frmStartup As New frmStartup
                LogFilename = App & ".log"
                Log("Starting the Text Based Game Engine...", True)
                Log("Startup time: " & DateTime.Now)
                Log("Loading " & App & "...")
                bEngineRunning = True
                frmStartup.Show()
                ' Code elsewhere must set bEngineRunning to False to reach the End below.
                Do While (bEngineRunning = True)
                    System.Windows.Forms.Application.DoEvents()
                Loop
                End
            End If
        End If
    End Sub
    Public Sub wait(ByVal seconds As Integer)
        Dim time1 As DateTime
        time1 = DateTime.Now
        ' The body runs at least once, so wait(0) still handles one round of events before
        ' returning.
        Do
            Application.DoEvents()
        Loop Until DateTime.Now.Subtract(time1).TotalSeconds >= seconds
    End Sub
    Public Function Rand(ByVal min As Integer, ByVal max As Integer) As Integer
        ' One generator serves every call; new time-seeded ones in quick succession repeat values.
        Static rnd As New Random
        Dim ret As Integer
        ' The upper bound is exclusive, so Rand(1, 6) yields 1 through 5.
        ret = rnd.Next(min, max)
        Return ret
    End Function
    Public Sub Log(ByVal Information As String, Optional ByVal Overwrite As Boolean = False)
        If useLog = False Then Exit Sub
        Dim f As Integer = FreeFile()
        ' An overwrite truncates the file, which is how each run starts a fresh log.
        If (Overwrite = True) Then
            FileOpen(f, InstallDirectory & LogFilename, OpenMode.Output, OpenAccess.Write)
        Else
            FileOpen(f, InstallDirectory & LogFilename, OpenMode.Append, OpenAccess.Write)
        End If
        ' Lines are echoed to the console only outside DOS mode.
        If (Runtime.bDosMode = False) Then Console.WriteLine(Information)
        PrintLine(f, Information)
        FileClose(f)
    End Sub
End Module
