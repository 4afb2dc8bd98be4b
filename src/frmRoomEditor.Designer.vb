<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRoomEditor
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents grpWorlds As System.Windows.Forms.GroupBox
    Friend WithEvents comWorlds As System.Windows.Forms.ComboBox
    Friend WithEvents btnNewWorld As System.Windows.Forms.Button
    Friend WithEvents lblRooms As System.Windows.Forms.Label
    Friend WithEvents lstRooms As System.Windows.Forms.ListBox
    Friend WithEvents btnNewRoom As System.Windows.Forms.Button
    Friend WithEvents btnLoadRoom As System.Windows.Forms.Button
    Friend WithEvents btnForest As System.Windows.Forms.Button
    Friend WithEvents grpRoom As System.Windows.Forms.GroupBox
    Friend WithEvents lblRoomName As System.Windows.Forms.Label
    Friend WithEvents txtRoomName As System.Windows.Forms.TextBox
    Friend WithEvents lblFilename As System.Windows.Forms.Label
    Friend WithEvents txtFilename As System.Windows.Forms.TextBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblNPCDescription As System.Windows.Forms.Label
    Friend WithEvents txtNPCDescription As System.Windows.Forms.TextBox
    Friend WithEvents chkStartRoom As System.Windows.Forms.CheckBox
    Friend WithEvents grpDoors As System.Windows.Forms.GroupBox
    Friend WithEvents lblNorth As System.Windows.Forms.Label
    Friend WithEvents comNorthWorld As System.Windows.Forms.ComboBox
    Friend WithEvents comNorthRoom As System.Windows.Forms.ComboBox
    Friend WithEvents txtNorthDescription As System.Windows.Forms.TextBox
    Friend WithEvents txtNorthInvalid As System.Windows.Forms.TextBox
    Friend WithEvents lblSouth As System.Windows.Forms.Label
    Friend WithEvents comSouthWorld As System.Windows.Forms.ComboBox
    Friend WithEvents comSouthRoom As System.Windows.Forms.ComboBox
    Friend WithEvents txtSouthDescription As System.Windows.Forms.TextBox
    Friend WithEvents txtSouthInvalid As System.Windows.Forms.TextBox
    Friend WithEvents lblEast As System.Windows.Forms.Label
    Friend WithEvents comEastWorld As System.Windows.Forms.ComboBox
    Friend WithEvents comEastRoom As System.Windows.Forms.ComboBox
    Friend WithEvents txtEastDescription As System.Windows.Forms.TextBox
    Friend WithEvents txtEastInvalid As System.Windows.Forms.TextBox
    Friend WithEvents lblWest As System.Windows.Forms.Label
    Friend WithEvents comWestWorld As System.Windows.Forms.ComboBox
    Friend WithEvents comWestRoom As System.Windows.Forms.ComboBox
    Friend WithEvents txtWestDescription As System.Windows.Forms.TextBox
    Friend WithEvents txtWestInvalid As System.Windows.Forms.TextBox
    Friend WithEvents grpContents As System.Windows.Forms.GroupBox
    Friend WithEvents lblItems As System.Windows.Forms.Label
    Friend WithEvents comItemCategory As System.Windows.Forms.ComboBox
    Friend WithEvents comItems As System.Windows.Forms.ComboBox
    Friend WithEvents btnAddItem As System.Windows.Forms.Button
    Friend WithEvents btnRemoveItem As System.Windows.Forms.Button
    Friend WithEvents lstItems As System.Windows.Forms.ListBox
    Friend WithEvents lblNPCs As System.Windows.Forms.Label
    Friend WithEvents comNPCCategory As System.Windows.Forms.ComboBox
    Friend WithEvents comNPCs As System.Windows.Forms.ComboBox
    Friend WithEvents btnAddNPC As System.Windows.Forms.Button
    Friend WithEvents btnRemoveNPC As System.Windows.Forms.Button
    Friend WithEvents lstNPCs As System.Windows.Forms.ListBox
    Friend WithEvents lblMonsters As System.Windows.Forms.Label
    Friend WithEvents comMonsterCategory As System.Windows.Forms.ComboBox
    Friend WithEvents comMonsters As System.Windows.Forms.ComboBox
    Friend WithEvents btnAddMonster As System.Windows.Forms.Button
    Friend WithEvents btnRemoveMonster As System.Windows.Forms.Button
    Friend WithEvents lstMonsters As System.Windows.Forms.ListBox
    Friend WithEvents btnStartingRoom As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpWorlds = New System.Windows.Forms.GroupBox
        Me.comWorlds = New System.Windows.Forms.ComboBox
        Me.btnNewWorld = New System.Windows.Forms.Button
        Me.lblRooms = New System.Windows.Forms.Label
        Me.lstRooms = New System.Windows.Forms.ListBox
        Me.btnNewRoom = New System.Windows.Forms.Button
        Me.btnLoadRoom = New System.Windows.Forms.Button
        Me.btnForest = New System.Windows.Forms.Button
        Me.grpRoom = New System.Windows.Forms.GroupBox
        Me.lblRoomName = New System.Windows.Forms.Label
        Me.txtRoomName = New System.Windows.Forms.TextBox
        Me.lblFilename = New System.Windows.Forms.Label
        Me.txtFilename = New System.Windows.Forms.TextBox
        Me.lblDescription = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.lblNPCDescription = New System.Windows.Forms.Label
        Me.txtNPCDescription = New System.Windows.Forms.TextBox
        Me.chkStartRoom = New System.Windows.Forms.CheckBox
        Me.grpDoors = New System.Windows.Forms.GroupBox
        Me.lblNorth = New System.Windows.Forms.Label
        Me.comNorthWorld = New System.Windows.Forms.ComboBox
        Me.comNorthRoom = New System.Windows.Forms.ComboBox
        Me.txtNorthDescription = New System.Windows.Forms.TextBox
        Me.txtNorthInvalid = New System.Windows.Forms.TextBox
        Me.lblSouth = New System.Windows.Forms.Label
        Me.comSouthWorld = New System.Windows.Forms.ComboBox
        Me.comSouthRoom = New System.Windows.Forms.ComboBox
        Me.txtSouthDescription = New System.Windows.Forms.TextBox
        Me.txtSouthInvalid = New System.Windows.Forms.TextBox
        Me.lblEast = New System.Windows.Forms.Label
        Me.comEastWorld = New System.Windows.Forms.ComboBox
        Me.comEastRoom = New System.Windows.Forms.ComboBox
        Me.txtEastDescription = New System.Windows.Forms.TextBox
        Me.txtEastInvalid = New System.Windows.Forms.TextBox
        Me.lblWest = New System.Windows.Forms.Label
        Me.comWestWorld = New System.Windows.Forms.ComboBox
        Me.comWestRoom = New System.Windows.Forms.ComboBox
        Me.txtWestDescription = New System.Windows.Forms.TextBox
        Me.txtWestInvalid = New System.Windows.Forms.TextBox
        Me.grpContents = New System.Windows.Forms.GroupBox
        Me.lblItems = New System.Windows.Forms.Label
        Me.comItemCategory = New System.Windows.Forms.ComboBox
        Me.comItems = New System.Windows.Forms.ComboBox
        Me.btnAddItem = New System.Windows.Forms.Button
        Me.btnRemoveItem = New System.Windows.Forms.Button
        Me.lstItems = New System.Windows.Forms.ListBox
        Me.lblNPCs = New System.Windows.Forms.Label
        Me.comNPCCategory = New System.Windows.Forms.ComboBox
        Me.comNPCs = New System.Windows.Forms.ComboBox
        Me.btnAddNPC = New System.Windows.Forms.Button
        Me.btnRemoveNPC = New System.Windows.Forms.Button
        Me.lstNPCs = New System.Windows.Forms.ListBox
        Me.lblMonsters = New System.Windows.Forms.Label
        Me.comMonsterCategory = New System.Windows.Forms.ComboBox
        Me.comMonsters = New System.Windows.Forms.ComboBox
        Me.btnAddMonster = New System.Windows.Forms.Button
        Me.btnRemoveMonster = New System.Windows.Forms.Button
        Me.lstMonsters = New System.Windows.Forms.ListBox
        Me.btnStartingRoom = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.grpWorlds.SuspendLayout()
        Me.grpRoom.SuspendLayout()
        Me.grpDoors.SuspendLayout()
        Me.grpContents.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpWorlds
        '
        Me.grpWorlds.Controls.Add(Me.comWorlds)
        Me.grpWorlds.Controls.Add(Me.btnNewWorld)
        Me.grpWorlds.Controls.Add(Me.lblRooms)
        Me.grpWorlds.Controls.Add(Me.lstRooms)
        Me.grpWorlds.Controls.Add(Me.btnNewRoom)
        Me.grpWorlds.Controls.Add(Me.btnLoadRoom)
        Me.grpWorlds.Controls.Add(Me.btnForest)
        Me.grpWorlds.Location = New System.Drawing.Point(0, 0)
        Me.grpWorlds.Name = "grpWorlds"
        Me.grpWorlds.Size = New System.Drawing.Size(176, 512)
        Me.grpWorlds.TabIndex = 0
        Me.grpWorlds.TabStop = False
        Me.grpWorlds.Text = "Worlds"
        '
        'comWorlds
        '
        Me.comWorlds.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comWorlds.Location = New System.Drawing.Point(8, 18)
        Me.comWorlds.Name = "comWorlds"
        Me.comWorlds.Size = New System.Drawing.Size(160, 21)
        Me.comWorlds.TabIndex = 1
        '
        'btnNewWorld
        '
        Me.btnNewWorld.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNewWorld.Location = New System.Drawing.Point(8, 44)
        Me.btnNewWorld.Name = "btnNewWorld"
        Me.btnNewWorld.Size = New System.Drawing.Size(160, 24)
        Me.btnNewWorld.TabIndex = 2
        Me.btnNewWorld.Text = "New World"
        '
        'lblRooms
        '
        Me.lblRooms.Location = New System.Drawing.Point(8, 76)
        Me.lblRooms.Name = "lblRooms"
        Me.lblRooms.Size = New System.Drawing.Size(160, 16)
        Me.lblRooms.Text = "Rooms in this world:"
        '
        'lstRooms
        '
        Me.lstRooms.Location = New System.Drawing.Point(8, 94)
        Me.lstRooms.Name = "lstRooms"
        Me.lstRooms.Size = New System.Drawing.Size(160, 300)
        Me.lstRooms.TabIndex = 3
        '
        'btnNewRoom
        '
        Me.btnNewRoom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNewRoom.Location = New System.Drawing.Point(8, 404)
        Me.btnNewRoom.Name = "btnNewRoom"
        Me.btnNewRoom.Size = New System.Drawing.Size(76, 24)
        Me.btnNewRoom.TabIndex = 4
        Me.btnNewRoom.Text = "New Room"
        '
        'btnLoadRoom
        '
        Me.btnLoadRoom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLoadRoom.Location = New System.Drawing.Point(92, 404)
        Me.btnLoadRoom.Name = "btnLoadRoom"
        Me.btnLoadRoom.Size = New System.Drawing.Size(76, 24)
        Me.btnLoadRoom.TabIndex = 5
        Me.btnLoadRoom.Text = "Load Room"
        '
        'btnForest
        '
        Me.btnForest.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnForest.Location = New System.Drawing.Point(8, 436)
        Me.btnForest.Name = "btnForest"
        Me.btnForest.Size = New System.Drawing.Size(160, 24)
        Me.btnForest.TabIndex = 6
        Me.btnForest.Text = "Forest Generator"
        '
        'grpRoom
        '
        Me.grpRoom.Controls.Add(Me.lblRoomName)
        Me.grpRoom.Controls.Add(Me.txtRoomName)
        Me.grpRoom.Controls.Add(Me.lblFilename)
        Me.grpRoom.Controls.Add(Me.txtFilename)
        Me.grpRoom.Controls.Add(Me.lblDescription)
        Me.grpRoom.Controls.Add(Me.txtDescription)
        Me.grpRoom.Controls.Add(Me.lblNPCDescription)
        Me.grpRoom.Controls.Add(Me.txtNPCDescription)
        Me.grpRoom.Controls.Add(Me.chkStartRoom)
        Me.grpRoom.Location = New System.Drawing.Point(176, 0)
        Me.grpRoom.Name = "grpRoom"
        Me.grpRoom.Size = New System.Drawing.Size(304, 160)
        Me.grpRoom.TabIndex = 7
        Me.grpRoom.TabStop = False
        Me.grpRoom.Text = "Room"
        '
        'lblRoomName
        '
        Me.lblRoomName.Location = New System.Drawing.Point(8, 20)
        Me.lblRoomName.Name = "lblRoomName"
        Me.lblRoomName.Size = New System.Drawing.Size(88, 16)
        Me.lblRoomName.Text = "Name:"
        '
        'txtRoomName
        '
        Me.txtRoomName.Location = New System.Drawing.Point(96, 18)
        Me.txtRoomName.Name = "txtRoomName"
        Me.txtRoomName.Size = New System.Drawing.Size(200, 20)
        Me.txtRoomName.TabIndex = 8
        Me.txtRoomName.Text = ""
        '
        'lblFilename
        '
        Me.lblFilename.Location = New System.Drawing.Point(8, 44)
        Me.lblFilename.Name = "lblFilename"
        Me.lblFilename.Size = New System.Drawing.Size(88, 16)
        Me.lblFilename.Text = "File name:"
        '
        'txtFilename
        '
        Me.txtFilename.Location = New System.Drawing.Point(96, 42)
        Me.txtFilename.Name = "txtFilename"
        Me.txtFilename.Size = New System.Drawing.Size(200, 20)
        Me.txtFilename.TabIndex = 9
        Me.txtFilename.Text = ""
        '
        'lblDescription
        '
        Me.lblDescription.Location = New System.Drawing.Point(8, 68)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(88, 16)
        Me.lblDescription.Text = "Description:"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(96, 66)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(200, 20)
        Me.txtDescription.TabIndex = 10
        Me.txtDescription.Text = ""
        '
        'lblNPCDescription
        '
        Me.lblNPCDescription.Location = New System.Drawing.Point(8, 92)
        Me.lblNPCDescription.Name = "lblNPCDescription"
        Me.lblNPCDescription.Size = New System.Drawing.Size(88, 16)
        Me.lblNPCDescription.Text = "NPC description:"
        '
        'txtNPCDescription
        '
        Me.txtNPCDescription.Location = New System.Drawing.Point(96, 90)
        Me.txtNPCDescription.Name = "txtNPCDescription"
        Me.txtNPCDescription.Size = New System.Drawing.Size(200, 20)
        Me.txtNPCDescription.TabIndex = 11
        Me.txtNPCDescription.Text = ""
        '
        'chkStartRoom
        '
        Me.chkStartRoom.Location = New System.Drawing.Point(8, 116)
        Me.chkStartRoom.Name = "chkStartRoom"
        Me.chkStartRoom.Size = New System.Drawing.Size(288, 20)
        Me.chkStartRoom.TabIndex = 12
        Me.chkStartRoom.Text = "This is the starting room"
        '
        'grpDoors
        '
        Me.grpDoors.Controls.Add(Me.lblNorth)
        Me.grpDoors.Controls.Add(Me.comNorthWorld)
        Me.grpDoors.Controls.Add(Me.comNorthRoom)
        Me.grpDoors.Controls.Add(Me.txtNorthDescription)
        Me.grpDoors.Controls.Add(Me.txtNorthInvalid)
        Me.grpDoors.Controls.Add(Me.lblSouth)
        Me.grpDoors.Controls.Add(Me.comSouthWorld)
        Me.grpDoors.Controls.Add(Me.comSouthRoom)
        Me.grpDoors.Controls.Add(Me.txtSouthDescription)
        Me.grpDoors.Controls.Add(Me.txtSouthInvalid)
        Me.grpDoors.Controls.Add(Me.lblEast)
        Me.grpDoors.Controls.Add(Me.comEastWorld)
        Me.grpDoors.Controls.Add(Me.comEastRoom)
        Me.grpDoors.Controls.Add(Me.txtEastDescription)
        Me.grpDoors.Controls.Add(Me.txtEastInvalid)
        Me.grpDoors.Controls.Add(Me.lblWest)
        Me.grpDoors.Controls.Add(Me.comWestWorld)
        Me.grpDoors.Controls.Add(Me.comWestRoom)
        Me.grpDoors.Controls.Add(Me.txtWestDescription)
        Me.grpDoors.Controls.Add(Me.txtWestInvalid)
        Me.grpDoors.Location = New System.Drawing.Point(176, 160)
        Me.grpDoors.Name = "grpDoors"
        Me.grpDoors.Size = New System.Drawing.Size(304, 352)
        Me.grpDoors.TabIndex = 13
        Me.grpDoors.TabStop = False
        Me.grpDoors.Text = "Doors (world, room, description, message when there is no door)"
        '
        'lblNorth
        '
        Me.lblNorth.Location = New System.Drawing.Point(8, 16)
        Me.lblNorth.Name = "lblNorth"
        Me.lblNorth.Size = New System.Drawing.Size(288, 16)
        Me.lblNorth.Text = "North:"
        '
        'comNorthWorld
        '
        Me.comNorthWorld.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comNorthWorld.Location = New System.Drawing.Point(8, 32)
        Me.comNorthWorld.Name = "comNorthWorld"
        Me.comNorthWorld.Size = New System.Drawing.Size(136, 21)
        Me.comNorthWorld.TabIndex = 14
        '
        'comNorthRoom
        '
        Me.comNorthRoom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.comNorthRoom.Location = New System.Drawing.Point(152, 32)
        Me.comNorthRoom.Name = "comNorthRoom"
        Me.comNorthRoom.Size = New System.Drawing.Size(144, 21)
        Me.comNorthRoom.TabIndex = 15
        '
        'txtNorthDescription
        '
        Me.txtNorthDescription.Location = New System.Drawing.Point(8, 56)
        Me.txtNorthDescription.Name = "txtNorthDescription"
        Me.txtNorthDescription.Size = New System.Drawing.Size(288, 20)
        Me.txtNorthDescription.TabIndex = 16
        Me.txtNorthDescription.Text = ""
        '
        'txtNorthInvalid
        '
        Me.txtNorthInvalid.Location = New System.Drawing.Point(8, 78)
        Me.txtNorthInvalid.Name = "txtNorthInvalid"
        Me.txtNorthInvalid.Size = New System.Drawing.Size(288, 20)
        Me.txtNorthInvalid.TabIndex = 17
        Me.txtNorthInvalid.Text = ""
        '
        'lblSouth
        '
        Me.lblSouth.Location = New System.Drawing.Point(8, 100)
        Me.lblSouth.Name = "lblSouth"
        Me.lblSouth.Size = New System.Drawing.Size(288, 16)
        Me.lblSouth.Text = "South:"
        '
        'comSouthWorld
        '
        Me.comSouthWorld.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comSouthWorld.Location = New System.Drawing.Point(8, 116)
        Me.comSouthWorld.Name = "comSouthWorld"
        Me.comSouthWorld.Size = New System.Drawing.Size(136, 21)
        Me.comSouthWorld.TabIndex = 18
        '
        'comSouthRoom
        '
        Me.comSouthRoom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.comSouthRoom.Location = New System.Drawing.Point(152, 116)
        Me.comSouthRoom.Name = "comSouthRoom"
        Me.comSouthRoom.Size = New System.Drawing.Size(144, 21)
        Me.comSouthRoom.TabIndex = 19
        '
        'txtSouthDescription
        '
        Me.txtSouthDescription.Location = New System.Drawing.Point(8, 140)
        Me.txtSouthDescription.Name = "txtSouthDescription"
        Me.txtSouthDescription.Size = New System.Drawing.Size(288, 20)
        Me.txtSouthDescription.TabIndex = 20
        Me.txtSouthDescription.Text = ""
        '
        'txtSouthInvalid
        '
        Me.txtSouthInvalid.Location = New System.Drawing.Point(8, 162)
        Me.txtSouthInvalid.Name = "txtSouthInvalid"
        Me.txtSouthInvalid.Size = New System.Drawing.Size(288, 20)
        Me.txtSouthInvalid.TabIndex = 21
        Me.txtSouthInvalid.Text = ""
        '
        'lblEast
        '
        Me.lblEast.Location = New System.Drawing.Point(8, 184)
        Me.lblEast.Name = "lblEast"
        Me.lblEast.Size = New System.Drawing.Size(288, 16)
        Me.lblEast.Text = "East:"
        '
        'comEastWorld
        '
        Me.comEastWorld.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comEastWorld.Location = New System.Drawing.Point(8, 200)
        Me.comEastWorld.Name = "comEastWorld"
        Me.comEastWorld.Size = New System.Drawing.Size(136, 21)
        Me.comEastWorld.TabIndex = 22
        '
        'comEastRoom
        '
        Me.comEastRoom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.comEastRoom.Location = New System.Drawing.Point(152, 200)
        Me.comEastRoom.Name = "comEastRoom"
        Me.comEastRoom.Size = New System.Drawing.Size(144, 21)
        Me.comEastRoom.TabIndex = 23
        '
        'txtEastDescription
        '
        Me.txtEastDescription.Location = New System.Drawing.Point(8, 224)
        Me.txtEastDescription.Name = "txtEastDescription"
        Me.txtEastDescription.Size = New System.Drawing.Size(288, 20)
        Me.txtEastDescription.TabIndex = 24
        Me.txtEastDescription.Text = ""
        '
        'txtEastInvalid
        '
        Me.txtEastInvalid.Location = New System.Drawing.Point(8, 246)
        Me.txtEastInvalid.Name = "txtEastInvalid"
        Me.txtEastInvalid.Size = New System.Drawing.Size(288, 20)
        Me.txtEastInvalid.TabIndex = 25
        Me.txtEastInvalid.Text = ""
        '
        'lblWest
        '
        Me.lblWest.Location = New System.Drawing.Point(8, 268)
        Me.lblWest.Name = "lblWest"
        Me.lblWest.Size = New System.Drawing.Size(288, 16)
        Me.lblWest.Text = "West:"
        '
        'comWestWorld
        '
        Me.comWestWorld.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comWestWorld.Location = New System.Drawing.Point(8, 284)
        Me.comWestWorld.Name = "comWestWorld"
        Me.comWestWorld.Size = New System.Drawing.Size(136, 21)
        Me.comWestWorld.TabIndex = 26
        '
        'comWestRoom
        '
        Me.comWestRoom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.comWestRoom.Location = New System.Drawing.Point(152, 284)
        Me.comWestRoom.Name = "comWestRoom"
        Me.comWestRoom.Size = New System.Drawing.Size(144, 21)
        Me.comWestRoom.TabIndex = 27
        '
        'txtWestDescription
        '
        Me.txtWestDescription.Location = New System.Drawing.Point(8, 308)
        Me.txtWestDescription.Name = "txtWestDescription"
        Me.txtWestDescription.Size = New System.Drawing.Size(288, 20)
        Me.txtWestDescription.TabIndex = 28
        Me.txtWestDescription.Text = ""
        '
        'txtWestInvalid
        '
        Me.txtWestInvalid.Location = New System.Drawing.Point(8, 330)
        Me.txtWestInvalid.Name = "txtWestInvalid"
        Me.txtWestInvalid.Size = New System.Drawing.Size(288, 20)
        Me.txtWestInvalid.TabIndex = 29
        Me.txtWestInvalid.Text = ""
        '
        'grpContents
        '
        Me.grpContents.Controls.Add(Me.lblItems)
        Me.grpContents.Controls.Add(Me.comItemCategory)
        Me.grpContents.Controls.Add(Me.comItems)
        Me.grpContents.Controls.Add(Me.btnAddItem)
        Me.grpContents.Controls.Add(Me.btnRemoveItem)
        Me.grpContents.Controls.Add(Me.lstItems)
        Me.grpContents.Controls.Add(Me.lblNPCs)
        Me.grpContents.Controls.Add(Me.comNPCCategory)
        Me.grpContents.Controls.Add(Me.comNPCs)
        Me.grpContents.Controls.Add(Me.btnAddNPC)
        Me.grpContents.Controls.Add(Me.btnRemoveNPC)
        Me.grpContents.Controls.Add(Me.lstNPCs)
        Me.grpContents.Controls.Add(Me.lblMonsters)
        Me.grpContents.Controls.Add(Me.comMonsterCategory)
        Me.grpContents.Controls.Add(Me.comMonsters)
        Me.grpContents.Controls.Add(Me.btnAddMonster)
        Me.grpContents.Controls.Add(Me.btnRemoveMonster)
        Me.grpContents.Controls.Add(Me.lstMonsters)
        Me.grpContents.Location = New System.Drawing.Point(480, 0)
        Me.grpContents.Name = "grpContents"
        Me.grpContents.Size = New System.Drawing.Size(320, 512)
        Me.grpContents.TabIndex = 30
        Me.grpContents.TabStop = False
        Me.grpContents.Text = "Items, NPCs and Monsters in this room"
        '
        'lblItems
        '
        Me.lblItems.Location = New System.Drawing.Point(8, 16)
        Me.lblItems.Name = "lblItems"
        Me.lblItems.Size = New System.Drawing.Size(304, 16)
        Me.lblItems.Text = "Items (category, item):"
        '
        'comItemCategory
        '
        Me.comItemCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comItemCategory.Location = New System.Drawing.Point(8, 32)
        Me.comItemCategory.Name = "comItemCategory"
        Me.comItemCategory.Size = New System.Drawing.Size(144, 21)
        Me.comItemCategory.TabIndex = 31
        '
        'comItems
        '
        Me.comItems.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comItems.Location = New System.Drawing.Point(160, 32)
        Me.comItems.Name = "comItems"
        Me.comItems.Size = New System.Drawing.Size(152, 21)
        Me.comItems.TabIndex = 32
        '
        'btnAddItem
        '
        Me.btnAddItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddItem.Location = New System.Drawing.Point(8, 58)
        Me.btnAddItem.Name = "btnAddItem"
        Me.btnAddItem.Size = New System.Drawing.Size(72, 24)
        Me.btnAddItem.TabIndex = 33
        Me.btnAddItem.Text = "Add"
        '
        'btnRemoveItem
        '
        Me.btnRemoveItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemoveItem.Location = New System.Drawing.Point(88, 58)
        Me.btnRemoveItem.Name = "btnRemoveItem"
        Me.btnRemoveItem.Size = New System.Drawing.Size(72, 24)
        Me.btnRemoveItem.TabIndex = 34
        Me.btnRemoveItem.Text = "Remove"
        '
        'lstItems
        '
        Me.lstItems.Location = New System.Drawing.Point(8, 86)
        Me.lstItems.Name = "lstItems"
        Me.lstItems.Size = New System.Drawing.Size(304, 80)
        Me.lstItems.TabIndex = 35
        '
        'lblNPCs
        '
        Me.lblNPCs.Location = New System.Drawing.Point(8, 172)
        Me.lblNPCs.Name = "lblNPCs"
        Me.lblNPCs.Size = New System.Drawing.Size(304, 16)
        Me.lblNPCs.Text = "NPCs (category, NPC):"
        '
        'comNPCCategory
        '
        Me.comNPCCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comNPCCategory.Location = New System.Drawing.Point(8, 188)
        Me.comNPCCategory.Name = "comNPCCategory"
        Me.comNPCCategory.Size = New System.Drawing.Size(144, 21)
        Me.comNPCCategory.TabIndex = 36
        '
        'comNPCs
        '
        Me.comNPCs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comNPCs.Location = New System.Drawing.Point(160, 188)
        Me.comNPCs.Name = "comNPCs"
        Me.comNPCs.Size = New System.Drawing.Size(152, 21)
        Me.comNPCs.TabIndex = 37
        '
        'btnAddNPC
        '
        Me.btnAddNPC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddNPC.Location = New System.Drawing.Point(8, 214)
        Me.btnAddNPC.Name = "btnAddNPC"
        Me.btnAddNPC.Size = New System.Drawing.Size(72, 24)
        Me.btnAddNPC.TabIndex = 38
        Me.btnAddNPC.Text = "Add"
        '
        'btnRemoveNPC
        '
        Me.btnRemoveNPC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemoveNPC.Location = New System.Drawing.Point(88, 214)
        Me.btnRemoveNPC.Name = "btnRemoveNPC"
        Me.btnRemoveNPC.Size = New System.Drawing.Size(72, 24)
        Me.btnRemoveNPC.TabIndex = 39
        Me.btnRemoveNPC.Text = "Remove"
        '
        'lstNPCs
        '
        Me.lstNPCs.Location = New System.Drawing.Point(8, 242)
        Me.lstNPCs.Name = "lstNPCs"
        Me.lstNPCs.Size = New System.Drawing.Size(304, 80)
        Me.lstNPCs.TabIndex = 40
        '
        'lblMonsters
        '
        Me.lblMonsters.Location = New System.Drawing.Point(8, 328)
        Me.lblMonsters.Name = "lblMonsters"
        Me.lblMonsters.Size = New System.Drawing.Size(304, 16)
        Me.lblMonsters.Text = "Monsters (race, monster):"
        '
        'comMonsterCategory
        '
        Me.comMonsterCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comMonsterCategory.Location = New System.Drawing.Point(8, 344)
        Me.comMonsterCategory.Name = "comMonsterCategory"
        Me.comMonsterCategory.Size = New System.Drawing.Size(144, 21)
        Me.comMonsterCategory.TabIndex = 41
        '
        'comMonsters
        '
        Me.comMonsters.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comMonsters.Location = New System.Drawing.Point(160, 344)
        Me.comMonsters.Name = "comMonsters"
        Me.comMonsters.Size = New System.Drawing.Size(152, 21)
        Me.comMonsters.TabIndex = 42
        '
        'btnAddMonster
        '
        Me.btnAddMonster.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddMonster.Location = New System.Drawing.Point(8, 370)
        Me.btnAddMonster.Name = "btnAddMonster"
        Me.btnAddMonster.Size = New System.Drawing.Size(72, 24)
        Me.btnAddMonster.TabIndex = 43
        Me.btnAddMonster.Text = "Add"
        '
        'btnRemoveMonster
        '
        Me.btnRemoveMonster.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemoveMonster.Location = New System.Drawing.Point(88, 370)
        Me.btnRemoveMonster.Name = "btnRemoveMonster"
        Me.btnRemoveMonster.Size = New System.Drawing.Size(72, 24)
        Me.btnRemoveMonster.TabIndex = 44
        Me.btnRemoveMonster.Text = "Remove"
        '
        'lstMonsters
        '
        Me.lstMonsters.Location = New System.Drawing.Point(8, 398)
        Me.lstMonsters.Name = "lstMonsters"
        Me.lstMonsters.Size = New System.Drawing.Size(304, 80)
        Me.lstMonsters.TabIndex = 45
        '
        'btnStartingRoom
        '
        Me.btnStartingRoom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStartingRoom.Location = New System.Drawing.Point(480, 520)
        Me.btnStartingRoom.Name = "btnStartingRoom"
        Me.btnStartingRoom.Size = New System.Drawing.Size(144, 24)
        Me.btnStartingRoom.TabIndex = 46
        Me.btnStartingRoom.Text = "Make Starting Room"
        '
        'btnSave
        '
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Location = New System.Drawing.Point(632, 520)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(80, 24)
        Me.btnSave.TabIndex = 47
        Me.btnSave.Text = "Save Room"
        '
        'btnClose
        '
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Location = New System.Drawing.Point(720, 520)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(72, 24)
        Me.btnClose.TabIndex = 48
        Me.btnClose.Text = "Close"
        '
        'frmRoomEditor
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(800, 552)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnStartingRoom)
        Me.Controls.Add(Me.grpContents)
        Me.Controls.Add(Me.grpDoors)
        Me.Controls.Add(Me.grpRoom)
        Me.Controls.Add(Me.grpWorlds)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmRoomEditor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Room Editor"
        Me.grpWorlds.ResumeLayout(False)
        Me.grpRoom.ResumeLayout(False)
        Me.grpDoors.ResumeLayout(False)
        Me.grpContents.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
