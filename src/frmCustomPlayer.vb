' Lets the player set up a custom starting character before a run. On load, the world list is
' filled from the project's Worlds folders and the project's starting world and room are selected.
' Any values saved in custom.player then override them. Choosing a world refills the room list, so
' each world selection has to come before the room selection. The load button copies the form into
' Player.PlayerInformation, rewrites custom.player and opens the runtime form.
Imports TBGEngine.TBG.Utility
Imports TBGEngine.TBG
Public Class frmCustomPlayer

    Private Sub frmCustomPlayer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim filemanager As New CFileManager
        filemanager.FindFolders("Projects\" & ProjectName & "\Worlds\")
        For Each folder As String In filemanager.FoundFolders
            comWorlds.Items.Add(folder)
        Next
        ' Selecting an index raises comWorlds_SelectedIndexChanged, which fills comRooms. If the
        ' starting world set next differs, the rooms are refilled, so the starting room is looked
        ' up only among that world's rooms.
        If comWorlds.Items.Count >= 1 Then comWorlds.SelectedIndex = 0
        comWorlds.SelectedItem = Project.StartingWorld
        comRooms.SelectedItem = Project.StartingRoom
        If IO.File.Exists(InstallDirectory & "Projects\" & ProjectName & "\custom.player") = True Then
            Dim line As String
            Dim SavedRoom As String

            ' File number 1 is also used by btnLoad_Click, so it must be closed before that
            ' handler runs.
            FileOpen(1, InstallDirectory & "Projects\" & ProjectName & "\custom.player", OpenMode.Input, OpenAccess.Read)

            Do Until EOF(1)
                line = (LineInput(1))
                ' Each key is matched by its prefix, and its value is the rest of the line; for
                ' example, "Gold=120" with Substring(5) gives "120". "Health=" does not match
                ' "MaxHealth=" lines, because StartsWith compares from the first character. Lines
                ' with no known key are ignored.
                If line.StartsWith("Name=") = True Then
                    txtName.Text = line.Substring(5)
                End If
                If line.StartsWith("Room=") = True Then
                    SavedRoom = line.Substring(5)
                End If
                If line.StartsWith("World=") = True Then
                    comWorlds.SelectedItem = line.Substring(6)
                End If
                If line.StartsWith("Agility=") = True Then
                    txtAgility.Text = line.Substring(8)
                End If
                If line.StartsWith("Defense=") = True Then
                    txtDefense.Text = line.Substring(8)
                End If
                If line.StartsWith("Gold=") = True Then
                    txtGold.Text = line.Substring(5)
                End If
                If line.StartsWith("Health=") = True Then
                    txtHealth.Text = line.Substring(7)
                End If
                If line.StartsWith("MaxHealth=") = True Then
                    txtMaxHealth.Text = line.Substring(10)
                End If
                If line.StartsWith("MaxMana=") = True Then
                    txtMaxMana.Text = line.Substring(8)
                End If
                If line.StartsWith("Mana=") = True Then
                    txtMana.Text = line.Substring(5)
                End If
                If line.StartsWith("Power=") = True Then
                    txtPower.Text = line.Substring(6)
                End If
            Loop
            FileClose(1)
            ' The room is chosen once the world line, which refills the rooms, has been read.
            If SavedRoom <> "" Then comRooms.SelectedItem = SavedRoom
        End If
    End Sub

    Private Sub comWorlds_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comWorlds.SelectedIndexChanged
        Dim filemanager As New CFileManager
        ' Every file in the chosen world's folder, whatever its extension, becomes a room entry.
        ' The list is cleared first so that rooms from the previous world do not remain.
        filemanager.FindFiles("Projects\" & ProjectName & "\Worlds\" & comWorlds.Text & "\", "*.*")
        comRooms.Items.Clear()
        For Each room As String In filemanager.FoundFiles
            comRooms.Items.Add(room)
        Next
        If comRooms.Items.Count >= 1 Then comRooms.SelectedIndex = 0
    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        ' Disposing raises the Disposed handler below, which returns the player to the startup
        ' form.
        Dispose()
    End Sub

    Private Sub frmCustomPlayer_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        ' This runs on any disposal of the form, not only from the back button.
        Dim fstart As New frmStartup
        fstart.Show()
    End Sub

    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click
        ' The player state is filled from the form before the runtime form opens, so the run
        ' starts from these values.
        Player.PlayerInformation.Name = txtName.Text
        Player.PlayerInformation.Room = comRooms.Text
        Player.PlayerInformation.World = comWorlds.Text
        Player.PlayerInformation.Stats.Agility = txtAgility.Text
        Player.PlayerInformation.Stats.Defense = txtDefense.Text
        Player.PlayerInformation.Stats.Gold = txtGold.Text
        Player.PlayerInformation.Stats.Health = txtHealth.Text
        Player.PlayerInformation.Stats.HealthMAX = txtMaxHealth.Text
        Player.PlayerInformation.Stats.Mana = txtMana.Text
        Player.PlayerInformation.Stats.ManaMAX = txtMaxMana.Text
        Player.PlayerInformation.Stats.Power = txtPower.Text
        ' OpenMode.Output replaces any existing custom.player. Each key is written with the prefix
        ' the Load handler parses, so the next load restores these values.
        FileOpen(1, InstallDirectory & "Projects\" & ProjectName & "\custom.player", OpenMode.Output, OpenAccess.Write)
        PrintLine(1, "Name=" & txtName.Text)
        PrintLine(1, "Room=" & comRooms.Text)
        PrintLine(1, "World=" & comWorlds.Text)
        PrintLine(1, "Agility=" & txtAgility.Text)
        PrintLine(1, "Defense=" & txtDefense.Text)
        PrintLine(1, "Gold=" & txtGold.Text)
        PrintLine(1, "Health=" & txtHealth.Text)
        PrintLine(1, "MaxHealth=" & txtMaxHealth.Text)
        PrintLine(1, "MaxMana=" & txtMaxMana.Text)
        PrintLine(1, "Mana=" & txtMana.Text)
        PrintLine(1, "Power=" & txtPower.Text)
        FileClose(1)


        Dim frun As New frmRuntime
        frun.Show()
        ' The form is hidden rather than disposed, so the Disposed handler does not reopen the
        ' startup form here.
        Me.Hide()

    End Sub
End Class
