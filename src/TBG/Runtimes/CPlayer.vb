' Holds one player's state and stores it as a Key=Value text file under the project's Players
' folder, with one line per stat followed by alternating Item and Category lines. Create sets the
' default stats, takes the room name from the starting room's file and calls Save, and Load reads
' the same keys back, so the key strings in Save and Load must stay in step. Walk follows a door
' of the current Room into another room and records that room's file, world and name. UseItem
' reads an item file into the shared Item object, and UseItemPlayer applies that object to the
' stats. Attack and UpdateExperiance change combat and level numbers and report them through
' Runtime.Print, and several methods work on the shared Player, Room, Item and BattleSystem
' objects as well as on this instance.
Namespace TBG.Runtimes
Public Class CPlayer

    ''' <summary>
    ''' Two parallel lists: the category at a given index belongs to the item name at the same
    ''' index. initArrays must run before either list is used.
    ''' </summary>
    Public Items As s_items
    ''' <summary>
    ''' This is a structure field, so stats are changed in place through it. Each key written by
    ''' Save and read by Load maps to one of its members.
    ''' </summary>
    Public PlayerInformation As s_information
    Public bDead As Boolean
    Public FormAccess As frmRuntime
    Private m_form As frmRuntime = FormAccess
    Public AttackedObject As String

    ''' <summary>
    ''' Gender stays Unknown until Create sets it to Male or Load reads a saved value.
    ''' </summary>
    Public Sub New()
        PlayerInformation.Gender = E_GENDER.Unknown
    End Sub

    ''' <summary>
    ''' Writes to file number 1 in Output mode, which replaces any existing file for this name. The
    ''' key prefixes here are the ones Load matches, and Location is not written.
    ''' </summary>
    Public Sub Save()
        FileOpen(1, Runtime.ProjectDirectory & "Players\" & PlayerInformation.Name & ".information", OpenMode.Output, OpenAccess.Write)
        PrintLine(1, "Name=" & PlayerInformation.Name)
        PrintLine(1, "Room=" & PlayerInformation.Room)
        PrintLine(1, "World=" & PlayerInformation.World)
        PrintLine(1, "RoomName=" & PlayerInformation.RoomName)
        PrintLine(1, "Health=" & PlayerInformation.Stats.Health)
        PrintLine(1, "HealthMAX=" & PlayerInformation.Stats.HealthMAX)
        PrintLine(1, "Mana=" & PlayerInformation.Stats.Mana)
        PrintLine(1, "ManaMAX=" & PlayerInformation.Stats.ManaMAX)
        PrintLine(1, "Agility=" & PlayerInformation.Stats.Agility)
        PrintLine(1, "Defense=" & PlayerInformation.Stats.Defense)
        PrintLine(1, "Strength=" & PlayerInformation.Stats.Strength)
        PrintLine(1, "Power=" & PlayerInformation.Stats.Power)
        PrintLine(1, "Level=" & PlayerInformation.Stats.Level)
        PrintLine(1, "Experiance=" & PlayerInformation.Stats.Experiance)
        PrintLine(1, "RequiredExperiance=" & PlayerInformation.Stats.RequiredExperiance)
        PrintLine(1, "Gold=" & PlayerInformation.Stats.Gold)
        PrintLine(1, "Gender=" & PlayerInformation.Gender)

        Dim stritem As String
        ' Each Item line is followed by its Category line, and Load depends on that to rebuild
        ' both lists in the same order. For a repeated item name, IndexOf returns the first match,
        ' so every repeat is written with that first entry's category.
        For Each stritem In Items.item
            PrintLine(1, "Item=" & stritem)
            PrintLine(1, "Category=" & Items.category(Items.item.IndexOf(stritem)))
        Next

        FileClose(1)

    End Sub

    ''' <summary>
    ''' Makes a new player in the project's starting room with the default stats, and saves it.
    ''' </summary>
    Public Sub Create(ByVal Name As String)
        ' Fresh empty lists, so the new player is saved with no Item lines.
        Items.initArrays()
        PlayerInformation.Name = Name
        PlayerInformation.Room = Project.StartingRoom
        PlayerInformation.World = Project.StartingWorld
        Log("Saving player information: " & Name, False)
        Dim strTmpLine As String
        ' Reading stops at the first "Roomname=" line; Substring(9) drops that prefix. With no
        ' such line, RoomName stays unset.
        FileOpen(1, Runtime.ProjectDirectory & "Worlds\" & Project.StartingWorld & "\" & Project.StartingRoom, OpenMode.Input, OpenAccess.Read, OpenShare.Default)
        Dim bCheck As Boolean = False
        Do Until EOF(1) Or bCheck = True
            strTmpLine = LineInput(1)
            If strTmpLine.StartsWith("Roomname=") = True Then
                PlayerInformation.RoomName = strTmpLine.Substring(9)
                bCheck = True
            End If
        Loop
        ' This must close before Save below, because Save opens the same file number 1.
        FileClose(1)
        Log("Assigning default player stats...", False)
        ' The defaults start Health and Mana below their maximums: 12 of 22 and 6 of 15.
        PlayerInformation.Stats.Experiance = 0
        PlayerInformation.Stats.RequiredExperiance = 1000
        PlayerInformation.Stats.Health = 12
        PlayerInformation.Stats.HealthMAX = 22
        PlayerInformation.Stats.Gold = 25
        PlayerInformation.Stats.Level = 1
        PlayerInformation.Stats.Mana = 6
        PlayerInformation.Stats.ManaMAX = 15
        PlayerInformation.Stats.Agility = 3
        PlayerInformation.Stats.Defense = 2
        PlayerInformation.Stats.Power = 3
        PlayerInformation.Stats.Strength = 4
        PlayerInformation.Gender = E_GENDER.Male
        Save()
    End Sub

    ''' <summary>
    ''' Only fields whose key appears in the file are assigned, so a missing key leaves the value
    ''' already in PlayerInformation. The item lists are always rebuilt empty first.
    ''' </summary>
    Public Sub Load(ByVal Playername As String)

        FileOpen(1, Runtime.ProjectDirectory & "Players\" & Playername & ".information", OpenMode.Input, OpenAccess.Read)

        Player.Items.initArrays()
        Dim strLoad As String

        Try
        Do Until EOF(1)
            strLoad = LineInput(1)

            ' Each prefix includes the '=' so longer keys don't collide: 'RoomName=' fails the
            ' 'Room=' test and 'HealthMAX=' fails 'Health='. Each Substring start equals its
            ' prefix length.
            If strLoad.StartsWith("Name=") Then
                PlayerInformation.Name = strLoad.Substring(5)
            End If

            If strLoad.StartsWith("Room=") Then
                PlayerInformation.Room = strLoad.Substring(5)
            End If
            If strLoad.StartsWith("World=") Then
                PlayerInformation.World = strLoad.Substring(6)
            End If

            If strLoad.StartsWith("RoomName=") Then
                PlayerInformation.RoomName = strLoad.Substring(9)
            End If
            If strLoad.StartsWith("Health=") Then
                ' A non-numeric value makes CLng throw, and reading stops at that line; the file is
                ' closed all the same.
                PlayerInformation.Stats.Health = CLng(strLoad.Substring(7))
            End If
            If strLoad.StartsWith("HealthMAX=") Then
                PlayerInformation.Stats.HealthMAX = CLng(strLoad.Substring(10))
            End If
            If strLoad.StartsWith("Mana=") Then
                PlayerInformation.Stats.Mana = CLng(strLoad.Substring(5))
            End If
            If strLoad.StartsWith("ManaMAX=") Then
                PlayerInformation.Stats.ManaMAX = CLng(strLoad.Substring(8))
            End If
            If strLoad.StartsWith("Agility=") Then
                PlayerInformation.Stats.Agility = CLng(strLoad.Substring(8))
            End If
            If strLoad.StartsWith("Defense=") Then
                PlayerInformation.Stats.Defense = CLng(strLoad.Substring(8))
            End If
            If strLoad.StartsWith("Strength=") Then
                PlayerInformation.Stats.Strength = CLng(strLoad.Substring(9))
            End If
            If strLoad.StartsWith("Power=") Then
                PlayerInformation.Stats.Power = CLng(strLoad.Substring(6))
            End If
            If strLoad.StartsWith("Level=") Then
                PlayerInformation.Stats.Level = CLng(strLoad.Substring(6))
            End If
            If strLoad.StartsWith("Experiance=") Then
                PlayerInformation.Stats.Experiance = CLng(strLoad.Substring(11))
            End If
            If strLoad.StartsWith("RequiredExperiance=") Then
                PlayerInformation.Stats.RequiredExperiance = CLng(strLoad.Substring(19))
            End If
            If strLoad.StartsWith("Gold=") Then
                PlayerInformation.Stats.Gold = CLng(strLoad.Substring(5))
            End If
            ' Items and categories are appended separately and pair up only by position, which
            ' holds because Save writes them alternately.
            If strLoad.StartsWith("Item=") Then
                Player.Items.item.Add(strLoad.Substring(5))
            End If
            If strLoad.StartsWith("Category=") Then
                Player.Items.category.Add(strLoad.Substring(9))
            End If
            If strLoad.StartsWith("Gender=") Then
                ' Gender is saved as the enum's number, so CInt restores it.
                PlayerInformation.Gender = CInt(strLoad.Substring(7))
            End If
        Loop

        Finally
            FileClose(1)
        End Try
    End Sub


    ''' <summary>
    ''' Selects which door of the current room Walk follows.
    ''' </summary>
    Public Enum E_DIRECTION
        NORTH
        SOUTH
        EAST
        WEST
    End Enum

    ''' <summary>
    ''' Location is part of s_information but is neither saved nor loaded.
    ''' </summary>
    Public Enum E_LOCATION
        Field
        Battle
    End Enum

    ''' <summary>
    ''' The members take the values 0, 1 and 2 in this order, and those numbers are what player
    ''' files store, so reordering them changes the meaning of saved files.
    ''' </summary>
    Public Enum E_GENDER
        Male
        Female
        Unknown
    End Enum

    ''' <summary>
    ''' All stats are Long, and Save writes them as decimal text that Load converts back with CLng.
    ''' </summary>
    Public Structure s_Stats
        Public Agility, Power, Defense, Health, HealthMAX, Mana, ManaMAX, Experiance, RequiredExperiance, Level, Gold, Strength As Long
    End Structure

    Public Structure s_information
        Public Name, Room, World, RoomName As String
        Public Gender As E_GENDER
        Public Location As E_LOCATION
        Public Stats As s_Stats
    End Structure

    Public Structure s_items
        Public item As ArrayList
        Public category As ArrayList

        ''' <summary>
        ''' Replaces both lists with new empty ones, which drops any items held before.
        ''' </summary>
        Public Sub initArrays()
            item = New ArrayList
            category = New ArrayList
        End Sub
    End Structure

    ''' <summary>
    ''' Returns False and leaves the player in place when the chosen door has no linked room.
    ''' Otherwise Room.Load replaces the current room, and the player's Room and World are copied
    ''' from the newly loaded room.
    ''' </summary>
    Public Function Walk(ByVal Direction As E_DIRECTION) As Boolean
        If Direction = E_DIRECTION.NORTH Then
            If Room.Information.Doors.North.LinkedRoom = "" Then Return False
            Room.Load(Runtime.ProjectDirectory & "\Worlds\" & Room.Information.Doors.North.LinkedWorld, Room.Information.Doors.North.LinkedRoom)
            PlayerInformation.Room = Room.Information.Filename
            PlayerInformation.World = Room.Information.World
        ElseIf Direction = E_DIRECTION.SOUTH Then
            If Room.Information.Doors.South.LinkedRoom = "" Then Return False
            Room.Load(Runtime.ProjectDirectory & "\Worlds\" & Room.Information.Doors.South.LinkedWorld, Room.Information.Doors.South.LinkedRoom)
            PlayerInformation.Room = Room.Information.Filename
            PlayerInformation.World = Room.Information.World
        ElseIf Direction = E_DIRECTION.EAST Then
            If Room.Information.Doors.East.LinkedRoom = "" Then Return False
            Room.Load(Runtime.ProjectDirectory & "\Worlds\" & Room.Information.Doors.East.LinkedWorld, Room.Information.Doors.East.LinkedRoom)
            PlayerInformation.Room = Room.Information.Filename
            PlayerInformation.World = Room.Information.World
        ElseIf Direction = E_DIRECTION.WEST Then
            If Room.Information.Doors.West.LinkedRoom = "" Then Return False
            Room.Load(Runtime.ProjectDirectory & "\Worlds\" & Room.Information.Doors.West.LinkedWorld, Room.Information.Doors.West.LinkedRoom)
            PlayerInformation.Room = Room.Information.Filename
            PlayerInformation.World = Room.Information.World
        End If

        ' Re-reads the new room's file on file number 5 to get its display name. A direction
        ' outside the four values skips every branch, so the current room's file is read and True
        ' is still returned.
        FileOpen(5, Runtime.ProjectDirectory & "Worlds\" & PlayerInformation.World & "\" & PlayerInformation.Room, OpenMode.Input, OpenAccess.Read)

        Dim strLoad As String
        Dim bDone As Boolean
        bDone = False

        ' The loop reads the whole file, so the last Roomname= line wins. Without such a line,
        ' RoomName keeps the previous room's name.
        Do Until bDone Or EOF(5)
            strLoad = LineInput(5)

            If strLoad.StartsWith("Roomname=") Then
                PlayerInformation.RoomName = strLoad.Substring(9)
            End If

        Loop

        FileClose(5)

        Return True

    End Function


    ''' <summary>
    ''' Returns False when the item is not held. Otherwise it loads the item's file from
    ''' Items\&lt;category&gt;, fills the shared Item from its Key=Value strings and, only when the
    ''' item affects the Player, applies it and removes it. For any other target the function ends
    ''' without a Return, which yields False and keeps the item.
    ''' </summary>
    Public Function UseItem(ByVal Itemname As String) As Boolean
        If Items.item.Contains(Itemname) = False Then
            Return False
        End If

        Dim filemanager As New TBG.Utility.CFileManager
        ' The category stored at the item's index chooses the folder under Items.
        filemanager.LoadFile(Itemname, Runtime.ProjectDirectory & "Items\" & Items.category(Items.item.IndexOf(Itemname)))

        Dim strLine As String
        ' A new CItems is made on every call, so values from an earlier item never carry over.
        ' UseItemPlayer reads this object.
        Item = New TBG.Runtimes.CItems

        ' Unknown keys are skipped, and CInt or CBool throws on a value it cannot convert.
        For Each strLine In filemanager.FoundFiles

            If strLine.StartsWith("ItemName=") Then
                Item.ItemData.ItemInformation.Name = strLine.Substring(9)
            End If

            If strLine.StartsWith("ItemDescription=") Then
                Item.ItemData.ItemInformation.Description = strLine.Substring(16)
            End If

            If strLine.StartsWith("OnUsedPhrase=") Then
                Item.ItemData.ItemInformation.OnUsed_Phrase = strLine.Substring(13)
            End If

            If strLine.StartsWith("PurchaseValue=") Then
                Item.ItemData.ItemInformation.PurchaseValue = CInt(strLine.Substring(14))
            End If

            If strLine.StartsWith("ResellValue=") Then
                Item.ItemData.ItemInformation.ResellValue = CInt(strLine.Substring(12))
            End If

                '------------------

            If strLine.StartsWith("EquipableItem=") Then
                Item.ItemData.ItemRequirements.EquipeableItem = CBool(strLine.Substring(14))
            End If

            If strLine.StartsWith("NumberOfHands=") Then
                Item.ItemData.ItemRequirements.EquipeableItem_NumberOfHands = CInt(strLine.Substring(14))
            End If

            If strLine.StartsWith("MaxNumberOfUses=") Then
                Item.ItemData.ItemRequirements.Max_NumberOf_Uses = CInt(strLine.Substring(16))
            End If

            If strLine.StartsWith("RequiredHealth=") Then
                Item.ItemData.ItemRequirements.RequiredHealth = CInt(strLine.Substring(15))
            End If

            If strLine.StartsWith("RequiredMana=") Then
                Item.ItemData.ItemRequirements.RequiredMana = CInt(strLine.Substring(13))
            End If

            If strLine.StartsWith("UseableLocation=") Then
                Item.ItemData.ItemRequirements.UseableLocation = CInt(strLine.Substring(16))
            End If

                '------------------

            If strLine.StartsWith("Agility=") Then
                Item.ItemData.UsageEffects.Agility = CInt(strLine.Substring(8))
            End If

            If strLine.StartsWith("Defense=") Then
                Item.ItemData.UsageEffects.Defense = CInt(strLine.Substring(8))
            End If

            If strLine.StartsWith("Health=") Then
                Item.ItemData.UsageEffects.Health = CInt(strLine.Substring(7))
            End If

            If strLine.StartsWith("HealthCost=") Then
                Item.ItemData.UsageEffects.HealthCost = CInt(strLine.Substring(11))
            End If
            If strLine.StartsWith("Mana=") Then
                Item.ItemData.UsageEffects.Mana = CInt(strLine.Substring(5))
            End If

            If strLine.StartsWith("ManaCost=") Then
                Item.ItemData.UsageEffects.ManaCost = CInt(strLine.Substring(9))
            End If
            If strLine.StartsWith("Power=") Then
                Item.ItemData.UsageEffects.Power = CInt(strLine.Substring(6))
            End If
            If strLine.StartsWith("PowerAddToUser=") Then
                Item.ItemData.UsageEffects.Power_AddToUser = CBool(strLine.Substring(15))
            End If
            If strLine.StartsWith("Status_EffectedObjects=") Then
                Item.ItemData.UsageEffects.Status_EffectedObjects = CInt(strLine.Substring(23))
            End If
            If strLine.StartsWith("Status_EffectType=") Then
                Item.ItemData.UsageEffects.Status_EffectType = CInt(strLine.Substring(18))
            End If
            If strLine.StartsWith("Status_Inflict=") Then
                Item.ItemData.UsageEffects.Status_Inflict = CBool(strLine.Substring(15))
            End If

            If strLine.StartsWith("AddGold=") Then
                Item.ItemData.ItemInformation.AddGold = CBool(strLine.Substring(8))
            End If

        Next

        If Item.ItemData.UsageEffects.Status_EffectedObjects = CItems.E_EffectedObjects.Player Then
            UseItemPlayer()
            ' The category is removed first, using the item's index, because that index can only
            ' be found while the name is still in the list. Remove then drops the first matching
            ' name.
            Items.category.RemoveAt(Items.item.IndexOf(Itemname))
            Items.item.Remove(Itemname)
            Return True
        End If

    End Function

    ''' <summary>
    ''' Applies the shared Item's effects to Player's stats, so call it only after UseItem has
    ''' filled Item. Healing items add their effects and Pain items subtract them; any other effect
    ''' type changes nothing.
    ''' </summary>
    Public Sub UseItemPlayer()

        ' True when the item is usable in Battle while BattleSystem.bAttacking is set, or when it
        ' is usable in Both. VB's And evaluates both sides.
        If (Item.ItemData.ItemRequirements.UseableLocation = CItems.E_UseableLocation.Battle And BattleSystem.bAttacking) Or Item.ItemData.ItemRequirements.UseableLocation = CItems.E_UseableLocation.Both Then


            If Item.ItemData.UsageEffects.Status_EffectType = TBG.Runtimes.CItems.E_EffectType.Healing Then
                ' Healing that would reach HealthMAX sets Health to HealthMAX minus HealthCost;
                ' otherwise Health gains the effect minus the cost. Example: Health 12, HealthMAX
                ' 22, effect 15 and cost 2 give 22 - 2 = 20, while effect 5 and cost 1 give 16.
                If Player.PlayerInformation.Stats.Health + Item.ItemData.UsageEffects.Health >= Player.PlayerInformation.Stats.HealthMAX Then
                    Player.PlayerInformation.Stats.Health = Player.PlayerInformation.Stats.HealthMAX - Item.ItemData.UsageEffects.HealthCost
                Else : Player.PlayerInformation.Stats.Health += Item.ItemData.UsageEffects.Health - Item.ItemData.UsageEffects.HealthCost
                End If

                ' Mana follows the same rule. Example: Mana 6, ManaMAX 15, effect 4 and cost 1
                ' give 9; effect 10 and cost 1 give 14.
                If Player.PlayerInformation.Stats.Mana + Item.ItemData.UsageEffects.Mana >= Player.PlayerInformation.Stats.ManaMAX Then
                    Player.PlayerInformation.Stats.Mana = Player.PlayerInformation.Stats.ManaMAX - Item.ItemData.UsageEffects.ManaCost
                Else : Player.PlayerInformation.Stats.Mana += Item.ItemData.UsageEffects.Mana - Item.ItemData.UsageEffects.ManaCost
                End If

                Player.PlayerInformation.Stats.Agility += Item.ItemData.UsageEffects.Agility
                Player.PlayerInformation.Stats.Defense += Item.ItemData.UsageEffects.Defense
                Player.PlayerInformation.Stats.Power += Item.ItemData.UsageEffects.Power

                ' AddGold adds the item's PurchaseValue here, and the Pain branch subtracts it
                ' instead.
                If Item.ItemData.ItemInformation.AddGold Then
                    Player.PlayerInformation.Stats.Gold += Item.ItemData.ItemInformation.PurchaseValue
                End If

                ' Only the Healing branch prints the item's phrase.
                Runtime.Print(Item.ItemData.ItemInformation.OnUsed_Phrase, False)

            ElseIf Item.ItemData.UsageEffects.Status_EffectType = TBG.Runtimes.CItems.E_EffectType.Pain Then

                ' Pain clamps Health at zero when the raw effect would reach zero; otherwise the
                ' cost is taken off the damage. Example: Health 12, effect 5 and cost 1 give 12 -
                ' 4 = 8, while effect 12 gives 0.
                If Player.PlayerInformation.Stats.Health - Item.ItemData.UsageEffects.Health <= 0 Then
                    Player.PlayerInformation.Stats.Health = 0
                Else : Player.PlayerInformation.Stats.Health -= Item.ItemData.UsageEffects.Health - Item.ItemData.UsageEffects.HealthCost
                End If

                If PlayerInformation.Stats.Mana - Item.ItemData.UsageEffects.Mana <= 0 Then
                    Player.PlayerInformation.Stats.Mana = 0
                Else : Player.PlayerInformation.Stats.Mana -= Item.ItemData.UsageEffects.Mana - Item.ItemData.UsageEffects.ManaCost
                End If

                ' Pain subtracts the same stat effects that Healing adds.
                Player.PlayerInformation.Stats.Agility -= Item.ItemData.UsageEffects.Agility
                Player.PlayerInformation.Stats.Defense -= Item.ItemData.UsageEffects.Defense
                Player.PlayerInformation.Stats.Power -= Item.ItemData.UsageEffects.Power

                If Item.ItemData.ItemInformation.AddGold Then
                    Player.PlayerInformation.Stats.Gold -= Item.ItemData.ItemInformation.PurchaseValue
                End If

            End If

        Else

            ' This branch applies the same arithmetic as the one above.
            If Item.ItemData.UsageEffects.Status_EffectType = TBG.Runtimes.CItems.E_EffectType.Healing Then
                If Player.PlayerInformation.Stats.Health + Item.ItemData.UsageEffects.Health >= Player.PlayerInformation.Stats.HealthMAX Then
                    Player.PlayerInformation.Stats.Health = Player.PlayerInformation.Stats.HealthMAX - Item.ItemData.UsageEffects.HealthCost
                Else : Player.PlayerInformation.Stats.Health += Item.ItemData.UsageEffects.Health - Item.ItemData.UsageEffects.HealthCost
                End If

                If Player.PlayerInformation.Stats.Mana + Item.ItemData.UsageEffects.Mana >= Player.PlayerInformation.Stats.ManaMAX Then
                    Player.PlayerInformation.Stats.Mana = Player.PlayerInformation.Stats.ManaMAX - Item.ItemData.UsageEffects.ManaCost
                Else : Player.PlayerInformation.Stats.Mana += Item.ItemData.UsageEffects.Mana - Item.ItemData.UsageEffects.ManaCost
                End If

                Player.PlayerInformation.Stats.Agility += Item.ItemData.UsageEffects.Agility
                Player.PlayerInformation.Stats.Defense += Item.ItemData.UsageEffects.Defense
                Player.PlayerInformation.Stats.Power += Item.ItemData.UsageEffects.Power

                If Item.ItemData.ItemInformation.AddGold Then
                    Player.PlayerInformation.Stats.Gold += Item.ItemData.ItemInformation.PurchaseValue
                End If

                Runtime.Print(Item.ItemData.ItemInformation.OnUsed_Phrase, False)

            ElseIf Item.ItemData.UsageEffects.Status_EffectType = TBG.Runtimes.CItems.E_EffectType.Pain Then

                If Player.PlayerInformation.Stats.Health - Item.ItemData.UsageEffects.Health <= 0 Then
                    Player.PlayerInformation.Stats.Health = 0
                Else : Player.PlayerInformation.Stats.Health -= Item.ItemData.UsageEffects.Health - Item.ItemData.UsageEffects.HealthCost
                End If

                If PlayerInformation.Stats.Mana - Item.ItemData.UsageEffects.Mana <= 0 Then
                    Player.PlayerInformation.Stats.Mana = 0
                Else : Player.PlayerInformation.Stats.Mana -= Item.ItemData.UsageEffects.Mana - Item.ItemData.UsageEffects.ManaCost
                End If

                Player.PlayerInformation.Stats.Agility -= Item.ItemData.UsageEffects.Agility
                Player.PlayerInformation.Stats.Defense -= Item.ItemData.UsageEffects.Defense
                Player.PlayerInformation.Stats.Power -= Item.ItemData.UsageEffects.Power

                If Item.ItemData.ItemInformation.AddGold Then
                    Player.PlayerInformation.Stats.Gold -= Item.ItemData.ItemInformation.PurchaseValue
                End If
            End If

        End If

    End Sub


    ''' <summary>
    ''' Returns the same target it was given after lowering its HP, or Nothing with a message when
    ''' no target is passed. Damage is attack minus defense plus a random bonus, and a result of
    ''' zero or less leaves HP untouched.
    ''' </summary>
    Public Function Attack(ByVal Target As CMonster) As CMonster

        If Target Is Nothing Then
            BattleSystem.sendMessage("Internal ERROR: No monster specified in AttackingPlayer.Attack(Byval Target as CMonster)", True)
            Return Nothing
        End If

        Runtime.Print(Me.PlayerInformation.Name & " attacks!", False)
        Dim nAttackStrength As Integer

        ' Example with the default stats (Strength 4, Power 3, Agility 3) and Rand results of 2, 1
        ' and 1: 4 * 2 = 8, plus 3 = 11, divided by 2 = 5.5 stored as 6, plus 3 + 1 = 10, plus 1 =
        ' 11.
        nAttackStrength = Player.PlayerInformation.Stats.Strength * Rand(1, 5)
        nAttackStrength += Player.PlayerInformation.Stats.Power
        ' The division result is converted back to Integer by rounding half to even, so 5.5
        ' becomes 6 and 6.5 also becomes 6.
        nAttackStrength /= 2
        nAttackStrength += Player.PlayerInformation.Stats.Agility + Rand(1, 2)
        nAttackStrength += Rand(1, 3)

        Dim nDefenseStrength As Integer

        ' Multiplication binds first, so Defense 2, Agility 1 and a Rand of 2 give 2 + 2 = 4.
        nDefenseStrength = Target.Stats.Defense + Target.Stats.Agility * Rand(1, 3)

        Dim nHealthDamage As Integer

        ' Continuing the example, 11 - 4 plus a Rand of 3 deals 10 damage.
        nHealthDamage = nAttackStrength - nDefenseStrength + Rand(1, 5)

        If nHealthDamage <= 0 Then
            BattleSystem.sendMessage(Target.Information.Name & " was not damaged!", False)
            Return Target
        Else

            Target.Stats.HP -= nHealthDamage
            Runtime.Print(Me.PlayerInformation.Name & " damaged " & Target.Information.Name & " for " & nHealthDamage & " hp!", False)
            Return Target

        End If

    End Function

    ''' <summary>
    ''' At most one level is gained per call, and overflow experience carries over even when it
    ''' already exceeds the new requirement. Example: experience 900, required 1000 and AddExp 300
    ''' give a remainder of 200, level 2, experience 1200 and a new requirement of 1200 * 2 = 2400.
    ''' </summary>
    Public Sub UpdateExperiance(ByVal AddExp As Integer)
        Dim nRemainder As Long
        If PlayerInformation.Stats.Experiance + AddExp >= PlayerInformation.Stats.RequiredExperiance Then
            nRemainder = PlayerInformation.Stats.Experiance + AddExp
            nRemainder -= PlayerInformation.Stats.RequiredExperiance
            PlayerInformation.Stats.Experiance = PlayerInformation.Stats.RequiredExperiance
            PlayerInformation.Stats.Level += 1
            PlayerInformation.Stats.Experiance += nRemainder
            ' The next requirement is total experience times the new level, so it grows with the
            ' carried-over amount.
            PlayerInformation.Stats.RequiredExperiance = PlayerInformation.Stats.Experiance * PlayerInformation.Stats.Level
            Runtime.Print("You are awarded " & CStr(AddExp) & " experiance points!", False)
            Runtime.Print("You have leveled up to level " & CStr(PlayerInformation.Stats.Level) & "!", False)
            ' Each listed stat is multiplied by the new level instead of being raised by a fixed
            ' step, and Health and Mana are refilled to the new maximums. Example: HealthMAX 22
            ' becomes 44 at level 2 and then 132 at level 3.
            PlayerInformation.Stats.Agility *= PlayerInformation.Stats.Level
            PlayerInformation.Stats.Defense *= PlayerInformation.Stats.Level
            PlayerInformation.Stats.HealthMAX *= PlayerInformation.Stats.Level
            PlayerInformation.Stats.Health = PlayerInformation.Stats.HealthMAX
            PlayerInformation.Stats.ManaMAX *= PlayerInformation.Stats.Level
            PlayerInformation.Stats.Mana = PlayerInformation.Stats.ManaMAX
            PlayerInformation.Stats.Power *= PlayerInformation.Stats.Level
            PlayerInformation.Stats.Strength *= PlayerInformation.Stats.Level
        Else
            ' Below the threshold, experience simply accumulates with no stat change.
            PlayerInformation.Stats.Experiance += AddExp
            Runtime.Print("You are awarded " & CStr(AddExp) & " experiance points!", False)
        End If
    End Sub

End Class
End Namespace
