''' <summary>
''' Runs the battle system through a runtime window and checks the console text, the player's stats
''' and the battle flags. Each test builds a project with MakeProject and writes monster files with
''' AddMonster, then drives frmRuntime.getCommand or Startup.BattleSystem directly. In these tests
''' AddMonster runs before StartRuntime, because a monster reaches play only through the lines
''' appended to the Worlds/Main/Hall room file. Every test works on the shared Startup objects, so
''' each starts from a fresh project, and the published-game test sets bTesting back in a Finally
''' block.
''' </summary>
Public Class BattleTests

    ''' <summary>
    ''' Makes a monster of the race Beasts with the given stats and places it in the hall.
    ''' </summary>
    Private Sub AddMonster(ByVal Dir As String, ByVal Name As String, ByVal HP As Integer, ByVal Strength As Integer, ByVal Experiance As Integer, ByVal ParamArray Skills() As String)
        ' Extra Skills lines, such as Skill=Fire and Category=Magic, follow the stat keys.
        Write(Dir & "Monsters/Beasts/" & Name, {"Name=" & Name, "Race=Beasts", "AttackMessage= bites!", "DeathMessage= falls down dead.",
              "HP=" & HP, "HPMAX=" & HP, "Experiance=" & Experiance, "Strength=" & Strength, "Agility=0", "Defense=0", "Power=4"}.Concat(Skills).ToArray)
        ' The description is a separate two-line file, which is read back joined with vbCrLf, as
        ' the published-game test checks.
        Write(Dir & "Monsters/Beasts/" & Name & "_Description", "A beast", "of the woods.")
        ' Each monster adds a MonsterName line and then a MonsterCategory line to the hall.
        File.AppendAllText(Dir & "Worlds/Main/Hall", "MonsterName=" & Name & vbLf & "MonsterCategory=Beasts" & vbLf)
    End Sub

    ''' <summary>
    ''' Lets the battle's timer tick until the player's turn comes.
    ''' </summary>
    Private Sub WaitForPlayersTurn()
        ' At most five ticks are tried, and if the player's turn has not come by then, the assert
        ' below fails.
        For Turn As Integer = 1 To 5
            If Startup.BattleSystem.bWaiting Then Exit Sub
            Startup.BattleSystem.NextTurn()
        Next
        Assert.True(Startup.BattleSystem.bWaiting)
    End Sub

    <Fact>
    Public Sub PlayerKillsAMonsterAndGetsItsExperience()
        Dim Dir As String = MakeProject()
        AddMonster(Dir, "Rat", 3, 0, 40)
        Dim Window As frmRuntime = StartRuntime()
        Assert.True(Window.timerBattle.Enabled)
        Assert.Contains("A Rat attacks!", Window.txtConsole.Text)
        WaitForPlayersTurn()
        ' "attack" alone only asks for a target. The next line, "rat", is taken as the monster's
        ' name.
        Window.getCommand("attack")
        Assert.Contains("What do you want to attack?", Window.txtConsole.Text)
        ' The lower-case name still reaches the Rat, whose 3 HP end with this one attack.
        Window.getCommand("rat")
        Assert.Contains("Rat falls down dead.", Window.txtConsole.Text)
        Assert.Contains("You are awarded 40 experiance points!", Window.txtConsole.Text)
        Assert.Equal(40, Startup.Player.PlayerInformation.Stats.Experiance)
        Assert.True(Startup.BattleSystem.bBattleFinished)
        Assert.False(Startup.BattleSystem.bAttacking)
        Assert.False(Window.timerBattle.Enabled)
        ' With the battle over, "attack" falls through to the nothing-to-attack message.
        Window.getCommand("attack")
        Assert.Contains("There is nothing here to attack.", Window.txtConsole.Text)
        Window.Dispose()
    End Sub

    <Fact>
    Public Sub AStrongMonsterKillsThePlayer()
        Dim Dir As String = MakeProject()
        ' With 500 HP and Strength 100, the ogre outlasts the player's attacks over six ticks.
        AddMonster(Dir, "Ogre", 500, 100, 10)
        Dim Window As frmRuntime = StartRuntime()
        For Turn As Integer = 1 To 6
            If Startup.BattleSystem.bWaiting Then
                Window.getCommand("attack")
                Window.getCommand("Ogre")
            End If
            Startup.BattleSystem.NextTurn()
        Next
        Assert.True(Startup.Player.bDead)
        Assert.Equal(0, Startup.Player.PlayerInformation.Stats.Health)
        Assert.Contains("You have been killed by the Ogre!", Window.txtConsole.Text)
        Assert.Contains("Ogre bites!", Window.txtConsole.Text)
        Assert.True(Startup.BattleSystem.bBattleFinished)
        ' The test run has ended, as "exit" ends it, and the dead player was not saved.
        Assert.False(Startup.Project.bTesting)
        Assert.True(Window.IsDisposed)
        Assert.Contains("Health=12", File.ReadAllText(Dir & "Players/Hero.information"))
    End Sub

    <Fact>
    Public Sub AttackNeedsTheTurnAndALivingMonstersName()
        Dim Dir As String = MakeProject()
        AddMonster(Dir, "Rat", 3, 0, 40)
        Dim Window As frmRuntime = StartRuntime()
        ' The turn flag is set directly, so PlayerAttack is tested on both sides of it without the
        ' timer.
        Startup.BattleSystem.bWaiting = False
        Startup.BattleSystem.PlayerAttack("Rat")
        Assert.Contains("It is not your turn yet!", Window.txtConsole.Text)
        Startup.BattleSystem.bWaiting = True
        Startup.BattleSystem.PlayerAttack("Dragon")
        Assert.Contains("There is no Dragon to attack!", Window.txtConsole.Text)
        ' A wrong name keeps the player's turn.
        Assert.True(Startup.BattleSystem.bWaiting)
        Window.Dispose()
    End Sub

    <Fact>
    Public Sub EveryMonsterOfThreeHasItsTurnAndItsExperienceCounts()
        Dim Dir As String = MakeProject()
        AddMonster(Dir, "Rat", 3, 0, 10)
        AddMonster(Dir, "Bat", 3, 0, 20)
        AddMonster(Dir, "Toad", 3, 0, 30)
        Dim Window As frmRuntime = StartRuntime()
        ' The battle is rebuilt 20 times, so the checks must hold for whichever order init picks
        ' each time.
        For Battle As Integer = 1 To 20
            Startup.BattleSystem = New CBattleSystem(Window)
            Startup.BattleSystem.init()
            ' 10 + 20 + 30 from the three monsters gives 60.
            Assert.Equal(60, Startup.BattleSystem.Experiance)
            ' Sorting the order makes the check hold for any order, as long as each monster and
            ' the player appear exactly once.
            Assert.Equal({"monst1", "monst2", "monst3", "player"}, Startup.BattleSystem.AttackOrder.Cast(Of String).OrderBy(Function(s) s).ToArray)
        Next
        Window.Dispose()
    End Sub

    <Fact>
    Public Sub AMonstersSkillDamagesThePlayer()
        Dim Dir As String = MakeProject()
        Write(Dir & "Skills/Magic/Fire", "Name=Fire", "DamageRate=10")
        AddMonster(Dir, "Imp", 5, 2, 5, "Skill=Fire", "Category=Magic")
        ' Only FormAccess is set and the game is not started, so the Imp's message prints into
        ' this window.
        Dim Window As New frmRuntime
        Startup.Runtime.FormAccess = Window
        Dim Imp As New CMonster
        Imp.Load("Imp", "Beasts")
        ' (Power 4 + Strength 2) / 2 + DamageRate 10 * 0.5 = 8 of the player's 12.
        Imp.UseSkill()
        Assert.Equal(4, Startup.Player.PlayerInformation.Stats.Health)
        Assert.Contains("Imp uses Fire and damages you for 8 hp!", Window.txtConsole.Text)
    End Sub

    <Fact>
    Public Sub MonsterAndSkillLoadFromAPublishedGame()
        MakeProject()
        Dim Game As String = Startup.InstallDirectory & "Published/Demo1/"
        Write(Game & "Skills/Magic/Fire", "Name=Fire", "DamageRate=10")
        Write(Game & "Worlds/Main/Hall", "Roomname=Great Hall")
        AddMonster(Game, "Imp", 5, 2, 5, "Skill=Fire", "Category=Magic")
        ' Leaving test mode and pointing ProjectDirectory at the published folder makes CMonster
        ' and CSkills read from Published/Demo1.
        Startup.Project.bTesting = False
        Startup.Runtime.ProjectDirectory = Game
        Try
            Dim Imp As New CMonster
            Imp.Load("Imp", "Beasts")
            Assert.Equal(5, Imp.Stats.HP)
            Assert.Equal("A beast" & vbCrLf & "of the woods." & vbCrLf, Imp.Information.Description)
            Dim Fire As New CSkills
            Fire.Load("Fire", "Magic")
            Assert.Equal(10, Fire.Rates.Damage)
        Finally
            ' bTesting is restored even when an assert fails, since later tests share
            ' Startup.Project.
            Startup.Project.bTesting = True
        End Try
    End Sub
End Class
