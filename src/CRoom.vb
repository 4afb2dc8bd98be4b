''' <summary>
''' Describes one room of a world: its name, description, starting-room flag, four doors linking to
''' other rooms and worlds, and the items, NPCs and monsters placed in it. It also holds messages
''' for directions that cannot be taken. Load reads a room file through CFileManager, replaces
''' Information and Messages so nothing from the previous room remains, and fills them from
''' "Key=value" lines. Items, NPCs and monsters are each stored as a pair of lists whose entries
''' match by position.
''' </summary>
Public Class CRoom
    'World Editor Object
    'Contains Enumerations, Structures, Subroutines and Functions governing the characteristics of rooms
    Public Enum E_DOORS
        ''' <summary>
        ''' None lies outside 0 to 3 and marks that no door applies.
        ''' </summary>
        None = -1
        North = 0
        South = 1
        East = 2
        West = 3
    End Enum
    Public Structure s_doorInfo
        Dim Description As String
        ''' <summary>
        ''' Load fills LinkedRoom and LinkedWorld from separate keys, so either one can be absent
        ''' and stay Nothing.
        ''' </summary>
        Dim LinkedRoom As String
        Dim LinkedWorld As String
    End Structure
    Public Structure s_doors
        Dim North As s_doorInfo
        Dim South As s_doorInfo
        Dim East As s_doorInfo
        Dim West As s_doorInfo
    End Structure
    Public Structure s_messages_Doors
        Dim West_Msg As String
        Dim East_Msg As String
        Dim North_Msg As String
        Dim South_Msg As String
    End Structure
    Public Structure s_messages
        Dim InvalidDirection As s_messages_Doors
    End Structure
    Public Messages As s_messages
    Public Structure s_items
        ''' <summary>
        ''' ItemName and Category are paired by index. Load appends both in file order, so the file
        ''' has to list them in matching order.
        ''' </summary>
        Dim ItemName As ArrayList
        Dim Category As ArrayList
        ''' <summary>
        ''' This has to run before any Add, because a new structure leaves both lists as Nothing.
        ''' </summary>
        Sub initArrays()
            ItemName = New ArrayList
            Category = New ArrayList
        End Sub
    End Structure
    Public Structure s_NPC
        Dim NPCName As ArrayList
        Dim NPCCategory As ArrayList
        Dim Description As String
        Sub initArrays()
            NPCName = New ArrayList
            NPCCategory = New ArrayList
        End Sub
    End Structure
    Public Structure s_monsters
        Dim MonsterName As ArrayList
        Dim MonsterCategory As ArrayList
        Dim MonsterDescription As String
        Sub initArrays()
            MonsterName = New ArrayList
            MonsterCategory = New ArrayList
        End Sub
    End Structure
    Public Structure s_rooms
        Dim Doors As s_doors
        Dim Description As String
        Dim StartingRoom As Boolean 'Is this a starting room?
        Dim Name As String
        Dim Filename As String
        Dim World As String
        Dim Items As s_items
        Dim NPC As s_NPC
        Dim Monsters As s_monsters
    End Structure
    Public Information As s_rooms
    Public door As String
    Public Sub Load(ByVal World As String, ByVal newroom As String)
        Dim m_FileManager As New TBG.Utility.CFileManager
        Dim data As String
        ' The World argument is passed as the folder and newroom as the file name.
        m_FileManager.LoadFile(newroom, World)
        ' The old room is replaced only after the file is loaded. The three initArrays calls are
        ' required because New s_rooms leaves every list Nothing.
        Information = New s_rooms
        Information.Items.initArrays()
        Information.NPC.initArrays()
        Information.Monsters.initArrays()
        Messages = New s_messages
        ' The ElseIf chain takes the first matching prefix and ignores unknown keys; a repeated
        ' single-value key keeps its last value. Each prefix ends in "=", so "DoorNorthLinked="
        ' never matches a "DoorNorthLinkedWorld=" line, and the order of the tests does not change
        ' the result.
        For Each data In m_FileManager.FoundFiles
            If data.StartsWith("Roomname=") Then
                Information.Name = data.Substring(9)
            ElseIf data.StartsWith("World=") Then
                Information.World = data.Substring(6)
            ElseIf data.StartsWith("Filename=") Then
                Information.Filename = data.Substring(9)
            ElseIf data.StartsWith("RoomDescription=") Then
                Information.Description = data.Substring(16)
            ElseIf data.StartsWith("StartRoom=") Then
                ' CBool throws on text it cannot read as a Boolean, which stops the load partway
                ' through.
                Information.StartingRoom = CBool(data.Substring(10))

                'Door Information
            ElseIf data.StartsWith("DoorNorthLinked=") Then
                ' Substring skips exactly the prefix: "DoorNorthLinked=" is 16 characters, so
                ' "DoorNorthLinked=Hall" gives "Hall".
                Information.Doors.North.LinkedRoom = data.Substring(16)
            ElseIf data.StartsWith("DoorNorthLinkedWorld=") Then
                Information.Doors.North.LinkedWorld = data.Substring(21)
            ElseIf data.StartsWith("DoorNorthDescription=") Then
                Information.Doors.North.Description = data.Substring(21)

            ElseIf data.StartsWith("DoorSouthLinked=") Then
                Information.Doors.South.LinkedRoom = data.Substring(16)
            ElseIf data.StartsWith("DoorSouthLinkedWorld=") Then
                Information.Doors.South.LinkedWorld = data.Substring(21)
            ElseIf data.StartsWith("DoorSouthDescription=") Then
                Information.Doors.South.Description = data.Substring(21)

            ElseIf data.StartsWith("DoorEastLinked=") Then
                Information.Doors.East.LinkedRoom = data.Substring(15)
            ElseIf data.StartsWith("DoorEastLinkedWorld=") Then
                Information.Doors.East.LinkedWorld = data.Substring(20)
            ElseIf data.StartsWith("DoorEastDescription=") Then
                Information.Doors.East.Description = data.Substring(20)

            ElseIf data.StartsWith("DoorWestLinked=") Then
                Information.Doors.West.LinkedRoom = data.Substring(15)
            ElseIf data.StartsWith("DoorWestLinkedWorld=") Then
                Information.Doors.West.LinkedWorld = data.Substring(20)
            ElseIf data.StartsWith("DoorWestDescription=") Then
                Information.Doors.West.Description = data.Substring(20)

            ElseIf data.StartsWith("ItemName=") Then
                Information.Items.ItemName.Add(data.Substring(9))
            ElseIf data.StartsWith("ItemCategory=") Then
                Information.Items.Category.Add(data.Substring(13))
            ElseIf data.StartsWith("NPCName=") Then
                Information.NPC.NPCName.Add(data.Substring(8))
            ElseIf data.StartsWith("NPCCategory=") Then
                Information.NPC.NPCCategory.Add(data.Substring(12))

            ElseIf data.StartsWith("MonsterName=") Then
                Information.Monsters.MonsterName.Add(data.Substring(12))
            ElseIf data.StartsWith("MonsterCategory=") Then
                Information.Monsters.MonsterCategory.Add(data.Substring(16))

            ElseIf data.StartsWith("InvalidDirectionNorth=") Then
                ' Invalid-direction messages go to Messages rather than Information and are
                ' cleared with it at the start of each load.
                Messages.InvalidDirection.North_Msg = data.Substring(22)
            ElseIf data.StartsWith("InvalidDirectionSouth=") Then
                Messages.InvalidDirection.South_Msg = data.Substring(22)
            ElseIf data.StartsWith("InvalidDirectionEast=") Then
                Messages.InvalidDirection.East_Msg = data.Substring(21)
            ElseIf data.StartsWith("InvalidDirectionWest=") Then
                Messages.InvalidDirection.West_Msg = data.Substring(21)
            ElseIf data.StartsWith("NPCDescription=") Then
                Information.NPC.Description = data.Substring(15)
            End If
        Next

    End Sub
    Public Sub New()
        Messages = New s_messages
    End Sub
End Class
