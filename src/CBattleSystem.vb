''' <summary>
''' Runs one battle against up to three monsters taken from the current room.
''' </summary>
Public Class CBattleSystem
    '    (Order of attacking ; At the command prompt) An array list containing the next commands to be done (i.e player - command need input, Monster1 - the computer attacks with someting random)
    'this will be so it could change the order of which things have to be done


    Public Monster1 As New CMonster
    Public Monster2 As New CMonster
    Public Monster3 As New CMonster

    ''' <summary>
    ''' monstN marks a slot as filled. The bMonstNDead flags start True, so unused slots count as
    ''' dead.
    ''' </summary>
    Public monst1, monst2, monst3 As Boolean
    Public bMonst1Dead As Boolean = True
    Public bMonst2Dead As Boolean = True
    Public bMonst3Dead As Boolean = True

    Public FormAccess As frmRuntime
    Public AttackOrder As New ArrayList
    Public nextMonster As Integer = 0
    Public Experiance As Long

    Public bAttacking As Boolean

    'when attacking, t needs to be set whos turn it is (and then what is attacked) --  monsterAttacked = 0 then player attacked a monster, monster attacks will be "monsterAttacked = 1"
    Public PlayerTurn As String

    Public attackNum As Integer = 0
    Public bWaiting As Boolean = False
    Public BattleTimer As New Timer


    Public bBattleFinished As Boolean


    ''' <summary>
    ''' Without an owner form, StartBattle fails because it uses FormAccess.timerBattle.
    ''' </summary>
    Public Sub New()
        FormAccess = Nothing
        Monster1 = Nothing
        Monster2 = Nothing
        Monster3 = Nothing

        AttackOrder = New ArrayList

    End Sub
    Public Sub New(ByVal Owner As frmRuntime)
        FormAccess = Owner
        Monster1 = Nothing
        Monster2 = Nothing
        Monster3 = Nothing

        AttackOrder = New ArrayList
    End Sub
    ''' <summary>
    ''' Only room monster counts of 1, 2 or 3 are handled. Any other count leaves every slot Nothing
    ''' and the flags unchanged.
    ''' </summary>
    Public Sub init()
        'if (monster is number 1, fill monster1 info [and so on])
        If Startup.Room.Information.Monsters.MonsterName.Count = 1 Then
            Monster1 = New CMonster
            monst1 = True
            bMonst1Dead = False

            Monster1.Load(Startup.Room.Information.Monsters.MonsterName(0), Startup.Room.Information.Monsters.MonsterCategory(0), False)
            ' Experiance is never reset here, so repeated calls keep adding to it.
            Experiance = Experiance + Monster1.Stats.Experiance
            sendMessage("A " & Monster1.Information.Name & " attacks!", False)
        ElseIf Startup.Room.Information.Monsters.MonsterName.Count = 2 Then
            Monster1 = New CMonster
            Monster2 = New CMonster
            monst1 = True
            monst2 = True
            bMonst1Dead = False
            bMonst2Dead = False

            Monster1.Load(Startup.Room.Information.Monsters.MonsterName(0), Startup.Room.Information.Monsters.MonsterCategory(0), False)
            Monster2.Load(Startup.Room.Information.Monsters.MonsterName(1), Startup.Room.Information.Monsters.MonsterCategory(1), False)
            Experiance = Experiance + Monster1.Stats.Experiance
            Experiance = Experiance + Monster2.Stats.Experiance
            sendMessage("A " & Monster1.Information.Name & " attacks!", False)
            sendMessage("A " & Monster2.Information.Name & " attacks!", False)

        ElseIf Startup.Room.Information.Monsters.MonsterName.Count = 3 Then
            Monster1 = New CMonster
            Monster2 = New CMonster
            Monster3 = New CMonster
            monst1 = True
            monst2 = True
            monst3 = True
            bMonst1Dead = False
            bMonst2Dead = False
            bMonst3Dead = False

            Monster1.Load(Startup.Room.Information.Monsters.MonsterName(0), Startup.Room.Information.Monsters.MonsterCategory(0), False)
            Monster2.Load(Startup.Room.Information.Monsters.MonsterName(1), Startup.Room.Information.Monsters.MonsterCategory(1), False)
            Monster3.Load(Startup.Room.Information.Monsters.MonsterName(2), Startup.Room.Information.Monsters.MonsterCategory(2), False)
            Experiance = Experiance + Monster1.Stats.Experiance
            Experiance = Experiance + Monster2.Stats.Experiance
            Experiance = Experiance + Monster3.Stats.Experiance
            sendMessage("A " & Monster1.Information.Name & " attacks!", False)
            sendMessage("A " & Monster2.Information.Name & " attacks!", False)
            sendMessage("A " & Monster3.Information.Name & " attacks!", False)
        End If

        Dim OrderRoll As Integer
        ' The roll picks an order: below 50 the player goes first, and below 70 the monsters go
        ' first. Below 80 monst2 leads, but only if it exists. Below 90 monst3 leads, but only if
        ' it exists. Anything else falls back to player first.
        OrderRoll = Startup.Rand(0, 100)
        AttackOrder = New ArrayList
        If OrderRoll < 50 Then
            AttackOrder.Add("player")
            AttackOrder.Add("monst1")
            If monst2 = True Then AttackOrder.Add("monst2")
            If monst3 = True Then AttackOrder.Add("monst3")
            'player, monster1, monster2, monster3
        ElseIf OrderRoll < 70 Then
            AttackOrder.Add("monst1")
            If monst2 = True Then AttackOrder.Add("monst2")
            If monst3 = True Then AttackOrder.Add("monst3")
            AttackOrder.Add("player")

            'monster1, monster2, monster3, player
        ElseIf OrderRoll < 80 And monst2 = True Then
            If monst2 = True Then AttackOrder.Add("monst2")
            If monst3 = True Then AttackOrder.Add("monst3")
            AttackOrder.Add("player")
            AttackOrder.Add("monst1")

            'monst2, monst3, player, monster1
        ElseIf OrderRoll < 90 And monst3 = True Then
            If monst3 = True Then AttackOrder.Add("monst3")
            AttackOrder.Add("player")
            AttackOrder.Add("monst1")
            If monst2 = True Then AttackOrder.Add("monst2")
            'monst3, player, monst1, monst2
        Else
            AttackOrder.Add("player")
            AttackOrder.Add("monst1")
            If monst2 = True Then AttackOrder.Add("monst2")
            If monst3 = True Then AttackOrder.Add("monst3")
            'player, monst1, monst2, monst3
        End If

    End Sub
    Public Function StartBattle() As String
        bBattleFinished = False

        Dim n As New Random
        Log("Generating battle time...", False)
        ' Random.Next(2, 8) returns 2 to 7, so the interval is 2000 to 7000 ms.
        FormAccess.timerBattle.Interval = n.Next(2, 8) * 1000

        FormAccess.timerBattle.Start()
    End Function

    ''' <summary>
    ''' Runs on each tick of FormAccess.timerBattle: the next entry of AttackOrder takes its turn. A
    ''' living monster attacks; at the player's entry the battle waits until the player attacks.
    ''' </summary>
    Public Sub NextTurn()
        If bBattleFinished = True Or bWaiting = True Then Exit Sub
        Dim Turn As String = AttackOrder(attackNum)
        attackNum = (attackNum + 1) Mod AttackOrder.Count
        If Turn = "player" Then
            bWaiting = True
            sendMessage("Your turn! Type attack, then the name of the monster to attack.", False)
        ElseIf Turn = "monst1" And bMonst1Dead = False Then
            MonsterTurn(Monster1)
        ElseIf Turn = "monst2" And bMonst2Dead = False Then
            MonsterTurn(Monster2)
        ElseIf Turn = "monst3" And bMonst3Dead = False Then
            MonsterTurn(Monster3)
        End If
    End Sub

    Private Sub MonsterTurn(ByVal Attacker As CMonster)
        sendMessage(Attacker.Information.Name & Attacker.Information.Attack_Message, False)
        Attacker.Attack()
        If Player.PlayerInformation.Stats.Health <= 0 Then
            Player.bDead = True
            FinishBattle()
            sendMessage("You have been killed by the " & Attacker.Information.Name & "!", True)
            ' The message stays on screen a few seconds; then the game ends as "exit" ends it, and
            ' the dead player is not saved.
            Startup.wait(3)
            Startup.Runtime.Quit()
        End If
    End Sub

    ''' <summary>
    ''' The player's turn: the first living monster of that name, in any letter case, is attacked.
    ''' One whose HP falls to 0 or below dies, and the last death ends the battle and awards its
    ''' experience.
    ''' </summary>
    Public Sub PlayerAttack(ByVal MonsterName As String)
        If bWaiting = False Then
            sendMessage("It is not your turn yet!", False)
            Exit Sub
        End If
        Dim Target As CMonster
        If bMonst1Dead = False AndAlso Monster1.Information.Name.ToLower = MonsterName.ToLower Then
            Target = Monster1
        ElseIf bMonst2Dead = False AndAlso Monster2.Information.Name.ToLower = MonsterName.ToLower Then
            Target = Monster2
        ElseIf bMonst3Dead = False AndAlso Monster3.Information.Name.ToLower = MonsterName.ToLower Then
            Target = Monster3
        Else
            sendMessage("There is no " & MonsterName & " to attack!", False)
            Exit Sub
        End If
        bWaiting = False
        Player.AttackedObject = Target.Information.Name
        Player.Attack(Target)
        If Target.Stats.HP > 0 Then Exit Sub
        sendMessage(Target.Information.Name & Target.Information.Death_Message, False)
        If Target Is Monster1 Then bMonst1Dead = True
        If Target Is Monster2 Then bMonst2Dead = True
        If Target Is Monster3 Then bMonst3Dead = True
        If bMonst1Dead And bMonst2Dead And bMonst3Dead Then
            FinishBattle()
            Player.UpdateExperiance(Experiance)
        End If
    End Sub

    Private Sub FinishBattle()
        FormAccess.timerBattle.Stop()
        bBattleFinished = True
        bAttacking = False
    End Sub

    ''' <summary>
    ''' Only "attack" is recognised, in any letter case. Every other command returns Nothing.
    ''' </summary>
    Public Function getCommand(ByVal command As String) As String
        If command.ToLower = "attack" Then
            sendMessage("What do you want to attack?", False)
            Return "monster"
        End If
    End Function

    ''' <summary>
    ''' Text always goes to the runtime console, and is also logged only when LOGMessage is True.
    ''' </summary>
    Public Sub sendMessage(ByVal Message As String, Optional ByVal LOGMessage As Boolean = False)
        Startup.Runtime.Print(Message, False)
        If LOGMessage = True Then
            Log(Message, False)
        End If
    End Sub

End Class
