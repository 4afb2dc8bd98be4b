''' <summary>
''' Drives the skill designer and the monster editor through their controls on a project that
''' MakeProject builds afresh, checking both the forms and the folders under Skills and Monsters.
''' Each test writes the key=value files it needs with Write before creating the form, and then
''' expects the form to show that data once shown. Confirmations go through Answering, whose reply
''' count must match the dialogs that open, so each call also fixes how many prompts a click raises.
''' Loading one entry after another checks that nothing from the first stays in the form or in the
''' shared Startup.Skill or Monster.
''' </summary>
Public Class EditorFixesTests

    <Fact>
    Public Sub SkillDesignerDeletesACategoryAndCloses()
        Dim Dir As String = MakeProject()
        Write(Dir & "Skills/Magic/Fire", "Name=Fire")
        Dim Designer As New frmSkills
        Designer.Show()
        ' Magic is the only category folder, so the expected combo text shows the first category
        ' is selected on Show.
        Assert.Equal("Magic", Designer.comCategories.Text)
        ' The reply "No" is parsed into DialogResult.No, so the category folder must survive a
        ' refused confirmation.
        Answering(Sub() Designer.btnDeleteCategory.PerformClick(), "No")
        Assert.True(Directory.Exists(Dir & "Skills/Magic"))
        Answering(Sub() Designer.btnDeleteCategory.PerformClick(), "Yes")
        Assert.False(Directory.Exists(Dir & "Skills/Magic"))
        Assert.Equal(0, Designer.comCategories.Items.Count)
        Designer.mnuClose.PerformClick()
        Assert.False(Designer.Visible)
    End Sub

    <Fact>
    Public Sub SkillDesignerSavesIntoTheCategoryShownAndLoadsItsRates()
        Dim Dir As String = MakeProject()
        ' Ice carries EvadeMessage=2; loading it later puts that value in place, so the New below
        ' has a non-zero value to reset.
        Write(Dir & "Skills/Magic/Ice", "Name=Ice", "SuccessRate=65", "DamageRate=7", "EvadeMessage=2")
        Dim Designer As New frmSkills
        Designer.Show()
        Designer.txtSkillName.Text = "Fire"
        Designer.txtSuccess.Text = "80"
        Designer.txtDamage.Text = "12"
        ' Magic is the category shown, so the save is expected to land there and add Fire to its
        ' list.
        Designer.mnuSave.PerformClick()
        Assert.Contains("Fire", Designer.lstSkills.Items.Cast(Of String))
        Designer.lstSkills.SelectedItem = "Ice"
        Designer.mnuLoad.PerformClick()
        ' New gives the new skill the evade message that the combo shows.
        Designer.mnuNew.PerformClick()
        Assert.Equal(0, Designer.comEvadeMessage.SelectedIndex)
        Assert.Equal(0, CInt(Startup.Skill.EvadeMessage))
        ' Loading Fire back shows that the typed rates 80 and 12 were written to the file and not
        ' just left in the text boxes.
        Designer.lstSkills.SelectedItem = "Fire"
        Designer.mnuLoad.PerformClick()
        Assert.Equal("80", Designer.txtSuccess.Text)
        Assert.Equal("12", Designer.txtDamage.Text)
        Designer.Hide()
    End Sub

    <Fact>
    Public Sub LoadingASecondSkillShowsOnlyItsOwnConditions()
        Dim Dir As String = MakeProject()
        Write(Dir & "Skills/Magic/Fire", "Name=Fire", "Condition=Poison", "Attribute=Flame")
        ' The description file holds one line per line; the load asserted below ends each of them
        ' with vbCrLf, the last one included.
        Write(Dir & "Skills/Magic/Fire_Description", "Burns", "hot")
        Write(Dir & "Skills/Magic/Heal", "Name=Heal")
        Dim Designer As New frmSkills
        Designer.Show()
        Designer.lstSkills.SelectedItem = "Fire"
        Designer.mnuLoad.PerformClick()
        Assert.Equal({"Poison"}, Designer.lstConditions.CheckedItems.Cast(Of String).ToArray)
        Assert.Equal("Burns" & vbCrLf & "hot" & vbCrLf, Startup.Skill.Information.Description)
        ' Heal has no conditions, attributes or description, so every check below fails if Fire's
        ' values linger.
        Designer.lstSkills.SelectedItem = "Heal"
        Designer.mnuLoad.PerformClick()
        Assert.Equal(0, Designer.lstConditions.CheckedItems.Count)
        Assert.Equal(0, Designer.lstAttributes.CheckedItems.Count)
        Assert.Equal(0, Startup.Skill.Conditions.Count)
        Assert.Equal("", Startup.Skill.Information.Description)
        Designer.Hide()
    End Sub

    <Fact>
    Public Sub MonsterEditorRemovesARaceAndCloses()
        Dim Dir As String = MakeProject()
        Write(Dir & "Monsters/Beasts/Rat", "Name=Rat")
        Dim Editor As New frmMonsterEditor
        Editor.Show()
        Assert.Equal("Beasts", Editor.comRaces.Text)
        ' A single reply means exactly one confirmation must open; Answering fails the test
        ' otherwise.
        Answering(Sub() Editor.btnRacesRemove.PerformClick(), "Yes")
        Assert.False(Directory.Exists(Dir & "Monsters/Beasts"))
        Assert.Equal(0, Editor.comRaces.Items.Count)
        Assert.Equal(0, Editor.comExistingRaces.Items.Count)
        Editor.mnuCloseEditor.PerformClick()
        Assert.False(Editor.Visible)
    End Sub

    <Fact>
    Public Sub MonsterEditorKeepsSkillsAndCategoriesPaired()
        Dim Dir As String = MakeProject()
        Write(Dir & "Skills/Magic/Fire", "Name=Fire")
        Write(Dir & "Skills/Melee/Bash", "Name=Bash")
        Write(Dir & "Monsters/Beasts/Rat", "Name=Rat", "Skill=Fire", "Category=Magic")
        Write(Dir & "Monsters/Beasts/Rat_Description", "A rat.")
        Write(Dir & "Monsters/Beasts/Bat", "Name=Bat")
        Write(Dir & "Monsters/Beasts/Bat_Description", "A bat.")
        Dim Editor As New frmMonsterEditor
        Editor.Show()
        Editor.TabControl1.SelectedTab = Editor.Skills
        ' Adds the first skill of each category, Fire and then Bash, so Skill and Category each
        ' hold two entries in step.
        For Each Category As String In {"Magic", "Melee"}
            Editor.comCategories.SelectedItem = Category
            Editor.lstSkills.SelectedIndex = 0
            Editor.btnAddSkill.PerformClick()
        Next
        ' Removing Fire must take Magic out of Category at the same index, or the two lists would
        ' pair Bash with Magic.
        Editor.lstMonsterSkills.SelectedItem = "Fire"
        Editor.btnRemoveSkill.PerformClick()
        Assert.Equal({"Bash"}, Editor.Monster.Skills.Skill.Cast(Of String).ToArray)
        Assert.Equal({"Melee"}, Editor.Monster.Skills.Category.Cast(Of String).ToArray)

        ' Rat is loaded first so that it has a skill and a description for Bat's load to clear.
        Editor.lstMonsters.SelectedItem = "Rat"
        Editor.mnuLoadMonster.PerformClick()
        Editor.lstMonsters.SelectedItem = "Bat"
        Editor.mnuLoadMonster.PerformClick()
        Assert.Equal(0, Editor.lstMonsterSkills.Items.Count)
        Assert.Equal(0, Editor.Monster.Skills.Skill.Count)
        Assert.Equal("A bat." & vbCrLf, Editor.Monster.Information.Description)
        Editor.mnuNew.PerformClick()
        Assert.Equal("MonsterName", Editor.txtName.Text)
        Assert.Equal(6, Editor.Monster.Stats.MP)
        ' Experience that is no number is refused with a message, and nothing is saved.
        Editor.txtName.Text = "Wolf"
        Editor.comRaces.SelectedItem = "Beasts"
        Editor.txtExp.Text = ""
        Answering(Sub() Editor.mnuSaveMonster.PerformClick(), "OK")
        Assert.False(File.Exists(Dir & "Monsters/Beasts/Wolf"))
        Editor.Hide()
    End Sub
End Class
