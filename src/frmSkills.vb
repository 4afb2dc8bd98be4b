' Edits skills kept on disk under the project's Skills folder, with one subfolder per category and
' one file per skill. All editing goes into the shared Startup.Skill object. Check boxes, the
' checked lists and the evade combo copy their state into it from their change events, while the
' text fields are copied only when saving. Load makes sure the folder exists, lists the categories
' and selects the first, which in turn lists that category's skill files. Saving and loading go
' through CSkills, but deleting a category or skill works directly on the file system, so
' Startup.Skill must exist before any of these handlers run.
Imports TBGEngine.TBG
Imports TBGEngine.TBG.Utility


Public Class frmSkills

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub


    Private Sub frmSkills_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Check for Skill directory
        If System.IO.Directory.Exists(Startup.InstallDirectory & "Projects\" & Startup.ProjectName & "\Skills\") = False Then
            ' This is the same folder that the Exists check tests, just without the trailing
            ' backslash, so on a new project the category list below comes up empty rather than
            ' failing.
            System.IO.Directory.CreateDirectory(Startup.InstallDirectory & "Projects\" & Startup.ProjectName & "\Skills")
        End If

        ' Fill the skill directory with all the skill categories
        Dim Directories As String
        Dim fManager As New Utility.CFileManager
        ' FoundFolders holds the folder names this call found, and each one becomes a category
        ' entry.
        fManager.FindFolders("Projects\" & Startup.ProjectName & "\Skills\")
        For Each Directories In fManager.FoundFolders
            Me.comCategories.Items.Add(Directories)
        Next
        ' Create a new skill object, then select the first category if any. Both the selection and
        ' the evade message below write into Startup.Skill through their change events.
        Startup.Skill = New CSkills
        If Me.comCategories.Items.Count >= 1 Then
            Me.comCategories.SelectedIndex = 0
        End If

        ' The DropDownList starts with no selection; selecting Missed makes "Missed." the default
        ' stored evade message.
        Me.comEvadeMessage.SelectedIndex = CSkills.E_EVADE_MESSAGE.Missed
    End Sub

    ''' <summary>
    ''' Adds a category as an empty folder and selects it, which lists its (empty) contents through
    ''' comCategories_SelectedIndexChanged.
    ''' </summary>
    Private Sub btnNewCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewCategory.Click
        Dim NewCategory As String
        NewCategory = InputBox("Enter the name of the category you want to create.", "Create a Category")
        ' A cancelled InputBox returns an empty string, so Cancel ends up here as well.
        If NewCategory = "" Or NewCategory = Nothing Then Exit Sub
        ' The duplicate test is an exact string match against the names already listed.
        If Me.comCategories.Items.Contains(NewCategory) Then Exit Sub
        System.IO.Directory.CreateDirectory(Startup.InstallDirectory & "Projects\" & Startup.ProjectName & "\Skills\" & NewCategory)
        Me.comCategories.Items.Add(NewCategory)
        ' Selecting the new item fires comCategories_SelectedIndexChanged, which clears the skill
        ' list and tags Startup.Skill with this category.
        Me.comCategories.SelectedItem = NewCategory
    End Sub

    ''' <summary>
    ''' Deletes the selected category's folder with every skill in it, once the user agrees.
    ''' </summary>
    Private Sub btnDeleteCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteCategory.Click
        Dim Category As String = Me.comCategories.Text
        If Category = "" Then
            MessageBox.Show("Select a category to delete first!", "Failed to delete", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim Answer As DialogResult
        Answer = MessageBox.Show("You are about to delete the category " & Category & " and every skill in it. Is this okay?", "Delete Category", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If Answer = DialogResult.No Then Exit Sub

        ' The True argument deletes recursively, so every skill file inside goes with the folder.
        System.IO.Directory.Delete(Startup.InstallDirectory & "Projects\" & Startup.ProjectName & "\Skills\" & Category, True)
        Me.comCategories.Items.Remove(Category)
        ' The list is cleared here because when no category is left, nothing reselects one and the
        ' old category's skills would otherwise stay listed.
        Me.lstSkills.Items.Clear()
        If Me.comCategories.Items.Count >= 1 Then Me.comCategories.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Hiding rather than closing keeps this form instance, its control state and Startup.Skill for
    ''' the next time it is shown.
    ''' </summary>
    Private Sub mnuClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClose.Click
        ' frmEditor and the monster editor wait while this designer is visible.
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Refills the skill list from the selected category's folder and retags the skill being
    ''' edited. An empty Text leaves both the list and the skill untouched.
    ''' </summary>
    Private Sub comCategories_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comCategories.SelectedIndexChanged
        Dim Files As String
        Dim fManager As New Utility.CFileManager
        If Me.comCategories.Text <> "" Then
            ' Load files into list if the file doesnt end with _Description
            fManager.FindFiles("Projects\" & Startup.ProjectName & "\Skills\" & Me.comCategories.Text, "*.*")
            Me.lstSkills.Items.Clear()
            For Each Files In fManager.FoundFiles
                If Files.EndsWith("_Description") = False Then
                    Me.lstSkills.Items.Add(Files)
                End If
            Next
            ' Switching categories changes where the current skill will be saved, although mnuSave
            ' sets Category again from the same combo.
            Startup.Skill.Information.Category = Me.comCategories.Text
        End If
    End Sub


#Region " Options "
#Region " File "
    ''' <summary>
    ''' Starts a blank skill by replacing the shared object and resetting every control.
    ''' </summary>
    Private Sub mnuNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNew.Click
        Startup.Skill = New CSkills
        ' Fires comEvadeMessage_SelectedIndexChanged, so the combo shows the new skill's Missed.
        Me.comEvadeMessage.SelectedIndex = CSkills.E_EVADE_MESSAGE.Missed
        Me.txtSkillName.Text = Nothing
        ' The integer 0 is converted to the text "0".
        Me.txtMPCost.Text = 0
        ' The leading space is part of the default text.
        Me.txtExplanation.Text = " uses this skill!"
        Dim StartLoop As Integer = 0, FinishLoop As Integer
        ' SetItemChecked does not change the list's selection, so
        ' lstConditions_SelectedIndexChanged does not run and the new skill's Conditions are not
        ' rebuilt from these boxes; the same holds for Attributes below.
        For FinishLoop = StartLoop To Me.lstConditions.Items.Count - 1
            Me.lstConditions.SetItemChecked(FinishLoop, False)
        Next
        StartLoop = 0
        For FinishLoop = StartLoop To Me.lstAttributes.Items.Count - 1
            Me.lstAttributes.SetItemChecked(FinishLoop, False)
        Next
        ' Each check box that actually changes fires its CheckedChanged handler, writing False
        ' into the new skill's Status_Down.
        Me.chkHP.Checked = False
        Me.chkMP.Checked = False
        Me.chkAgility.Checked = False
        Me.chkDefense.Checked = False
        Me.chkStrength.Checked = False
        Me.chkPower.Checked = False
        Me.txtSuccess.Text = 0
        Me.txtDamage.Text = 0
        Me.txtDescription.Text = Nothing
    End Sub

#End Region
#Region " General "
    ''' <summary>
    ''' The combo's item order has to match E_EVADE_MESSAGE, because the selected index is stored
    ''' directly as the enum value and mnuLoad sets it back the same way.
    ''' </summary>
    Private Sub comEvadeMessage_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comEvadeMessage.SelectedIndexChanged
        Startup.Skill.EvadeMessage = Me.comEvadeMessage.SelectedIndex
    End Sub

    Private Sub chkHP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHP.CheckedChanged
        Startup.Skill.Status_Down.HP = Me.chkHP.Checked
    End Sub

    Private Sub chkMP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMP.CheckedChanged
        Startup.Skill.Status_Down.MP = Me.chkMP.Checked
    End Sub

    Private Sub chkAgility_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAgility.CheckedChanged
        Startup.Skill.Status_Down.Agility = Me.chkAgility.Checked
    End Sub

    Private Sub chkDefense_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDefense.CheckedChanged
        Startup.Skill.Status_Down.Defense = Me.chkDefense.Checked

    End Sub

    Private Sub chkStrength_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkStrength.CheckedChanged
        Startup.Skill.Status_Down.Strength = Me.chkStrength.Checked
    End Sub

    Private Sub chkPower_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPower.CheckedChanged
        Startup.Skill.Status_Down.Power = Me.chkPower.Checked
    End Sub

    ''' <summary>
    ''' The list is rebuilt from scratch on each call, so a condition never appears twice. It runs
    ''' only when the highlighted item changes, not on a bare check change.
    ''' </summary>
    Private Sub lstConditions_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstConditions.SelectedIndexChanged
        Startup.Skill.Conditions.Clear()
        Dim StartLoop As Integer = 0, FinishLoop As Integer
        For FinishLoop = StartLoop To Me.lstConditions.CheckedItems.Count - 1
            Startup.Skill.Conditions.Add(Me.lstConditions.CheckedItems(FinishLoop))
        Next
    End Sub
    Private Sub lstAttributes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstAttributes.SelectedIndexChanged
        Startup.Skill.Attributes.Clear()
        Dim StartLoop As Integer = 0, FinishLoop As Integer
        For FinishLoop = StartLoop To Me.lstAttributes.CheckedItems.Count - 1
            Startup.Skill.Attributes.Add(Me.lstAttributes.CheckedItems(FinishLoop))
        Next
    End Sub
#End Region

#Region " File "
    ''' <summary>
    ''' Copies the text fields into Startup.Skill and saves it, provided a name is entered.
    ''' </summary>
    Private Sub mnuSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSave.Click
        If Me.txtSkillName.Text = "" Or Me.txtSkillName.Text = Nothing Then
            MessageBox.Show("Please enter a skill name!", "Save Failed", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Only text fields and the category shown are copied here; check boxes, lists and the
        ' evade message are pushed into the skill by their own handlers.
        Startup.Skill.Information.Category = Me.comCategories.Text
        Startup.Skill.Information.Description = Me.txtDescription.Text
        Startup.Skill.Information.Explanation = Me.txtExplanation.Text
        Startup.Skill.Information.Name = Me.txtSkillName.Text
        ' The text is converted implicitly to the MPCost field's type, and the same happens for
        ' Damage and Success below.
        Startup.Skill.Information.MPCost = Me.txtMPCost.Text

        Startup.Skill.Rates.Damage = Me.txtDamage.Text
        Startup.Skill.Rates.Success = Me.txtSuccess.Text

        Startup.Skill.Save()
        ' The Contains test keeps a re-saved skill from being listed twice, so a new skill appears
        ' straight away without reselecting the category.
        If Not Me.lstSkills.Items.Contains(Startup.Skill.Information.Name) Then Me.lstSkills.Items.Add(Startup.Skill.Information.Name)
    End Sub

    ''' <summary>
    ''' Fills every control from the selected skill file.
    ''' </summary>
    Private Sub mnuLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLoad.Click
        ' With no selection, SelectedItem is Nothing, which compares equal to "" here, so the
        ' message is shown.
        If Me.lstSkills.SelectedItem = "" Then
            MessageBox.Show("Select a skill to load first.", "Load failed", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' The selected list entry is a file name from the category folder, and it is passed
        ' together with that category.
        Startup.Skill.Load(Me.lstSkills.SelectedItem, Me.comCategories.Text, True)
        Me.txtSkillName.Text = Startup.Skill.Information.Name
        Me.txtMPCost.Text = Startup.Skill.Information.MPCost
        Me.txtExplanation.Text = Startup.Skill.Information.Explanation
        Me.txtSuccess.Text = Startup.Skill.Rates.Success
        Me.txtDamage.Text = Startup.Skill.Rates.Damage

        ' Setting the index fires comEvadeMessage_SelectedIndexChanged, which writes the same
        ' value back into the skill. The check boxes below echo their values back the same way.
        Me.comEvadeMessage.SelectedIndex = Startup.Skill.EvadeMessage

        Me.chkHP.Checked = Startup.Skill.Status_Down.HP
        Me.chkMP.Checked = Startup.Skill.Status_Down.MP
        Me.chkAgility.Checked = Startup.Skill.Status_Down.Agility
        Me.chkDefense.Checked = Startup.Skill.Status_Down.Defense
        Me.chkStrength.Checked = Startup.Skill.Status_Down.Strength
        Me.chkPower.Checked = Startup.Skill.Status_Down.Power

        Dim StartLoop As Integer = 0, FinishLoop As Integer, StartLoop2 As Integer

        ' Every box is cleared first, then the loaded skill's are checked; conditions that match no
        ' list item are skipped.
        For StartLoop2 = 0 To Me.lstConditions.Items.Count - 1
            Me.lstConditions.SetItemChecked(StartLoop2, False)
        Next
        For StartLoop2 = 0 To Me.lstAttributes.Items.Count - 1
            Me.lstAttributes.SetItemChecked(StartLoop2, False)
        Next
        ' For each stored condition, every list item is scanned and all that match are checked.
        ' For example, stored {"B"} against items {"A","B"} checks index 1 only.
        For FinishLoop = StartLoop To Startup.Skill.Conditions.Count - 1
            For StartLoop2 = 0 To Me.lstConditions.Items.Count - 1
                If Me.lstConditions.Items(StartLoop2) = Startup.Skill.Conditions.Item(FinishLoop) Then
                    Me.lstConditions.SetItemChecked(StartLoop2, True)
                End If
            Next
        Next

        Dim StartLoop3 As Integer = 0, FinishLoop3 As Integer, StartLoop4 As Integer

        ' The attribute boxes were already cleared above, so only the loaded attributes end up
        ' checked.
        For FinishLoop3 = StartLoop3 To Startup.Skill.Attributes.Count - 1
            For StartLoop4 = 0 To Me.lstAttributes.Items.Count - 1
                If Me.lstAttributes.Items(StartLoop4) = Startup.Skill.Attributes.Item(FinishLoop3) Then
                    Me.lstAttributes.SetItemChecked(StartLoop4, True)
                End If
            Next
        Next

        Me.txtDescription.Text = Startup.Skill.Information.Description
    End Sub

    ''' <summary>
    ''' Removes the selected skill's file from the current category's folder after the user
    ''' confirms, then drops it from the list.
    ''' </summary>
    Private Sub mnuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDelete.Click
        If Me.lstSkills.SelectedItem = Nothing Then
            MessageBox.Show("Select a skill to delete first!", "Failed to delete", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim Answer As DialogResult
        Answer = MessageBox.Show("You are about to delete an existing skill. Is this okay?", "Delete Skill", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If Answer = DialogResult.No Then Exit Sub

        ' The path is built from the category text and the listed file name, which is the name
        ' mnuSave adds to the list.
        System.IO.File.Delete(Startup.InstallDirectory & "Projects\" & Startup.ProjectName & "\Skills\" & Me.comCategories.Text & "\" & Me.lstSkills.SelectedItem)
        Me.lstSkills.Items.Remove(Me.lstSkills.SelectedItem)

    End Sub

#End Region

#End Region


    Private Sub txtExplanation_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtExplanation.TextChanged

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

    End Sub
End Class
