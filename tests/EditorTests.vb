''' <summary>
''' Runs the project editor and the room, forest, item and NPC editors against the project that
''' MakeProject writes, then checks that what they save works in the game: the room can be walked
''' into, the item found and used, the NPC greets. Several tests hand off from an editor to the
''' engine through the shared Startup objects, so the editor is hidden or disposed before the
''' runtime window or Startup.Room.Load takes over. Prompts are answered by Answering, whose number
''' of replies fixes how many dialogs each click must open.
''' </summary>
Public Class EditorTests

    <Fact>
    Public Sub NewProjectLoadsBackWithItsMessageStoryAndCredits()
        MakeProject()
        Dim Editor As New frmEditor
        Editor.Show()
        Editor.lstProjects.SelectedItem = "Demo"
        ' One OK reply: loading a project is expected to show exactly one message box.
        Answering(Sub() Editor.mnuProjectLoad.PerformClick(), "OK")
        Assert.True(Editor.chkGUIController.Checked)
        ' Two replies, typed into two input boxes in turn: the project name, then the author name
        ' that the check of Quest.information below expects.
        Answering(Sub() Editor.mnuProjectNew.PerformClick(), "Quest", "Tester")
        ' A DOS-style test run starts only where the Players folder already exists.
        Assert.True(Directory.Exists(Startup.InstallDirectory & "Projects/Quest/Players"))
        ' The new project starts without the settings of the one loaded before it.
        Assert.Null(Startup.Project.StartingRoom)
        Assert.Equal("No starting room found!", Editor.lblStartingRoom.Text)
        Assert.False(Editor.chkGUIController.Checked)
        ' The name of an existing project is refused, and its file is kept.
        Answering(Sub() Editor.mnuProjectNew.PerformClick(), "Quest", "OK")
        Assert.Contains("AuthorName=Tester", File.ReadAllText(Startup.InstallDirectory & "Projects/Quest/Quest.information"))
        Assert.Equal(1, Editor.lstProjects.Items.Cast(Of String).Count(Function(Name) Name = "Quest"))
        Write(Startup.InstallDirectory & "Projects/Quest/Quest.story", "Chapter one", "Chapter two")
        Write(Startup.InstallDirectory & "Projects/Quest/Quest.credits", "By Tester")
        ' Demo is loaded first so that its starting room and GUI setting are in the form when
        ' Quest loads.
        Editor.lstProjects.SelectedItem = "Demo"
        Answering(Sub() Editor.mnuProjectLoad.PerformClick(), "OK")
        Editor.lstProjects.SelectedItem = "Quest"
        Answering(Sub() Editor.mnuProjectLoad.PerformClick(), "OK")
        ' The keys that Quest's file lacks do not keep Demo's values.
        Assert.Equal("No starting room found!", Editor.lblStartingRoom.Text)
        Assert.False(Editor.chkGUIController.Checked)
        Assert.Equal("Invalid Direction", Editor.txtInvalidDirection.Text)
        Assert.Equal("Chapter one", Editor.txtStory.Lines(0))
        Assert.Equal("Chapter two", Editor.txtStory.Lines(1))
        Assert.Equal("By Tester", Editor.txtAboutProject.Lines(0))
        Editor.txtAuthor.Text = "Ann"
        ' Editing the author box is expected to update Startup.AuthorName at once, with no save.
        Assert.Equal("Ann", Startup.AuthorName)
        Editor.Dispose()
    End Sub

    <Fact>
    Public Sub PublishedGameHoldsTheProjectsFolders()
        MakeProject()
        Write(Startup.InstallDirectory & "Projects/Demo/Monsters/Beasts/Rat", "Name=Rat")
        Dim Editor As New frmEditor
        Editor.Show()
        Answering(Sub() Editor.mnuPublish.PerformClick(), "OK")
        ' MakeProject deletes Published beforehand, so the only subfolder is this run's output.
        Dim Published As String = Directory.GetDirectories(Startup.InstallDirectory & "Published")(0)
        Assert.True(File.Exists(Published & "/Demo.exe"))
        Assert.True(File.Exists(Published & "/Worlds/Main/Hall"))
        ' ? matches any one character, so this finds the Monsters folder under any case of its
        ' first letter; the single result must be spelled Monsters, with no differently cased copy
        ' beside it.
        Assert.Equal({"Monsters"}, Directory.GetDirectories(Published, "?onsters").Select(Function(d) Path.GetFileName(d)).ToArray)
        Assert.True(File.Exists(Published & "/Monsters/Beasts/Rat"))
        Editor.Dispose()
    End Sub

    <Fact>
    Public Sub RoomEditorSavesARoomThatTheGameWalksInto()
        Dim Dir As String = MakeProject()
        Write(Dir & "Monsters/Beasts/Rat", "Name=Rat")
        Write(Dir & "Monsters/Beasts/Rat_Description", "A rat.")
        Dim Editor As New frmRoomEditor
        Editor.Show()
        Editor.comWorlds.SelectedItem = "Main"
        Editor.btnNewRoom.PerformClick()
        Editor.txtRoomName.Text = "Dark Cellar"
        Editor.txtFilename.Text = "Cellar"
        Editor.txtDescription.Text = "It is damp."
        Editor.comWestRoom.Text = "Hall"
        Editor.txtWestDescription.Text = "Stairs lead up."
        Editor.txtNorthInvalid.Text = "A wall."
        Editor.comItemCategory.SelectedItem = "Drinks"
        Editor.btnAddItem.PerformClick()
        Editor.comNPCCategory.SelectedItem = "People"
        Editor.btnAddNPC.PerformClick()
        Editor.comMonsterCategory.SelectedItem = "Beasts"
        Assert.Equal(New Object() {"Rat"}, Editor.comMonsters.Items.Cast(Of Object).ToArray)
        ' Two adds and one removal should leave one Rat, the count checked in the cellar further
        ' down.
        Editor.btnAddMonster.PerformClick()
        Editor.btnAddMonster.PerformClick()
        Editor.lstMonsters.SelectedIndex = 0
        Editor.btnRemoveMonster.PerformClick()
        ' One OK: setting the starting room shows one message and records the room's filename,
        ' Cellar, not its display name.
        Answering(Sub() Editor.btnStartingRoom.PerformClick(), "OK")
        Assert.Equal("Cellar", Startup.Project.StartingRoom)
        Editor.lstRooms.SelectedItem = "Hall"
        Editor.btnLoadRoom.PerformClick()
        ' Linking Hall east to Cellar and saving gives the walk below a door into the new room.
        Editor.comEastRoom.Text = "Cellar"
        Editor.btnSave.PerformClick()
        Editor.Hide()

        ' The Hall loaded here is the room that the player leaves by the east door saved above.
        Startup.Room.Load(Dir & "Worlds/Main", "Hall")
        Assert.Equal("Garden", Startup.Room.Information.Doors.North.LinkedRoom)
        Assert.True(Startup.Player.Walk(CPlayer.E_DIRECTION.EAST))
        Assert.Equal("Dark Cellar", Startup.Player.PlayerInformation.RoomName)
        Dim Cellar As CRoom.s_rooms = Startup.Room.Information
        Assert.True(Cellar.StartingRoom)
        Assert.Equal("It is damp.", Cellar.Description)
        Assert.Equal("Stairs lead up.", Cellar.Doors.West.Description)
        Assert.Equal("A wall.", Startup.Room.Messages.InvalidDirection.North_Msg)
        Assert.Equal({"Potion", "Drinks"}, {Cellar.Items.ItemName(0), Cellar.Items.Category(0)})
        Assert.Equal({"Bob", "People"}, {Cellar.NPC.NPCName(0), Cellar.NPC.NPCCategory(0)})
        Assert.Equal(1, Cellar.Monsters.MonsterName.Count)
        Assert.True(Startup.Player.Walk(CPlayer.E_DIRECTION.WEST))
        Assert.Equal("Hall", Startup.Player.PlayerInformation.Room)
    End Sub

    <Fact>
    Public Sub ForestGeneratorRoomsLoad()
        Dim Dir As String = MakeProject()
        ' The generator is expected to place its rooms in the world set here on the shared room.
        Startup.Room.Information.World = "Main"
        Dim Generator As New frmRoomEditor_ForestGenerator
        Generator.Show()
        Generator.txtName.Text = "Oak"
        Answering(Sub() Generator.btnGenerate.PerformClick(), "OK")
        ' A second generation in the same window starts its progress afresh.
        Answering(Sub() Generator.btnGenerate.PerformClick(), "OK")
        ' Oak_8x10 is a generated room; walking east from it fails, while north then west leads to
        ' Oak_7x9, each step lowering one number of the name by one.
        Startup.Room.Load(Dir & "Worlds/Main", "Oak_8x10")
        Assert.Equal("Oak", Startup.Room.Information.Name)
        Assert.Equal("Main", Startup.Room.Information.World)
        Assert.False(Startup.Room.Information.StartingRoom)
        Startup.Player.PlayerInformation.World = "Main"
        Assert.False(Startup.Player.Walk(CPlayer.E_DIRECTION.EAST))
        Assert.True(Startup.Player.Walk(CPlayer.E_DIRECTION.NORTH))
        Assert.True(Startup.Player.Walk(CPlayer.E_DIRECTION.WEST))
        Assert.Equal("Oak_7x9", Startup.Player.PlayerInformation.Room)
        Generator.Dispose()
    End Sub

    <Fact>
    Public Sub ItemFromTheItemEditorIsFoundAndHeals()
        Dim Dir As String = MakeProject()
        Dim Editor As New frmItemEditor
        Editor.Show()
        Editor.comCategories.SelectedItem = "Drinks"
        Editor.txtName.Text = "Elixir"
        Editor.txtOnUsed.Text = "Warmth spreads."
        Editor.txtHealth.Text = "6"
        Editor.btnSave.PerformClick()
        Editor.Hide()
        File.AppendAllText(Dir & "Worlds/Main/Hall", "ItemName=Elixir" & vbLf & "ItemCategory=Drinks" & vbLf)
        Dim Window As frmRuntime = StartRuntime()
        Window.getCommand("find")
        ' The console is cleared after find so that the assert sees only what use prints.
        Window.txtConsole.Clear()
        Window.getCommand("use Elixir")
        Assert.Contains("Warmth spreads.", Window.txtConsole.Text)
        ' The 6 typed as Health is expected to bring the player's health to 18.
        Assert.Equal(18, Startup.Player.PlayerInformation.Stats.Health)
        Window.Dispose()
    End Sub

    <Fact>
    Public Sub NPCFromTheNPCEditorLoadsAndGreets()
        Dim Dir As String = MakeProject()
        Dim Editor As New frmNPC
        Editor.Show()
        Editor.comCategories.SelectedItem = "People"
        Editor.btnNew.PerformClick()
        Editor.txtName.Text = "Ann"
        Editor.txtDialogName.Text = "Welcome"
        Editor.txtDialogCategory.Text = "Greetings"
        Editor.chkInitialDialog.Checked = True
        Editor.txtDialog.Text = "Good day, %player%!"
        Editor.btnSave.PerformClick()
        Editor.lstNPCs.SelectedItem = "Ann"
        ' New then Load clears the form and reads Ann back from disk, so the checks below test the
        ' saved file.
        Editor.btnNew.PerformClick()
        Editor.btnLoad.PerformClick()
        Assert.Equal("Welcome", Editor.txtDialogName.Text)
        ' Any NPC object holds the steps of its own dialog.
        File.AppendAllText(Dir & "Dialogs/Greetings/Welcome", "Command=Give" & vbLf)
        Dim Ann As New CNPC
        ' Ann is loaded into a fresh CNPC, apart from the editor, and must pick up the Command
        ' line appended to its dialog file.
        Ann.Load("Ann", "People")
        Assert.Equal({"Give"}, Ann.Information.Dialog.Executed_Command.Cast(Of String).ToArray)
        Assert.Equal("Good day, %player%!", Editor.txtDialog.Text)
        Assert.True(Editor.chkInitialDialog.Checked)
        Editor.Hide()
        File.AppendAllText(Dir & "Worlds/Main/Hall", "NPCName=Ann" & vbLf & "NPCCategory=People" & vbLf)
        Dim Window As frmRuntime = StartRuntime()
        Window.txtConsole.Clear()
        Window.getCommand("hi Ann")
        Assert.Contains("Ann says: Good day, %player%!", Window.txtConsole.Text)
        Window.Dispose()
    End Sub
End Class
