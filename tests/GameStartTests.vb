''' <summary>
''' Checks how a game starts: a round trip of project settings through save and LoadProject, the
''' startup window that lists, creates and deletes players, a DOS-style run driven through
''' redirected console streams, and the custom player window. Each test rebuilds the Demo project
''' with MakeProject, and several set Startup.Project.bTesting back to True once their window is
''' gone.
''' </summary>
Public Class GameStartTests

    <Fact>
    Public Sub LoadProjectReadsEverySettingThatSaveWrites()
        MakeProject()
        Startup.ProjectVersion = "V2"
        Startup.Runtime.bDosMode = True
        Startup.Project.Messages.InvalidDirection = "No way."
        Startup.Project.Messages.NPCDescription = "waves."
        Startup.Project.save()
        ' Clearing every value before loading means each assert below can pass only if LoadProject
        ' reads it back from the saved file.
        Startup.ProjectVersion = ""
        Startup.Runtime.bDosMode = False
        Startup.Project.Messages = New TBG.CProject.s_messages
        Startup.Project.LoadProject()
        Assert.Equal("V2", Startup.ProjectVersion)
        Assert.True(Startup.Runtime.bDosMode)
        Assert.Equal("No way.", Startup.Project.Messages.InvalidDirection)
        Assert.Equal("waves.", Startup.Project.Messages.NPCDescription)
    End Sub

    <Fact>
    Public Sub StartupWindowListsEachPlayerOnce()
        MakeProject()
        ' A published game loads the project in main and again when the startup window opens.
        Startup.Project.LoadProject()
        Dim Window As New frmStartup
        Window.Show()
        ' Hero appears once although the project was loaded twice, so a second load must not add
        ' the players again.
        Assert.Equal(New Object() {"Hero"}, Window.lstPlayers.Items.Cast(Of Object).ToArray)
        Window.Dispose()
        Startup.Project.bTesting = True
    End Sub

    <Fact>
    Public Sub NewPlayerStandsInTheStartingRoomAndDeleteRemovesItsFiles()
        Dim Dir As String = MakeProject()
        File.AppendAllText(Dir & "Demo.information", "DosStyle=True" & vbLf)
        Dim Window As New frmStartup
        Window.Show()
        ' A test run keeps the mode that the editor's box shows, whatever was saved.
        Assert.False(Startup.Runtime.bDosMode)
        Answering(Sub() Window.btnCreate.PerformClick(), "Newbie")
        Assert.Contains("Newbie", Window.lstPlayers.Items.Cast(Of String))
        ' The file holds the starting room's display name, Great Hall, taken from Hall's Roomname
        ' line.
        Assert.Contains("RoomName=Great Hall", File.ReadAllText(Dir & "Players/Newbie.information"))
        Window.lstPlayers.SelectedItem = "Newbie"
        Assert.Equal("Current Location: Great Hall", Window.lblLocation.Text)
        ' An items file is added so that Delete has to remove every file of the player, not only
        ' the information file.
        File.WriteAllText(Dir & "Players/Newbie.items", "Great Hall")
        Answering(Sub() Window.btnDelete.PerformClick(), "OK")
        Assert.False(File.Exists(Dir & "Players/Newbie.information"))
        Assert.False(File.Exists(Dir & "Players/Newbie.items"))
        Window.Dispose()
        Startup.Project.bTesting = True
    End Sub

    <Fact>
    Public Sub DosStyleTestRunCreatesACharacterAndExitReturnsToTheEditor()
        Dim Dir As String = MakeProject()
        Startup.Runtime.bDosMode = True
        Dim Output As New StringWriter
        Dim OldIn As TextReader = Console.In, OldOut As TextWriter = Console.Out
        ' Console input answers three prompts in order: the name Newbie, then y, then the exit
        ' command.
        Console.SetIn(New StringReader("Newbie" & vbLf & "y" & vbLf & "exit" & vbLf))
        Console.SetOut(Output)
        ' Finally restores the real console and the GUI mode even when StartProject throws, so
        ' later tests are not affected.
        Try
            DosRuntime.StartProject()
        Finally
            Console.SetIn(OldIn)
            Console.SetOut(OldOut)
            Startup.Runtime.bDosMode = False
        End Try
        Assert.True(File.Exists(Dir & "Players/Newbie.information"))
        Assert.Contains("Once upon a time" & vbCrLf & "there was a hall.", Output.ToString)
        Assert.True(Output.ToString.IndexOf("there was a hall.") < Output.ToString.IndexOf("A cold hall."))
        Assert.False(Startup.Project.bTesting)
        Assert.False(Startup.bEngineRunning)
    End Sub

    <Fact>
    Public Sub CustomPlayerRestoresTheLastCustomCharacter()
        Dim Dir As String = MakeProject()
        Write(Dir & "Worlds/Cave/Den", "Roomname=Den")
        Write(Dir & "Worlds/Cave/Pit", "Roomname=Pit")
        ' The file keeps the order that Load Player writes: the room before its world.
        File.WriteAllLines(Dir & "custom.player", {"Name=Zed", "Room=Den", "World=Cave", "Defense=7", "Gold=50"})
        Dim Window As New frmCustomPlayer
        Window.Show()
        Assert.Equal("Zed", Window.txtName.Text)
        ' Room comes before World in the file, yet both combos are expected filled, with Cave and
        ' Den.
        Assert.Equal({"Cave", "Den"}, {Window.comWorlds.Text, Window.comRooms.Text})
        Window.btnLoad.PerformClick()
        Assert.Equal(7, Startup.Player.PlayerInformation.Stats.Defense)
        ' Load is expected to open a window held in Startup.Runtime.FormAccess, which is disposed
        ' here so that it does not outlive the test.
        Startup.Runtime.FormAccess.Dispose()
    End Sub
End Class
