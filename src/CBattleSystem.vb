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
            ' Experiance is never reset here, so repeated calls keep adding to it.
            Experiance = Experiance + Monster1.Stats.Experiance
            monst1 = True
            bMonst1Dead = False

            Monster1.Load(Startup.Room.Information.Monsters.MonsterName(0), Startup.Room.Information.Monsters.MonsterCategory(0), False)
            sendMessage("A " & Monster1.Information.Name & " attacks!", False)
        ElseIf Startup.Room.Information.Monsters.MonsterName.Count = 2 Then
            Monster1 = New CMonster
            Monster2 = New CMonster
            Experiance = Experiance + Monster1.Stats.Experiance
            Experiance = Experiance + Monster2.Stats.Experiance
            monst1 = True
            monst2 = True
            bMonst1Dead = False
            bMonst2Dead = False

            Monster1.Load(Startup.Room.Information.Monsters.MonsterName(0), Startup.Room.Information.Monsters.MonsterCategory(0), False)
            Monster2.Load(Startup.Room.Information.Monsters.MonsterName(1), Startup.Room.Information.Monsters.MonsterCategory(1), False)
            sendMessage("A " & Monster1.Information.Name & " attacks!", False)
            sendMessage("A " & Monster2.Information.Name & " attacks!", False)

        ElseIf Startup.Room.Information.Monsters.MonsterName.Count = 3 Then
            Monster1 = New CMonster
            Monster2 = New CMonster
            Monster3 = New CMonster
            Experiance = Experiance + Monster1.Stats.Experiance
            Experiance = Experiance + Monster2.Stats.Experiance
            Experiance = Experiance + Monster3.Stats.Experiance
            monst1 = True
            monst2 = True
            monst3 = True
            bMonst1Dead = False
            bMonst2Dead = False
            bMonst3Dead = False

            Monster1.Load(Startup.Room.Information.Monsters.MonsterName(0), Startup.Room.Information.Monsters.MonsterCategory(0), False)
            Monster2.Load(Startup.Room.Information.Monsters.MonsterName(1), Startup.Room.Information.Monsters.MonsterCategory(1), False)
            Monster3.Load(Startup.Room.Information.Monsters.MonsterName(2), Startup.Room.Information.Monsters.MonsterCategory(2), False)
            sendMessage("A " & Monster1.Information.Name & " attacks!", False)
            sendMessage("A " & Monster2.Information.Name & " attacks!", False)
            sendMessage("A " & Monster3.Information.Name & " attacks!", False)
        End If

        Dim AttkOrder As Integer
        ' The roll picks an order: below 50 the player goes first, and below 70 the monsters go
        ' first. Below 80 monst2 leads, but only if it exists. Below 90 monst3 leads, but only if
        ' it exists. Anything else falls back to player first.
        AttkOrder = Startup.Rand(0, 100)
        AttackOrder = New ArrayList
        If AttkOrder < 50 Then
            AttackOrder.Add("player")
            AttackOrder.Add("monst1")
            If monst2 = True Then AttackOrder.Add("monst2")
            If monst3 = True Then AttackOrder.Add("Monst3")
            'player, monster1, monster2, monster3
        ElseIf AttkOrder < 70 Then
            AttackOrder.Add("monst1")
            If monst2 = True Then AttackOrder.Add("monst2")
            If monst3 = True Then AttackOrder.Add("Monst3")
            AttackOrder.Add("player")

            'monster1, monster2, monster3, player
        ElseIf AttkOrder < 80 And monst2 = True Then
            If monst2 = True Then AttackOrder.Add("monst2")
            If monst3 = True Then AttackOrder.Add("monst3")
            AttackOrder.Add("player")
            AttackOrder.Add("monst1")

            'monst2, monst3, player, monster1
        ElseIf AttkOrder < 90 And monst3 = True Then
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
