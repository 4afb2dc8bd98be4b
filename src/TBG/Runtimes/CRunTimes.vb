Imports System
Imports System.IO
Imports Microsoft.VisualBasic
Imports TBGEngine.TBG.Utility

Namespace TBG.Runtimes
Public Class CRunTimes
    Public ProjectDirectory As String
    Public bDosMode As Boolean = False
    Public FormAccess As frmRuntime = New frmRuntime
    Public linkedDialog As Boolean = False
    Public currentRoom, currentWorld As String

    Private Enum E_Objects
        Player
        Monster
    End Enum

    Public Enum extendedBoolean
        bTrue = 0
        bFalse = 1
        bSuccess = 2
        bFailed = 3
        bExit = 4
    End Enum

    Public bFighting As Boolean


    ''' <summary>
    ''' Each call puts its text above everything already in the console, so the newest line is
    ''' always first. Empty or Nothing text returns before the read-only state is touched. Lines
    ''' joined by a lone carriage return are given a full line break, which the text box and a
    ''' terminal both show.
    ''' </summary>
    Sub Print(ByVal information As String, Optional ByVal LogMessage As Boolean = False)
        'get the old text from the screen
        Dim oldtext As String
        oldtext = FormAccess.txtConsole.Text
        If information = "" Or information = Nothing Then
            Exit Sub
        End If
        information = information.Replace(vbCrLf, vbCr).Replace(vbCr, vbCrLf)
        'if we are not in dos mode we need to read only so we can expand the display
        FormAccess.txtConsole.ReadOnly = False
        ' The mode is read from startup.Runtime, not from this instance's bDosMode field.
        If startup.Runtime.bDosMode = True Then
            Console.WriteLine(information)
        Else
            'we write it as a seperate line at the top of the textbox to create the illusion of a functional console :-)
            FormAccess.txtConsole.Text = information & vbCrLf & oldtext
        End If
        'set readonly back to on once it is written :)
        FormAccess.txtConsole.ReadOnly = True
        ' Logging happens only in GUI mode, and only when the caller asks for it.
        If LogMessage = True And startup.Runtime.bDosMode = False Then startup.Log(information, False)
    End Sub

    Sub ShowAbout()
        Print(Chr(13))
        Print("***********************************************************")
        ' File number 1 is fixed here. ProjectDirectory must end with a path separator, because
        ' the name is appended directly, e.g. "C:\Game\" & "Quest" & ".credits".
        FileOpen(1, startup.Runtime.ProjectDirectory & startup.ProjectName & ".credits", OpenMode.Input, OpenAccess.Read)
        Dim line As String
        While Not EOF(1)
            Dim LineReadFromFile As String = LineInput(1)
            ' All credit lines are joined with Chr(13) into one message, so the single Print keeps
            ' them in file order even though Print puts each call on top.
            line = line & LineReadFromFile & Chr(13)
        End While
        FileClose(1)
        Print(line)
        Print(Chr(13))
        Print("Created using the TBG Engine 1.3Pre-Alpha")
        Print("***********************************************************")
    End Sub
    ''' <summary>
    ''' Print puts each new line above the old text, so this list is written bottom-up: the last
    ''' call (the game introduction) ends up on top, and each command name shows above its
    ''' description.
    ''' </summary>
    Sub ShowHelp()
        Print("         This will enable\disable the GUI Controller on the side of the console.")
        Print("- GUI")
        Print("         NPCName = the name of the NPC in the room. Use this command to talk to NPC's throughout the game.")
        Print("- Hi NPCName")
        Print("          Searches the current room for any items. If any are found they are picked up and added into your inventory.")
        Print("- Find")
        Print("          Saves your player profile.")
        Print("- Save")
        Print("          Exits the game.")
        Print("- Exit")
        Print("          Both of these commands will show you all of the items in your inventory.")
        Print("- Inventory")
        Print("- Inv")
        Print("          Gives you all of your current stats along with your inventory.")
        Print("- Stats")
        Print("          Tells you where you are currently located and what's around you.")
        Print("- Look")
        Print("          Clears the screen of all text.")
        Print("- cls")
        Print("          Get information about the game you are playing.")
        Print("- About")
        Print("          Direction = North, South, West or East. This command will walk you in the specified direction provided that there is someplace to walk to in that direction.")
        Print("- walk Direction")
        Print("The following is a list of available commands.")
        Print(startup.ProjectName & " is a text based game that uses text commands to move yourself around in a world of text.")
    End Sub
    ''' <summary>
    ''' When testing, only the runtime form is closed, a fresh one takes its place and the flags are
    ''' reset, which also ends the DOS-style command loop. Otherwise End stops the whole process.
    ''' </summary>
    Sub Quit()
        If startup.Project.bTesting = True Then
            startup.Project.bTesting = False
            startup.bEngineRunning = False
            FormAccess.Dispose()
            FormAccess = New frmRuntime
        Else
            End
        End If
    End Sub


    ''' <summary>
    ''' Directions are matched by substring in the order south, north, east, west, so a command
    ''' holding several directions takes the first in that order. A blocked direction uses the
    ''' room's own message if it is non-empty, otherwise the project default.
    ''' </summary>
    Sub walk(ByVal Command As String)
        'Player is going south

        If CContains.LineContains(Command.ToLower, "south") = True Then
            'Walk.
            If startup.Player.Walk(CPlayer.E_DIRECTION.SOUTH) = False Then
                'if no room that way exists
                'if not defined
                If startup.Room.Messages.InvalidDirection.South_Msg <> "" Then
                    Print(startup.Room.Messages.InvalidDirection.South_Msg)
                Else
                    Print(startup.Project.Messages.InvalidDirection)
                End If
            Else
                'Look around
                look()
            End If
            'Player is going north
        ElseIf CContains.LineContains(Command.ToLower, "north") = True Then

            'Walk.
            If startup.Player.Walk(CPlayer.E_DIRECTION.NORTH) = False Then
                'if no room that way exists
                'if not defined
                If startup.Room.Messages.InvalidDirection.North_Msg <> "" Then
                    Print(startup.Room.Messages.InvalidDirection.North_Msg)
                Else
                    Print(startup.Project.Messages.InvalidDirection)
                End If
            Else
                'Look around
                look()
            End If
            'Player is going east
        ElseIf CContains.LineContains(Command.ToLower, "east") = True Then

            'Walk.
            If startup.Player.Walk(CPlayer.E_DIRECTION.EAST) = False Then
                'if no room that way exists
                'if not defined
                If startup.Room.Messages.InvalidDirection.East_Msg <> "" Then
                    Print(startup.Room.Messages.InvalidDirection.East_Msg)
                Else
                    Print(startup.Project.Messages.InvalidDirection)
                End If
            Else
                'Look around
                look()
            End If
            'Player is going west
        ElseIf CContains.LineContains(Command.ToLower, "west") = True Then

            'Walk.
            If startup.Player.Walk(CPlayer.E_DIRECTION.WEST) = False Then
                'if no room that way exists
                'if not defined
                If startup.Room.Messages.InvalidDirection.West_Msg <> "" Then
                    Print(startup.Room.Messages.InvalidDirection.West_Msg)
                Else
                    Print(startup.Project.Messages.InvalidDirection)
                End If
            Else
                'Look around
                look()
            End If
            'if no direction found
        Else
            Print(startup.Project.Messages.InvalidDirection)
        End If
    End Sub
    ''' <summary>
    ''' Starts the loaded player's game: the room from the player's saved world folder and room, a
    ''' look around it and the project's story, which comes first in the console and which Print
    ''' stacks above the room in the window.
    ''' </summary>
    Sub StartGame()
        Dim lineIn As String
        Dim filecontent As String
        ' The story is read line by line on file number 1 and joined with vbCr.
        FileOpen(1, ProjectDirectory & startup.ProjectName & ".story", OpenMode.Input, OpenAccess.Read)
        Do Until EOF(1) = True
            lineIn = LineInput(1)
            filecontent &= lineIn & vbCr
        Loop
        FileClose(1)
        ' The first room comes from the loaded player's saved world folder and room.
        startup.Room.Load(ProjectDirectory & "Worlds\" & startup.Player.PlayerInformation.World & "\", startup.Player.PlayerInformation.Room)
        If bDosMode = False Then look()
        Print(vbCr, False)
        Print(filecontent, False)
        If bDosMode = True Then look()
    End Sub
    Sub ShowInventory()
        If startup.Player.Items.item.Count >= 1 Then
            Dim I As Integer = 0
            While I <= startup.Player.Items.item.Count - 1
                Print("Item " & I & ": " & startup.Player.Items.item(I))
                I += 1
            End While
        Else
            Print("No items available")
        End If
    End Sub
    Sub Talk(ByVal command As String)
        If startup.Room.Information.NPC.NPCName.Count >= 1 Then

            ' The command needs "hi" somewhere and at least 3 characters. Substring(3) then drops
            ' the first three characters, expecting a "hi " prefix. A command that matches no NPC
            ' prints nothing.
            If CContains.LineContains(command.ToLower, "hi") And command.Length >= 3 Then
                Dim line As String

                For Each line In startup.Room.Information.NPC.NPCName

                    If CContains.LineContains(command.ToLower.Substring(3), line) = True Then
                        ' The category is looked up by the name's index, so NPCName and
                        ' NPCCategory must stay parallel. With duplicate names, IndexOf returns
                        ' the first one.
                        npcTalk(line, startup.Room.Information.NPC.NPCCategory(startup.Room.Information.NPC.NPCName.IndexOf(line)))
                        Exit Sub
                    End If
                Next
            Else
                Print("Please specify who you want to talk to. Use the 'Look' command to see who is available to talk to.")
            End If
        Else
            Print("There isn't anyone there.")
        End If

    End Sub
    ''' <summary>
    ''' Items are printed before their heading, so on screen the heading sits above them, with the
    ''' highest-numbered item first. This list counts from 1, while ShowInventory counts from 0.
    ''' </summary>
    Sub ShowStats()
        Print(" ")
        Dim I As Integer
        If startup.Player.Items.item.Count <> 0 Then
            I = 1
            While I <= startup.Player.Items.item.Count
                Print("Item " & I & ": " & startup.Player.Items.item.Item(I - 1))
                I += 1
            End While
            Print("Items In Your Inventory:")
        Else
            Print("Nothing in your inventory.")
        End If
        Print("Power: " & startup.Player.PlayerInformation.Stats.Power)
        Print("Defense: " & startup.Player.PlayerInformation.Stats.Defense)
        Print("Agility: " & startup.Player.PlayerInformation.Stats.Agility)
        Print("Gold: " & startup.Player.PlayerInformation.Stats.Gold)
        Print("Mana: " & startup.Player.PlayerInformation.Stats.Mana)
        Print("Health: " & startup.Player.PlayerInformation.Stats.Health)
        Print("Your Name: " & startup.Player.PlayerInformation.Name)
    End Sub

    Sub use(ByVal command As String)
        ' Substring(4) drops a "use " prefix; "use" alone names no item.
        If command.Length <= 4 Then
            Print("Please specify which item you want to use. Use the 'Inv' command to see what you have.")
        ElseIf startup.Player.UseItem(command.Substring(4)) = True Then
            ' The used item is gone from the inventory, so it leaves the controller's list too.
            FormAccess.comItems.Items.Remove(command.Substring(4))
            Print("Item used.")
        Else
            Print("You don't have that item.")
        End If
    End Sub


    ''' <summary>
    ''' Hiding the controller widens the console from 584 to 792 to fill its space. The height stays
    ''' 512.
    ''' </summary>
    Sub ToggleGui()
        If FormAccess.grpControl.Visible = True Then
            FormAccess.grpControl.Visible = False
            FormAccess.grpConsole.Size = New Drawing.Size(792, 512)
        Else
            FormAccess.grpConsole.Size = New Drawing.Size(584, 512)
            FormAccess.grpControl.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The console is cleared first. Because of how Print stacks lines, the room name ends up on
    ''' top, followed by the description, a blank line, the doors and then the NPCs.
    ''' </summary>
    Sub look()
        FormAccess.txtConsole.Clear()
        If startup.Room.Information.NPC.NPCName.Count >= 1 Then
            Dim line As String
            For Each line In startup.Room.Information.NPC.NPCName
                ' The NPC description belongs to the room, so every NPC in it shares the same
                ' text.
                If startup.Room.Information.NPC.Description = "" Then
                    If startup.Project.Messages.NPCDescription = "" Then
                        Print(line & " is standing in the corner")
                    Else
                        Print(line & " " & startup.Project.Messages.NPCDescription)
                    End If
                Else
                    Print(line & " " & startup.Room.Information.NPC.Description)
                End If
            Next
        End If
        ' A door is listed only when it links to a room.
        If startup.Room.Information.Doors.West.LinkedRoom <> "" Then
            Print(" - " & startup.Room.Information.Doors.West.Description)

        End If
        If startup.Room.Information.Doors.South.LinkedRoom <> "" Then
            Print(" - " & startup.Room.Information.Doors.South.Description)

        End If
        If startup.Room.Information.Doors.East.LinkedRoom <> "" Then
            Print(" - " & startup.Room.Information.Doors.East.Description)

        End If
        If startup.Room.Information.Doors.North.LinkedRoom <> "" Then
            Print(" - " & startup.Room.Information.Doors.North.Description)

        End If
        startup.Runtime.Print(Chr(13))
        Print(startup.Room.Information.Description)
        Print(startup.Player.PlayerInformation.RoomName)

        'Specify the current room
        currentRoom = startup.Room.Information.Name
        'Specify the current world
        currentWorld = startup.Room.Information.World

        'For Each information in NPC's to the GUI
        Dim names As String
        FormAccess.comNPC.Items.Clear()
        For Each names In startup.Room.Information.NPC.NPCName
            FormAccess.comNPC.Items.Add(names)
        Next

        'For each object in the Inventory
        Dim items As String
        FormAccess.comItems.Items.Clear()
        For Each items In startup.Player.Items.item
            FormAccess.comItems.Items.Add(items)
        Next
        If FormAccess.comNPC.Items.Count >= 1 Then FormAccess.comNPC.SelectedIndex = 0
        'Set the current room the player is in
        FormAccess.lblLocation.Text = "Current Location: " & startup.Room.Information.Name

        'Set up monster attacks
        If startup.Room.Information.Monsters.MonsterName.Count <> 0 Then
            startup.Log("Monsters located!", False)
            startup.Log("Creating battle system", False)
            startup.BattleSystem = New CBattleSystem
            'Sync up the battle system's form access interface with current form
            startup.BattleSystem.FormAccess = FormAccess
            startup.Log("Initializing battle system", False)
            startup.BattleSystem.bAttacking = True
            startup.BattleSystem.init()
            startup.Log("Starting battle!", False)
            startup.BattleSystem.StartBattle()
        Else
            ' This sets a flag on the existing battle system before replacing it, so
            ' startup.BattleSystem must already exist when the first monster-free room is shown.
            startup.BattleSystem.bAttacking = False
            startup.BattleSystem = New CBattleSystem
            FormAccess.timerBattle.Stop()
            FormAccess.timerBattle.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' A room can be searched only once per player. Searched room names are stored one per line in
    ''' Players\&lt;Name&gt;.items and compared case-sensitively.
    ''' </summary>
    Function Find() As Boolean
        Find = False
        'if the room contains no items
        Dim info As Integer = 2
        If startup.Room.Information.Items.ItemName.Count = 0 Then
            Print("Nothing there.")
            Return False
        End If
        Dim Current As String
        Dim fileid As Integer = 1
        Dim I As Integer
        ' An empty record file is created first so the read below always has a file to open.
        If File.Exists(startup.Runtime.ProjectDirectory & "Players\" & startup.Player.PlayerInformation.Name & ".items") = False Then
            FileOpen(fileid, startup.Runtime.ProjectDirectory & "Players\" & startup.Player.PlayerInformation.Name & ".items", OpenMode.Output, OpenAccess.Write)
            FileClose(fileid)
        End If
        'if we havent searched here yet
        FileOpen(fileid, startup.Runtime.ProjectDirectory & "Players\" & startup.Player.PlayerInformation.Name & ".items", OpenMode.Input, OpenAccess.Read)
        While Not EOF(fileid)
            Current = LineInput(fileid)

            If Current = startup.Room.Information.Name Then
                Print("Nothing There.")
                FileClose(fileid)
                Return False
            End If
        End While
        FileClose(fileid)
        If info = 2 Then
            info = 1
            'they have found all the items there :-)
            For I = 0 To startup.Room.Information.Items.ItemName.Count - 1
                ' Names and categories are added in the same order, keeping the player's two lists
                ' index-aligned.
                startup.Player.Items.item.Add(startup.Room.Information.Items.ItemName(I))
                startup.Player.Items.category.Add(startup.Room.Information.Items.Category(I))
                Print("You found a " & startup.Room.Information.Items.ItemName(I) & "!")
            Next
        End If

        'If there is nothing in the room then save a record
        If info = 1 Then
            'Saves so they wont have to search again.
            FileOpen(fileid, startup.Runtime.ProjectDirectory & "Players\" & startup.Player.PlayerInformation.Name & ".items", OpenMode.Append, OpenAccess.Write)
            PrintLine(fileid, startup.Room.Information.Name)
            FileClose(fileid)
            startup.Player.Save()
        End If
        'Add items to the combobox
        Dim item As String
        FormAccess.comItems.Items.Clear()
        For Each item In startup.Player.Items.item
            FormAccess.comItems.Items.Add(item)
        Next

    End Function

    ''' <summary>
    ''' This reads NPC\&lt;Category&gt;\&lt;NPCName&gt;, then the dialog file named by its
    ''' InitialDialog and InitialCategory keys. Any line that matches no key becomes the dialog
    ''' text, and the last such line wins.
    ''' </summary>
    Sub npcTalk(ByVal NPCName As String, ByVal NPCCategory As String)
        Dim currentNpc As String
        Dim fileManager As New CFileManager
        startup.NPC = New CNPC
        startup.NPC.Information.Dialog.InitArrays()
        ' ###################################################################
        'load the npcs information
        ' ###################################################################
        fileManager.LoadFile(NPCName, startup.Runtime.ProjectDirectory & "\NPC\" & NPCCategory)
        For Each currentNpc In fileManager.FoundFiles
            If currentNpc.StartsWith("Name=") Then
                startup.NPC.Information.Name = currentNpc.Substring(5)
            ElseIf currentNpc.StartsWith("Category=") Then
                startup.NPC.Information.Category = currentNpc.Substring(9)
            ElseIf currentNpc.StartsWith("InitialDialog=") Then
                startup.NPC.Information.Dialog.Name = currentNpc.Substring(14)
            ElseIf currentNpc.StartsWith("InitialCategory=") Then
                startup.NPC.Information.Dialog.Category = currentNpc.Substring(16)
            ElseIf currentNpc.StartsWith("bInitialDialog=") Then
                ' CBool throws on a value that is not True, False or numeric.
                startup.NPC.Information.Dialog.InitialDialog = CBool(currentNpc.Substring(15))
            Else
                startup.NPC.Information.Dialog.Dialog = currentNpc
            End If
        Next
        ' #####################################################################
        ' Read the initial dialog or the dialog we are starting with
        ' #####################################################################
        fileManager.LoadFile(startup.NPC.Information.Dialog.Name, startup.Runtime.ProjectDirectory & "\Dialogs\" & startup.NPC.Information.Dialog.Category)
        For Each currentNpc In fileManager.FoundFiles
            If currentNpc.StartsWith("DialogName=") Then
                startup.NPC.Information.Dialog.Name = currentNpc.Substring(11)
            ElseIf currentNpc.StartsWith("DialogCategory=") Then
                startup.NPC.Information.Dialog.Category = currentNpc.Substring(15)
            ElseIf currentNpc.StartsWith("InitialDialog=") Then
                startup.NPC.Information.Dialog.InitialDialog = CBool(currentNpc.Substring(14))
            ElseIf currentNpc.StartsWith("OneShotDialog=") Then
                startup.NPC.Information.Dialog.OneShotDialog = CBool(currentNpc.Substring(14))
            ElseIf currentNpc.StartsWith("Command=") Then
                ' Command, Dialog and Category lines go into three lists in file order.
                ' linkedDialog is set only when at least one Command line was read.
                startup.NPC.Information.Dialog.Executed_Command.Add(currentNpc.Substring(8))
            ElseIf currentNpc.StartsWith("Dialog=") Then
                startup.NPC.Information.Dialog.Executed_Dialog.Add(currentNpc.Substring(7))
            ElseIf currentNpc.StartsWith("Category=") Then
                startup.NPC.Information.Dialog.Executed_DialogCategory.Add(currentNpc.Substring(9))
            Else
                startup.NPC.Information.Dialog.Dialog = currentNpc
            End If
        Next
        Print(NPCName & " says: " & startup.NPC.Information.Dialog.Dialog)
        If startup.NPC.Information.Dialog.Executed_Command.Count >= 1 Then
            linkedDialog = True
        Else
            linkedDialog = False
        End If
    End Sub

    Function FindSpecialStrings(ByVal Information As String) As String
        ' Only %player% is substituted, and String.Replace matches it case-sensitively.
        Information = Information.Replace("%player%", startup.Player.PlayerInformation.Name)
        Return Information
    End Function
End Class
End Namespace
