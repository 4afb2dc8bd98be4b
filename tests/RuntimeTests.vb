''' <summary>
''' Plays the Demo project through the runtime window's command line, sending each command to
''' getCommand and reading what it prints to txtConsole. The Run helper clears the console first, so
''' each assert sees only one command's output. The tests cover moving, the info commands, items,
''' NPC talk, saving, the GUI controller panel and ending a test run.
''' </summary>
Public Class RuntimeTests

    Private Function Run(ByVal Window As frmRuntime, ByVal Command As String) As String
        Window.txtConsole.Clear()
        Window.getCommand(Command)
        Return Window.txtConsole.Text
    End Function

    <Fact>
    Public Sub ShownWindowStartsTheGameInTheRoomWithTheStoryOnItsOwnLines()
        MakeProject()
        Dim Window As frmRuntime = StartRuntime()
        ' The shown window is expected to register itself as the runtime's form.
        Assert.Same(Window, Startup.Runtime.FormAccess)
        Assert.Contains("Once upon a time" & vbCrLf & "there was a hall.", Window.txtConsole.Text)
        Assert.Contains("A cold hall.", Window.txtConsole.Text)
        Assert.Equal("Current Location: Great Hall", Window.lblLocation.Text)
        Assert.Equal("Bob", Window.comNPC.Text)
        Window.Dispose()
    End Sub

    <Fact>
    Public Sub WalkMovesThroughADoorAndSaysSoWhereThereIsNone()
        MakeProject()
        Dim Window As frmRuntime = StartRuntime()
        ' Hall's only door leads north to Garden; Garden has no west door, so the message that
        ' MakeProject sets is expected.
        Assert.Contains("Flowers everywhere.", Run(Window, "walk north"))
        Assert.Equal("Garden", Startup.Player.PlayerInformation.Room)
        Assert.Contains("You can't go that way.", Run(Window, "walk west"))
        Window.Dispose()
    End Sub

    <Fact>
    Public Sub LookAboutStatsHelpAndClsShowTheirText()
        MakeProject()
        Dim Window As frmRuntime = StartRuntime()
        Assert.Contains("A door leads north.", Run(Window, "look"))
        ' about prints the credits file, with its lines joined by vbCrLf.
        Assert.Contains("Made by Tester" & vbCrLf & "Thanks for playing", Run(Window, "about"))
        Assert.Contains("Your Name: Hero", Run(Window, "stats"))
        Assert.Contains("- walk Direction", Run(Window, "help"))
        ' Text is put in first so that cls has something to clear.
        Window.txtConsole.Text = "old"
        Window.getCommand("cls")
        Assert.Equal("", Window.txtConsole.Text)
        Assert.Contains("'dance' is not a command", Run(Window, "dance"))
        Window.Dispose()
    End Sub

    <Fact>
    Public Sub FindInventoryAndUseAnItem()
        MakeProject()
        Dim Window As frmRuntime = StartRuntime()
        Assert.Contains("No items available", Run(Window, "inventory"))
        Assert.Contains("You found a Potion!", Run(Window, "find"))
        ' Hall holds one Potion, so a second find has nothing left.
        Assert.Contains("Nothing There.", Run(Window, "find"))
        Assert.Contains("Item 0: Potion", Run(Window, "inv"))
        Dim Health As Long = Startup.Player.PlayerInformation.Stats.Health
        Dim Used As String = Run(Window, "use Potion")
        Assert.Contains("Item used.", Used)
        Assert.Contains("You feel better.", Used)
        ' The Potion file's Health=5 is added to the health read before use.
        Assert.Equal(Health + 5, Startup.Player.PlayerInformation.Stats.Health)
        ' The used potion must leave the item combo.
        Assert.Equal(0, Window.comItems.Items.Count)
        Assert.Contains("Please specify which item", Run(Window, "use"))
        Window.Dispose()
    End Sub

    <Fact>
    Public Sub HiTalksToTheNPCAndTheControllerDoesTheSame()
        MakeProject()
        Dim Window As frmRuntime = StartRuntime()
        Assert.Contains("Bob says: Hello traveller!", Run(Window, "hi Bob"))
        ' A start of the name just before it does not hide the name.
        Assert.Contains("Bob says: Hello traveller!", Run(Window, "hi bbob"))
        Window.txtConsole.Clear()
        ' The Talk button is expected to act on the NPC picked in comNPC, Bob, and give the same
        ' greeting.
        Window.btnTalk.PerformClick()
        Assert.Contains("Bob says: Hello traveller!", Window.txtConsole.Text)
        Window.Dispose()
    End Sub

    <Fact>
    Public Sub SaveWritesThePlayerWhereHeStands()
        Dim Dir As String = MakeProject()
        Dim Window As frmRuntime = StartRuntime()
        Run(Window, "walk north")
        Assert.Contains("Game saved.", Run(Window, "save"))
        ' The saved file names the room where the player stands after the walk, Garden.
        Assert.Contains("Room=Garden", File.ReadAllText(Dir & "Players/Hero.information"))
        Window.Dispose()
    End Sub

    <Fact>
    Public Sub GuiControllerFollowsTheProjectAndTheGuiCommand()
        MakeProject()
        ' useGUI is set off before the window shows, so the panel starts hidden.
        Startup.Project.useGUI = False
        Dim Window As frmRuntime = StartRuntime()
        Assert.False(Window.grpControl.Visible)
        Window.getCommand("gui")
        Assert.True(Window.grpControl.Visible)
        Window.Dispose()
    End Sub

    <Fact>
    Public Sub ExitAndClosingTheWindowEndATestRun()
        MakeProject()
        Dim Window As frmRuntime = StartRuntime()
        Window.getCommand("exit")
        Assert.False(Startup.Project.bTesting)
        ' exit ends the test run and disposes the window; closing ends it too, so the flag is set
        ' back between the two.
        Assert.True(Window.IsDisposed)
        Startup.Project.bTesting = True
        Window = StartRuntime()
        Window.Close()
        Assert.False(Startup.Project.bTesting)
    End Sub
End Class
