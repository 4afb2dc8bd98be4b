Imports TBGEngine.TBG.Utility

''' <summary>
''' Editor for the room held in Room. Worlds are the folders under Projects\&lt;ProjectName&gt;\Worlds
''' and rooms are the files in them, each holding every key that CRoom.Load reads. The four doors
''' are kept in arrays in the order of CRoom.E_DOORS: North, South, East, West.
''' </summary>
Public Class frmRoomEditor
    ''' <summary>
    ''' Index i names the door whose controls sit at index i of the four arrays below, and it builds
    ''' keys such as DoorNorthLinked.
    ''' </summary>
    Private DoorNames() As String = {"North", "South", "East", "West"}
    ''' <summary>
    ''' These arrays are filled in frmRoomEditor_Load and are Nothing until then, so nothing that
    ''' indexes them may run earlier.
    ''' </summary>
    Private DoorWorlds(), DoorRooms() As ComboBox
    Private DoorDescriptions(), DoorMessages() As TextBox

    Private Sub frmRoomEditor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The arrays are built before AddWorld and NewRoom run below, since both of them index the
        ' arrays.
        DoorWorlds = New ComboBox() {comNorthWorld, comSouthWorld, comEastWorld, comWestWorld}
        DoorRooms = New ComboBox() {comNorthRoom, comSouthRoom, comEastRoom, comWestRoom}
        DoorDescriptions = New TextBox() {txtNorthDescription, txtSouthDescription, txtEastDescription, txtWestDescription}
        DoorMessages = New TextBox() {txtNorthInvalid, txtSouthInvalid, txtEastInvalid, txtWestInvalid}
        For Each World As ComboBox In DoorWorlds
            ' One handler serves all four world boxes, and DoorWorld_SelectedIndexChanged finds
            ' the door from the sender.
            AddHandler World.SelectedIndexChanged, AddressOf DoorWorld_SelectedIndexChanged
        Next

        If Not IO.Directory.Exists(InstallDirectory & "Projects\" & ProjectName & "\Worlds") Then
            IO.Directory.CreateDirectory(InstallDirectory & "Projects\" & ProjectName & "\Worlds")
        End If
        Dim filemanager As New CFileManager
        filemanager.FindFolders("Projects\" & ProjectName & "\Worlds")
        For Each World As String In filemanager.FoundFolders
            ' AddWorld puts each world in the room's world list and in every door's world list, so
            ' a door can link to a room in another world.
            AddWorld(World)
        Next
        ' The category lists are filled only when their folder exists. Unlike Worlds, these
        ' folders are not created here.
        FillFolders(comItemCategory, "Items")
        FillFolders(comNPCCategory, "NPC")
        FillFolders(comMonsterCategory, "Monsters")

        ' NewRoom gives Room its lists and empties the door room boxes, so the world selection
        ' below sets every door's world to the first world.
        NewRoom()
        ' Setting the index raises SelectedIndexChanged, which lists the world's rooms.
        If comWorlds.Items.Count >= 1 Then comWorlds.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Adds the subfolders of Projects\&lt;ProjectName&gt;\Folder to List without clearing it. Each
    ''' list gets this one call from frmRoomEditor_Load.
    ''' </summary>
    Private Sub FillFolders(ByVal List As ComboBox, ByVal Folder As String)
        If Not IO.Directory.Exists(InstallDirectory & "Projects\" & ProjectName & "\" & Folder) Then Exit Sub
        Dim filemanager As New CFileManager
        filemanager.FindFolders("Projects\" & ProjectName & "\" & Folder)
        For Each Category As String In filemanager.FoundFolders
            List.Items.Add(Category)
        Next
        If List.Items.Count >= 1 Then List.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Lists the files of a folder under the project in List. Monster descriptions are left out.
    ''' </summary>
    Private Sub FillFiles(ByVal List As Object, ByVal Folder As String)
        ' List is an Object, so the same late-bound Items calls work for the ListBox of rooms and
        ' for the ComboBoxes of rooms, items, NPCs and monsters.
        Dim filemanager As New CFileManager
        ' Clearing comes before the folder check, so a world or category with no folder leaves
        ' List empty instead of showing the previous folder's files.
        List.Items.Clear()
        If Not IO.Directory.Exists(InstallDirectory & "Projects\" & ProjectName & "\" & Folder) Then Exit Sub
        filemanager.FindFiles("Projects\" & ProjectName & "\" & Folder, "*.*")
        For Each Name As String In filemanager.FoundFiles
            ' A monster named Rat also has a file named Rat_Description, which is skipped here.
            ' Any file whose name ends in _Description is skipped in every folder.
            If Not Name.EndsWith("_Description") Then List.Items.Add(Name)
        Next
    End Sub

    Private Sub AddWorld(ByVal World As String)
        comWorlds.Items.Add(World)
        For Each DoorWorld As ComboBox In DoorWorlds
            DoorWorld.Items.Add(World)
        Next
    End Sub

    Private Sub comWorlds_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comWorlds.SelectedIndexChanged
        FillFiles(lstRooms, "Worlds\" & comWorlds.Text)
        ' A door's world is the room's own unless another is chosen.
        For i As Integer = 0 To 3
            ' Only doors with no linked room follow the world. With Main chosen, a door already
            ' linked to a room keeps its own world.
            If DoorRooms(i).Text = "" Then DoorWorlds(i).SelectedItem = comWorlds.Text
        Next
    End Sub

    Private Sub DoorWorld_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' sender is one of the four world boxes, so the index is 0 to 3 and names the same door in
        ' DoorRooms.
        Dim i As Integer = Array.IndexOf(DoorWorlds, sender)
        ' The linked room is kept across the refill and written back, so choosing another world
        ' leaves the door's room name as it was, even if that world has no such room.
        Dim Linked As String = DoorRooms(i).Text
        FillFiles(DoorRooms(i), "Worlds\" & DoorWorlds(i).Text)
        DoorRooms(i).Text = Linked
    End Sub

    Private Sub btnNewWorld_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewWorld.Click
        Dim NewWorld As String = InputBox("Enter the name of the world you want to create.", "Create a World")
        ' Cancel and an empty entry both return "".
        If NewWorld = "" Then Exit Sub
        ' A world that is already listed is ignored, so it is never added twice to any list.
        If comWorlds.Items.Contains(NewWorld) Then Exit Sub
        IO.Directory.CreateDirectory(InstallDirectory & "Projects\" & ProjectName & "\Worlds\" & NewWorld)
        AddWorld(NewWorld)
        ' Selecting the world raises comWorlds_SelectedIndexChanged, which lists the empty world
        ' and points the unlinked doors at it.
        comWorlds.SelectedItem = NewWorld
    End Sub

    Private Sub NewRoom()
        Room = New CRoom
        ' The three name and category lists are set up before ShowRoom, which reads their counts,
        ' and before Place adds to them.
        Room.Information.Items.initArrays()
        Room.Information.NPC.initArrays()
        Room.Information.Monsters.initArrays()
        ShowRoom()
    End Sub

    ''' <summary>
    ''' Fills the boxes and lists from Room.
    ''' </summary>
    Private Sub ShowRoom()
        txtRoomName.Text = Room.Information.Name
        txtFilename.Text = Room.Information.Filename
        txtDescription.Text = Room.Information.Description
        txtNPCDescription.Text = Room.Information.NPC.Description
        chkStartRoom.Checked = Room.Information.StartingRoom
        ' Both arrays follow the order North, South, East, West, so index i lines up with the door
        ' controls.
        Dim Doors() As CRoom.s_doorInfo = {Room.Information.Doors.North, Room.Information.Doors.South, Room.Information.Doors.East, Room.Information.Doors.West}
        Dim Messages() As String = {Room.Messages.InvalidDirection.North_Msg, Room.Messages.InvalidDirection.South_Msg, Room.Messages.InvalidDirection.East_Msg, Room.Messages.InvalidDirection.West_Msg}
        For i As Integer = 0 To 3
            ' The room box is emptied before the world changes. If the world box then raises
            ' DoorWorld_SelectedIndexChanged, it carries over an empty name, not the previous
            ' room's link.
            DoorRooms(i).Text = ""
            ' An empty linked world shows the room's own world, which matches the fallback that
            ' btnSave_Click writes.
            If Doors(i).LinkedWorld = "" Then DoorWorlds(i).SelectedItem = comWorlds.Text Else DoorWorlds(i).SelectedItem = Doors(i).LinkedWorld
            ' The room is set after the world, so the refill of the room list cannot overwrite it.
            DoorRooms(i).Text = Doors(i).LinkedRoom
            DoorDescriptions(i).Text = Doors(i).Description
            DoorMessages(i).Text = Messages(i)
        Next
        ShowPlaced(lstItems, Room.Information.Items.ItemName, Room.Information.Items.Category)
        ShowPlaced(lstNPCs, Room.Information.NPC.NPCName, Room.Information.NPC.NPCCategory)
        ShowPlaced(lstMonsters, Room.Information.Monsters.MonsterName, Room.Information.Monsters.MonsterCategory)
    End Sub

    ''' <summary>
    ''' Row i of List shows pair i, for example "Rat (Beasts)", so TakeOut can remove a row from
    ''' both lists by its index. Categories needs at least as many entries as Names.
    ''' </summary>
    Private Sub ShowPlaced(ByVal List As ListBox, ByVal Names As ArrayList, ByVal Categories As ArrayList)
        List.Items.Clear()
        For i As Integer = 0 To Names.Count - 1
            List.Items.Add(Names(i) & " (" & Categories(i) & ")")
        Next
    End Sub

    Private Sub btnNewRoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewRoom.Click
        NewRoom()
    End Sub

    Private Sub btnLoadRoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadRoom.Click
        If lstRooms.SelectedItem = "" Then
            MessageBox.Show("Select a room to load first.", "Load failed", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' The room is read from the world shown in comWorlds, under a full path that includes
        ' InstallDirectory, while SaveFile takes a path without it.
        Room.Load(InstallDirectory & "Projects\" & ProjectName & "\Worlds\" & comWorlds.Text, lstRooms.SelectedItem)
        ShowRoom()
    End Sub

    ''' <summary>
    ''' Writes the room into its world under its file name, which is the room's name when none is
    ''' given, then loads it back into Room. Names and categories are written in pairs, so CRoom.Load
    ''' keeps them at the same index.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If txtRoomName.Text = "" Then
            MessageBox.Show("Please enter a room name!", "Save Failed", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If comWorlds.Text = "" Then
            MessageBox.Show("You need to select a world for this room. Either create a world or select an existing one before saving.", "Failed to save", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' With the name Great Hall and no file name, the room is written to a file named Great
        ' Hall.
        If txtFilename.Text = "" Then txtFilename.Text = txtRoomName.Text

        ' FoundFiles serves as the list of key=value lines that SaveFile writes.
        Dim FM As New CFileManager
        FM.FoundFiles.Add("Roomname=" & txtRoomName.Text)
        FM.FoundFiles.Add("World=" & comWorlds.Text)
        FM.FoundFiles.Add("Filename=" & txtFilename.Text)
        FM.FoundFiles.Add("RoomDescription=" & txtDescription.Text)
        ' A Boolean joined to a string gives True or False.
        FM.FoundFiles.Add("StartRoom=" & chkStartRoom.Checked)
        ' For the north door this gives DoorNorthLinked=, DoorNorthLinkedWorld=,
        ' DoorNorthDescription= and InvalidDirectionNorth= lines.
        For i As Integer = 0 To 3
            FM.FoundFiles.Add("Door" & DoorNames(i) & "Linked=" & DoorRooms(i).Text)
            ' A door with no world falls back to the room's world, which is the same rule ShowRoom
            ' uses when showing the door.
            If DoorWorlds(i).Text = "" Then
                FM.FoundFiles.Add("Door" & DoorNames(i) & "LinkedWorld=" & comWorlds.Text)
            Else
                FM.FoundFiles.Add("Door" & DoorNames(i) & "LinkedWorld=" & DoorWorlds(i).Text)
            End If
            FM.FoundFiles.Add("Door" & DoorNames(i) & "Description=" & DoorDescriptions(i).Text)
            FM.FoundFiles.Add("InvalidDirection" & DoorNames(i) & "=" & DoorMessages(i).Text)
        Next
        ' Each name is written directly before its category, for example ItemName=Sword followed
        ' by ItemCategory=Weapons.
        For i As Integer = 0 To Room.Information.Items.ItemName.Count - 1
            FM.FoundFiles.Add("ItemName=" & Room.Information.Items.ItemName(i))
            FM.FoundFiles.Add("ItemCategory=" & Room.Information.Items.Category(i))
        Next
        For i As Integer = 0 To Room.Information.NPC.NPCName.Count - 1
            FM.FoundFiles.Add("NPCName=" & Room.Information.NPC.NPCName(i))
            FM.FoundFiles.Add("NPCCategory=" & Room.Information.NPC.NPCCategory(i))
        Next
        For i As Integer = 0 To Room.Information.Monsters.MonsterName.Count - 1
            FM.FoundFiles.Add("MonsterName=" & Room.Information.Monsters.MonsterName(i))
            FM.FoundFiles.Add("MonsterCategory=" & Room.Information.Monsters.MonsterCategory(i))
        Next
        FM.FoundFiles.Add("NPCDescription=" & txtNPCDescription.Text)
        FM.SaveFile(txtFilename.Text, "Projects\" & ProjectName & "\Worlds\" & comWorlds.Text)

        ' The list shows the world in comWorlds, which is the world just saved into, so the new
        ' file name belongs there.
        If Not lstRooms.Items.Contains(txtFilename.Text) Then lstRooms.Items.Add(txtFilename.Text)
        ' Reloading makes Room hold what was written, including the World and Filename that
        ' btnStartingRoom_Click reads next.
        Room.Load(InstallDirectory & "Projects\" & ProjectName & "\Worlds\" & comWorlds.Text, txtFilename.Text)
    End Sub

    ''' <summary>
    ''' Saves the room as the starting room and makes it the project's, which Projects &gt; Save
    ''' writes.
    ''' </summary>
    Private Sub btnStartingRoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStartingRoom.Click
        ' The box is checked first, so the saved file holds StartRoom=True.
        chkStartRoom.Checked = True
        btnSave_Click(sender, e)
        ' btnSave_Click returns no result. When it refused to save and Room holds no file name,
        ' nothing is changed.
        If Room.Information.Filename = "" Then Exit Sub
        ' The world and file name come from the reloaded Room, not from the boxes.
        Project.StartingWorld = Room.Information.World
        Project.StartingRoom = Room.Information.Filename
        MessageBox.Show(Room.Information.Name & " is now the starting room. Save the project to keep it.", "Starting Room", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub comItemCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comItemCategory.SelectedIndexChanged
        ' Refilling the item list and selecting its first entry lets btnAddItem_Click place that
        ' item at once.
        FillFiles(comItems, "Items\" & comItemCategory.Text)
        If comItems.Items.Count >= 1 Then comItems.SelectedIndex = 0
    End Sub

    Private Sub comNPCCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comNPCCategory.SelectedIndexChanged
        FillFiles(comNPCs, "NPC\" & comNPCCategory.Text)
        If comNPCs.Items.Count >= 1 Then comNPCs.SelectedIndex = 0
    End Sub

    Private Sub comMonsterCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comMonsterCategory.SelectedIndexChanged
        FillFiles(comMonsters, "Monsters\" & comMonsterCategory.Text)
        If comMonsters.Items.Count >= 1 Then comMonsters.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Empty choices are skipped, and placing the same name again adds a second pair. The category
    ''' stored is the one shown at the moment of placing.
    ''' </summary>
    Private Sub Place(ByVal Choice As ComboBox, ByVal Category As ComboBox, ByVal Names As ArrayList, ByVal Categories As ArrayList, ByVal List As ListBox)
        If Choice.Text = "" Then Exit Sub
        Names.Add(Choice.Text)
        Categories.Add(Category.Text)
        ShowPlaced(List, Names, Categories)
    End Sub

    Private Sub TakeOut(ByVal List As ListBox, ByVal Names As ArrayList, ByVal Categories As ArrayList)
        If List.SelectedIndex < 0 Then Exit Sub
        ' Both lists lose the same index, so names and categories stay paired.
        Names.RemoveAt(List.SelectedIndex)
        ' List is refreshed only after both removals, so its SelectedIndex still points at the
        ' same row for the second RemoveAt.
        Categories.RemoveAt(List.SelectedIndex)
        ShowPlaced(List, Names, Categories)
    End Sub

    Private Sub btnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddItem.Click
        Place(comItems, comItemCategory, Room.Information.Items.ItemName, Room.Information.Items.Category, lstItems)
    End Sub

    Private Sub btnRemoveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveItem.Click
        TakeOut(lstItems, Room.Information.Items.ItemName, Room.Information.Items.Category)
    End Sub

    Private Sub btnAddNPC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNPC.Click
        Place(comNPCs, comNPCCategory, Room.Information.NPC.NPCName, Room.Information.NPC.NPCCategory, lstNPCs)
    End Sub

    Private Sub btnRemoveNPC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveNPC.Click
        TakeOut(lstNPCs, Room.Information.NPC.NPCName, Room.Information.NPC.NPCCategory)
    End Sub

    Private Sub btnAddMonster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddMonster.Click
        Place(comMonsters, comMonsterCategory, Room.Information.Monsters.MonsterName, Room.Information.Monsters.MonsterCategory, lstMonsters)
    End Sub

    Private Sub btnRemoveMonster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveMonster.Click
        TakeOut(lstMonsters, Room.Information.Monsters.MonsterName, Room.Information.Monsters.MonsterCategory)
    End Sub

    ''' <summary>
    ''' Opens the Forest Generator for the selected world. It replaces Room for every room it makes,
    ''' so a new room is started once it closes.
    ''' </summary>
    Private Sub btnForest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForest.Click
        If comWorlds.Text = "" Then
            MessageBox.Show("Select or create the world the forest is generated into first.", "Forest Generator", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' The chosen world is stored on Room before the generator opens.
        Room.Information.World = comWorlds.Text
        Dim Generator As New frmRoomEditor_ForestGenerator
        ' ShowDialog blocks here until the generator closes.
        Generator.ShowDialog(Me)
        ' The room list is refreshed, so the rooms the generator wrote appear in it.
        FillFiles(lstRooms, "Worlds\" & comWorlds.Text)
        NewRoom()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' frmEditor waits while this editor is visible.
        Me.Hide()
    End Sub
End Class
