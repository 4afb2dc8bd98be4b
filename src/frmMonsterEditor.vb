''' <summary>
''' Edits monster definitions kept under the project's Monsters folder, where each subfolder is a
''' race and each file in it a monster. On load, the race folders fill two combos: comRaces sets the
''' race of the monster being edited, and comExistingRaces picks which race's monsters to browse.
''' Skill categories come from the Skills folder. The public Monster object holds the monster being
''' edited. Stat links, the message button, the skill buttons and the fleeable box write into it as
''' the user works, while the save menu copies the remaining fields in just before Save; selecting a
''' listed monster previews it through a separate throwaway object.
''' </summary>
Public Class frmMonsterEditor
    Public Monster As New CMonster

    Private Sub frmMonsterEditor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The Monsters folder is created before it is searched and before any race folder is
        ' created under it.
        If Not IO.Directory.Exists(InstallDirectory & "Projects\" & ProjectName & "\Monsters") Then
            IO.Directory.CreateDirectory(InstallDirectory & "Projects\" & ProjectName & "\Monsters")
        End If

        Dim filemanager As New TBG.Utility.CFileManager

        filemanager.FindFolders("Projects\" & ProjectName & "\Monsters")

        Dim raceNames As String
        For Each raceNames In filemanager.FoundFolders
            comRaces.Items.Add(raceNames)
            comExistingRaces.Items.Add(raceNames)
        Next

        ' The race combo is selected before NewMonster runs, because NewMonster takes the new
        ' monster's race from comRaces.Text.
        If comRaces.Items.Count >= 1 Then
            comRaces.SelectedIndex = 0
        End If

        ' Setting the index raises comExistingRaces_SelectedIndexChanged, which fills lstMonsters
        ' with the first race's monsters.
        If comExistingRaces.Items.Count >= 1 Then
            comExistingRaces.SelectedIndex = 0
        End If

        NewMonster()


        filemanager = New TBG.Utility.CFileManager

        filemanager.FindFolders("Projects\" & ProjectName & "\Skills\")

        Dim cats As String
        For Each cats In filemanager.FoundFolders
            ' Categories are listed but none is selected, so lstSkills stays empty until the user
            ' picks one.
            comCategories.Items.Add(cats)
        Next
    End Sub

    ''' <summary>
    ''' Starts a new monster with the editor's defaults and shows them on the form, as when the
    ''' editor opens.
    ''' </summary>
    Private Sub NewMonster()
        ' The combo lists the genders in e_Gender's order, so this shows the new monster's Animal.
        comGenders.SelectedIndex = CMonster.e_Gender.Animal

        Monster = New CMonster()

        ' These defaults are shown on the form below.
        Monster.Information.Attack_Message = " attacks you!"
        Monster.Information.Death_Message = " dies."
        Monster.Information.Gender = CMonster.e_Gender.Animal
        ' With no race folders, Race keeps whatever a fresh CMonster starts with.
        If comRaces.Items.Count >= 1 Then
            Monster.Information.Race = comRaces.Text
        End If
        Monster.Stats.HPMAX = 8
        Monster.Stats.HP = 8
        Monster.Stats.MP = 6
        Monster.Stats.MPMAX = 6
        Monster.Stats.Agility = 3
        Monster.Stats.Power = 3
        Monster.Stats.Strength = 2
        Monster.Stats.Defense = 2
        Monster.Fleeable = True
        ' "MonsterName" is the placeholder that mnuSaveMonster_Click refuses to save.
        txtName.Text = "MonsterName"
        txtDescription.Text = ""
        txtAttackMessage.Text = Monster.Information.Attack_Message
        txtDeathMessage.Text = Monster.Information.Death_Message
        ' The links show the maximums; the current HP and MP are kept equal to them.
        lnkHP.Text = Monster.Stats.HPMAX
        lnkMP.Text = Monster.Stats.MPMAX
        lnkAgility.Text = Monster.Stats.Agility
        lnkPower.Text = Monster.Stats.Power
        lnkStrength.Text = Monster.Stats.Strength
        lnkDefense.Text = Monster.Stats.Defense
        ' The experience is only shown here; it reaches Monster.Stats.Experiance when the monster
        ' is saved.
        txtExp.Text = 15
        chkFleeable.Checked = True
        lstMonsterSkills.Items.Clear()
    End Sub

    Private Sub lnkHP_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkHP.LinkClicked

        Dim hp As Integer
        Dim entered As String = InputBox("Enter the amount the Monster will have.", "Monster Stats Adjust", Monster.Stats.HPMAX)
        ' Cancelling the InputBox returns an empty string, which IsNumeric rejects, so the stat
        ' stays unchanged.
        If Not IsNumeric(entered) Then Exit Sub
        ' The implicit conversion to Integer rounds, so "7.6" becomes 8.
        hp = entered
        ' Zero is ignored, but negative numbers get through.
        If hp = 0 Then Exit Sub

        ' Both the maximum and the current value are set, so the monster starts at full HP.
        Monster.Stats.HPMAX = hp
        Monster.Stats.HP = hp
        lnkHP.Text = hp
    End Sub

    Private Sub lnkMP_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkMP.LinkClicked
        Dim mp As Integer
        Dim entered As String = InputBox("Enter the amount the Monster will have.", "Monster Stats Adjust", Monster.Stats.MPMAX)
        ' Same checks as lnkHP_LinkClicked: cancel or non-numeric input and zero leave MP as it
        ' was.
        If Not IsNumeric(entered) Then Exit Sub
        mp = entered
        If mp = 0 Then Exit Sub

        ' Current MP is reset to the new maximum, as with HP.
        Monster.Stats.MPMAX = mp
        Monster.Stats.MP = mp
        lnkMP.Text = mp
    End Sub

    Private Sub lnkAgility_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAgility.LinkClicked
        Dim ag As Integer
        Dim entered As String = InputBox("Enter the amount the Monster will have.", "Monster Stats Adjust", Monster.Stats.Agility)
        ' Agility, Power, Strength and Defense follow the same pattern but have a single value
        ' each.
        If Not IsNumeric(entered) Then Exit Sub
        ag = entered
        If ag = 0 Then Exit Sub

        Monster.Stats.Agility = ag
        lnkAgility.Text = ag
    End Sub

    Private Sub lnkPower_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkPower.LinkClicked
        Dim pw As Integer
        Dim entered As String = InputBox("Enter the amount the Monster will have.", "Monster Stats Adjust", Monster.Stats.Power)
        If Not IsNumeric(entered) Then Exit Sub
        pw = entered
        If pw = 0 Then Exit Sub

        Monster.Stats.Power = pw
        lnkPower.Text = pw
    End Sub

    Private Sub lnkStrength_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkStrength.LinkClicked
        Dim st As Integer
        Dim entered As String = InputBox("Enter the amount the Monster will have.", "Monster Stats Adjust", Monster.Stats.Strength)
        If Not IsNumeric(entered) Then Exit Sub
        st = entered
        If st = 0 Then Exit Sub

        Monster.Stats.Strength = st
        lnkStrength.Text = st
    End Sub

    Private Sub lnkDefense_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkDefense.LinkClicked
        Dim df As Integer
        Dim entered As String = InputBox("Enter the amount the Monster will have.", "Monster Stats Adjust", Monster.Stats.Defense)
        If Not IsNumeric(entered) Then Exit Sub
        df = entered
        If df = 0 Then Exit Sub

        Monster.Stats.Defense = df
        lnkDefense.Text = df
    End Sub

    Private Sub chkFleeable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFleeable.CheckedChanged

        ' The event fires only when the box actually changes; NewMonster and loading also set
        ' Fleeable directly.
        Monster.Fleeable = chkFleeable.Checked
    End Sub

    Private Sub mnuSaveMonster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveMonster.Click
        ' The checks run in order and stop at the first failure, so nothing is copied into Monster
        ' unless all of them pass.
        If txtName.Text = "MonsterName" Then
            MessageBox.Show("Please enter a valid Monster Name", "Invalid Monster Name", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Or evaluates both sides; the empty-text test also catches a race combo that has items
        ' but nothing chosen.
        If comRaces.Items.Count = 0 Or comRaces.Text = "" Then
            MessageBox.Show("You need to select a race for this monster. Either create a race or select an existing race before saving.", "Failed to save", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If Not IsNumeric(txtExp.Text) Then
            MessageBox.Show("Please enter the experience the monster gives as a number.", "Failed to save", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Stats, skills and fleeable are already in Monster from their own handlers. The attack
        ' and death messages get there only through btnSaveMessages, so text typed in those boxes
        ' without pressing it is not saved.
        Monster.Information.Description = txtDescription.Text
        ' The combo index is stored as the e_Gender value, which depends on the combo listing the
        ' genders in enum order.
        Monster.Information.Gender = comGenders.SelectedIndex
        Monster.Information.Race = comRaces.Text
        Monster.Information.Name = txtName.Text
        ' CLng rounds to even, so an entry of "15.5" is stored as 16.
        Monster.Stats.Experiance = CLng(txtExp.Text)


        Monster.Save()

    End Sub

    Private Sub btnSaveMessages_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveMessages.Click
        ' The messages are committed to Monster only by this button.
        Monster.Information.Attack_Message = txtAttackMessage.Text
        Monster.Information.Death_Message = txtDeathMessage.Text
    End Sub

    Private Sub mnuLoadMonster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLoadMonster.Click

        ' In Visual Basic, Nothing compares equal to "", so having no selection also shows this
        ' message.
        If lstMonsters.SelectedItem = "" Then
            MessageBox.Show("Select an existing monster to load first!", "Load Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' The monster is loaded into the existing Monster object, from the race chosen in
        ' comExistingRaces rather than comRaces.
        Monster.Load(CStr(lstMonsters.SelectedItem), comExistingRaces.Text, True)

        txtName.Text = Monster.Information.Name
        txtDeathMessage.Text = Monster.Information.Death_Message
        txtAttackMessage.Text = Monster.Information.Attack_Message
        txtDescription.Text = Monster.Information.Description
        ' The edit combo is moved to the loaded race, so a later save uses that race.
        comRaces.SelectedItem = Monster.Information.Race
        comGenders.SelectedIndex = Monster.Information.Gender
        lnkHP.Text = Monster.Stats.HPMAX
        lnkMP.Text = Monster.Stats.MPMAX
        lnkAgility.Text = Monster.Stats.Agility
        txtExp.Text = Monster.Stats.Experiance
        lnkDefense.Text = Monster.Stats.Defense
        lnkPower.Text = Monster.Stats.Power
        lnkStrength.Text = Monster.Stats.Strength
        chkFleeable.Checked = Monster.Fleeable
        Dim skillName As String
        lstMonsterSkills.Items.Clear()
        ' Only the skill names are listed. Monster.Skills.Category stays parallel to
        ' Monster.Skills.Skill by index, which btnRemoveSkill_Click relies on.
        For Each skillName In Monster.Skills.Skill
            lstMonsterSkills.Items.Add(skillName)
        Next
    End Sub

    Private Sub comExistingRaces_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comExistingRaces.SelectedIndexChanged
        ' The list is cleared first, so a race whose folder no longer exists shows no monsters.
        lstMonsters.Items.Clear()
        Dim raceGet As New TBG.Utility.CFileManager()
        Dim monsterName As String

        If Not IO.Directory.Exists(InstallDirectory & "Projects\" & ProjectName & "\Monsters\" & comExistingRaces.Text) Then Exit Sub
        raceGet.FindFiles("Projects\" & ProjectName & "\Monsters\" & comExistingRaces.Text, "*.*")

        For Each monsterName In raceGet.FoundFiles
            ' Files whose names end in "_Description" are left out of the list.
            If Not monsterName.EndsWith("_Description") Then lstMonsters.Items.Add(monsterName)
        Next
    End Sub

    Private Sub btnRacesNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRacesNew.Click
        Dim NewRace As String = InputBox("Enter the name for the new Race", "Create Race", "", -1, -1)
        ' Cancelling the InputBox yields an empty string, so cancel and blank input both stop
        ' here.
        If NewRace = "" Or NewRace = Nothing Then Exit Sub
        ' An existing race is silently ignored, which keeps duplicates out of both combos.
        If IO.Directory.Exists(InstallDirectory & "Projects\" & ProjectName & "\Monsters\" & NewRace) = True Then Exit Sub

        IO.Directory.CreateDirectory(InstallDirectory & "Projects\" & ProjectName & "\Monsters\" & NewRace)
        ' The new race is added to both combos but not selected in either.
        comRaces.Items.Add(NewRace)

        comRaces.Refresh()
        comExistingRaces.Items.Add(NewRace)

    End Sub

    Private Sub lstMonsters_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstMonsters.SelectedIndexChanged

        ' A separate CMonster is used, so previewing never disturbs the monster being edited.
        Dim Preview As New CMonster

        Preview.Load(CStr(lstMonsters.SelectedItem), comExistingRaces.Text, True)
        lblName.Text = "Name: " & Preview.Information.Name
        lblGender.Text = "Gender: " & Preview.Information.Gender
        lblpHP.Text = "HP: " & Preview.Stats.HPMAX
        lblpMP.Text = "MP: " & Preview.Stats.MPMAX
        lblpAgility.Text = "Agility: " & Preview.Stats.Agility
        lblpDefense.Text = "Defense: " & Preview.Stats.Defense
        lblpStrength.Text = "Strength: " & Preview.Stats.Strength
        lblpPower.Text = "Power: " & Preview.Stats.Power
        txtpAttackMessage.Text = Preview.Information.Attack_Message
        txtpDeathMessage.Text = Preview.Information.Death_Message
        txtpDescription.Text = Preview.Information.Description
        lblExp.Text = "Experiance: " & Preview.Stats.Experiance
        ' The preview object is dropped once its values are copied into the labels.
        Preview = Nothing


    End Sub


    Private Sub btnSkillEditor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSkillEditor.Click
        Dim SkillDesigner As New frmSkills

        SkillDesigner.Show()
        Me.Hide()
        ' Application.DoEvents keeps both forms responsive while this handler waits for the skill
        ' designer to hide. Only then does the editor show itself again.
        While SkillDesigner.Visible
            Application.DoEvents()
        End While
        Me.Show()
    End Sub

    Private Sub mnuNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNew.Click
        NewMonster()
    End Sub

    Private Sub comCategories_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comCategories.SelectedIndexChanged
        Dim filemanager As New TBG.Utility.CFileManager()
        lstSkills.Items.Clear()
        Dim skillName As String
        ' Same rule as the monster list: names ending in "_Description" are not offered as skills.
        filemanager.FindFiles("Projects\" & ProjectName & "\Skills\" & comCategories.Text, "*.*")

        For Each skillName In filemanager.FoundFiles
            If Not skillName.EndsWith("_Description") Then lstSkills.Items.Add(skillName)
        Next

    End Sub

    Private Sub btnAddSkill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddSkill.Click
        ' An empty list is checked before the selection, so the message tells the user to create
        ' skills rather than to select one.
        If lstSkills.Items.Count = 0 Then
            MessageBox.Show("You need to use the skill designer to create a skill before you can add a skill to the monster.", "No Skills created", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        ElseIf lstSkills.SelectedItem = "" Then
            MessageBox.Show("Please select a skill from the list above first.", "No Skills Selected", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' The display list, Skill and Category are appended together, so the three stay aligned by
        ' index. The same skill may be added more than once.
        lstMonsterSkills.Items.Add(lstSkills.SelectedItem)
        Monster.Skills.Skill.Add(lstSkills.SelectedItem)
        Monster.Skills.Category.Add(comCategories.Text)
    End Sub

    Private Sub btnRemoveSkill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveSkill.Click
        If lstMonsterSkills.SelectedItem = "" Then
            MessageBox.Show("Select a skill to remove first.", "Remove Skill", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' The category is removed at the skill's index before the skill itself, because
        ' Skill.Remove shifts the later indexes. Both IndexOf and Remove act on the first match,
        ' so with duplicate skills both lists drop the same position. For example, with skills [A,
        ' B, A] and categories [X, Y, Z], removing A drops X and the first A, leaving [B, A] and
        ' [Y, Z].
        Monster.Skills.Category.RemoveAt(Monster.Skills.Skill.IndexOf(lstMonsterSkills.SelectedItem))
        Monster.Skills.Skill.Remove(lstMonsterSkills.SelectedItem)
        lstMonsterSkills.Items.Remove(lstMonsterSkills.SelectedItem)
    End Sub

    ''' <summary>
    ''' Deletes the race's folder with every monster in it, once the user agrees.
    ''' </summary>
    Private Sub btnRacesRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRacesRemove.Click
        Dim Race As String = comRaces.Text
        If Race = "" Then
            MessageBox.Show("Select a race to remove first!", "Failed to remove", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If MessageBox.Show("You are about to remove the race " & Race & " and every monster in it. Is this okay?", "Remove Race", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
        ' The recursive delete removes the race's monster files along with the folder.
        IO.Directory.Delete(InstallDirectory & "Projects\" & ProjectName & "\Monsters\" & Race, True)
        comRaces.Items.Remove(Race)
        comExistingRaces.Items.Remove(Race)
        ' When the last race goes, no SelectedIndexChanged will clear the monster list, so it is
        ' cleared here.
        If comExistingRaces.Items.Count = 0 Then lstMonsters.Items.Clear()
    End Sub

    Private Sub mnuCloseEditor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCloseEditor.Click
        ' frmEditor waits while this editor is visible.
        Me.Hide()
    End Sub

    Private Sub lstSkills_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstSkills.SelectedIndexChanged

        ' Skill is an object shared outside this form, and loading a skill replaces its contents.
        ' Only the description is shown here.
        Skill.Load(CStr(lstSkills.SelectedItem), comCategories.Text, True)
        txtSkillDescription.Text = Skill.Information.Description
    End Sub
End Class
