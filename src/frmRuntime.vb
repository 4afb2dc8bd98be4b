Imports TBGEngine.Startup

''' <summary>
''' The game's window: the console that Runtime prints into, the box that commands are typed into
''' and the GUI controller beside the console.
''' </summary>
Public Class frmRuntime

    ''' <summary>
    ''' attackmonster is set by "attack", so that the next line is taken as the monster's name.
    ''' </summary>
    Dim Battle As s_battle

    Private Sub frmRuntime_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This window replaces the one made at startup, so every Print lands here.
        Runtime.FormAccess = Me
        Me.Text = ProjectName & " " & ProjectVersion
        If Project.useGUI = False Then Runtime.ToggleGui()
        Runtime.StartGame()
    End Sub

    Private Sub frmRuntime_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' After "exit" Runtime already holds a new window, and the run has ended.
        If Runtime.FormAccess Is Me Then Runtime.Quit()
    End Sub

    Private Sub txtCommand_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCommand.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        e.SuppressKeyPress = True
        ' The box is emptied first, because "exit" disposes this window.
        Dim command As String = txtCommand.Text
        txtCommand.Clear()
        getCommand(command)
    End Sub

    ''' <summary>
    ''' Runs one typed line. The first word picks the command; the whole line goes on to the
    ''' commands that read a name or a direction from it.
    ''' </summary>
    Public Sub getCommand(ByVal command As String)
        command = command.Trim
        If Battle.attackmonster = True Then
            Battle.attackmonster = False
            Battle.monstername = command
            BattleSystem.PlayerAttack(Battle.monstername)
            Exit Sub
        End If
        Select Case command.Split(" "c)(0).ToLower
            Case "walk"
                Runtime.walk(command)
            Case "about"
                Runtime.ShowAbout()
            Case "cls"
                txtConsole.Clear()
                If Runtime.bDosMode = True Then Console.Clear()
            Case "look"
                Runtime.look()
            Case "stats"
                Runtime.ShowStats()
            Case "inv", "inventory"
                Runtime.ShowInventory()
            Case "exit"
                Runtime.Quit()
            Case "save"
                Player.Save()
                Runtime.Print("Game saved.")
            Case "find"
                Runtime.Find()
            Case "hi"
                Runtime.Talk(command)
            Case "use"
                Runtime.use(command)
            Case "gui"
                Runtime.ToggleGui()
            Case "help"
                Runtime.ShowHelp()
            Case "attack"
                If BattleSystem.bAttacking = False Then
                    Runtime.Print("There is nothing here to attack.")
                ElseIf BattleSystem.getCommand(command.ToLower) = "monster" Then
                    Battle.attackmonster = True
                End If
            Case Else
                Runtime.Print("'" & command & "' is not a command. Type help for the list of commands.")
        End Select
    End Sub

    Private Sub btnTalk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTalk.Click
        If comNPC.Text <> "" Then getCommand("hi " & comNPC.Text)
    End Sub

    Private Sub btnUse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUse.Click
        If comItems.Text <> "" Then getCommand("use " & comItems.Text)
    End Sub

    Private Sub timerBattle_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerBattle.Tick
        BattleSystem.NextTurn()
    End Sub
End Class
