' Shows the player-selection window that comes before a game runs. On load it reads the project,
' lists its saved players, and lets the user create, delete, preview or load one. Selecting an
' entry loads that player into the shared Player object to fill the stat labels and gender box,
' and changing the gender saves straight back through that object. Loading opens the runtime
' window, while the custom button opens another window, and both hand-offs set the starting flag
' so that disposal keeps the testing state.
Imports System.IO
Imports TBGEngine.TBG.Runtimes
Imports TBGEngine.Startup

Public Class frmStartup

    ''' <summary>
    ''' True once control has passed to another window, and read when this form is disposed.
    ''' </summary>
    Dim starting As Boolean = False

    ''' <summary>
    ''' Disposal always marks the engine stopped, but testing mode is turned off only if no game or
    ''' custom-player window was started.
    ''' </summary>
    Private Sub frmStartup_Disposed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Disposed
        bEngineRunning = False

        If starting = False Then
            If Project.bTesting = True Then Project.bTesting = False
        End If
    End Sub

    Private Sub frmStartup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' When CheckTestingState returns True, the project load and player list below are skipped.
        If Project.CheckTestingState() Then Exit Sub
        Log("Adjusting GUI...", False)
        btnLoad.Location = New Point(80, 56)
        btnCustom.Visible = False
        ' The mode stays as the editor's box or the game's start set it, saved or not.
        Dim bDosMode As Boolean = Runtime.bDosMode
        Project.LoadProject()
        Runtime.bDosMode = bDosMode
        Me.Text = ProjectName & " " & ProjectVersion
        Log("Generating Player list...", False)
        For Each strTmpPlayer As String In Project.FoundPlayers
            Me.lstPlayers.Items.Add(strTmpPlayer)
        Next
    End Sub

    Private Sub btnCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreate.Click
        Dim strPlayerName As String = InputBox("Enter your new player name.", "New Player")
        ' An empty name, including a cancelled prompt, creates nothing.
        If strPlayerName = "" Then Exit Sub
        Log("Creating player...", False)
        Player = New CPlayer
        Player.Create(strPlayerName)
        ' When this changes the index it fires comGender_SelectedIndexChanged, which stores Male
        ' on the new player and saves it.
        comGender.SelectedIndex = CPlayer.E_GENDER.Male
        Me.lstPlayers.Items.Add(strPlayerName)
        Log(strPlayerName & " saved.", False)
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If Me.lstPlayers.SelectedItem = "" Then
            MessageBox.Show("Select a player to delete first.", "Delete Player", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Log("Deleting " & lstPlayers.SelectedItem, False)
        ' Each player is kept as two files under Players, one .information and one .items, and
        ' both are removed before the list entry.
        File.Delete(Runtime.ProjectDirectory & "Players\" & lstPlayers.SelectedItem & ".information")
        File.Delete(Runtime.ProjectDirectory & "Players\" & lstPlayers.SelectedItem & ".items")
        Me.lstPlayers.Items.RemoveAt(lstPlayers.SelectedIndex)
        MessageBox.Show("Player Deleted successfully!", "Delete Player", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click
        If Me.lstPlayers.SelectedItem = "" Then
            MessageBox.Show("Please select a player to load first.", "Load Player", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Log("Loading player: " & lstPlayers.SelectedItem, False)
        Player.Load(lstPlayers.SelectedItem)
        Log("Load completed, initializing " & Startup.ProjectName & "'s Runtime GUI", False)
        Dim rtWindow As New frmRuntime
        ' Set before hiding so that a later disposal of this form leaves the testing state alone.
        starting = True
        rtWindow.Show()
        Me.Hide()
    End Sub

    Private Sub lstPlayers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPlayers.SelectedIndexChanged
        If Me.lstPlayers.SelectedItem = "" Then Exit Sub
        ' Entries with no .information file leave the previous preview on screen.
        If File.Exists(Runtime.ProjectDirectory & "Players\" & lstPlayers.SelectedItem & ".information") = False Then Exit Sub
        Player.Load(lstPlayers.SelectedItem)
        Log("Preview generated for player " & lstPlayers.SelectedItem, False)
        lblname.Text = "Name: " & Player.PlayerInformation.Name
        lblHealth.Text = "Health: " & Player.PlayerInformation.Stats.Health & "/" & Player.PlayerInformation.Stats.HealthMAX
        lblMana.Text = "Mana: " & Player.PlayerInformation.Stats.Mana & "/" & Player.PlayerInformation.Stats.ManaMAX
        lblAgility.Text = "Agility: " & Player.PlayerInformation.Stats.Agility
        lblDefense.Text = "Defense: " & Player.PlayerInformation.Stats.Defense
        lblPower.Text = "Power: " & Player.PlayerInformation.Stats.Power
        lblLocation.Text = "Current Location: " & Player.PlayerInformation.RoomName
        lblGold.Text = "Gold: " & Player.PlayerInformation.Stats.Gold
        ' An Unknown gender is shown as Male, and if the index changes, the gender handler writes
        ' that value back and saves the player.
        If Player.PlayerInformation.Gender = CPlayer.E_GENDER.Unknown Then
            comGender.SelectedIndex = CPlayer.E_GENDER.Male
        Else
            comGender.SelectedIndex = Player.PlayerInformation.Gender
        End If
    End Sub

    Private Sub btnCustom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustom.Click
        Dim newWindow As New frmCustomPlayer
        newWindow.Show()
        starting = True
        ' Disposing runs the Disposed handler at once, so starting must already be True.
        Me.Dispose()
    End Sub

    Private Sub comGender_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comGender.SelectedIndexChanged
        ' Player stays Nothing until a player is created or loaded, so early index changes save
        ' nothing.
        If Not Player Is Nothing Then
            Player.PlayerInformation.Gender = CType(comGender.SelectedIndex, CPlayer.E_GENDER)
            Player.Save()
        End If
    End Sub
End Class
