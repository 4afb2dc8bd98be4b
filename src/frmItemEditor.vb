Imports TBGEngine.TBG.Runtimes
Imports TBGEngine.TBG.Utility

''' <summary>
''' Editor for the item held in Item. The lists hold the CItems enums in their own order, so a
''' list's index is the enum's value. Items are saved by CItems.Save into a category folder under
''' Projects\&lt;ProjectName&gt;\Items.
''' </summary>
Public Class frmItemEditor

    ''' <summary>
    ''' Runs once per form instance, since btnClose_Click only hides the form: it makes sure the
    ''' Items folder exists, lists that folder's subfolders as categories and starts a blank item.
    ''' </summary>
    Private Sub frmItemEditor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not IO.Directory.Exists(InstallDirectory & "Projects\" & ProjectName & "\Items") Then
            IO.Directory.CreateDirectory(InstallDirectory & "Projects\" & ProjectName & "\Items")
        End If

        Dim filemanager As New CFileManager
        filemanager.FindFolders("Projects\" & ProjectName & "\Items")
        For Each category As String In filemanager.FoundFolders
            comCategories.Items.Add(category)
        Next
        ' With no category folders nothing is selected here, and btnSave_Click refuses to save
        ' while comCategories.Text is empty.
        If comCategories.Items.Count >= 1 Then comCategories.SelectedIndex = 0

        ' The text boxes are not filled from this new item. Its fields and the boxes only meet in
        ' btnSave_Click, which copies every box into it.
        Item = New CItems
        ' Each default is set by enum value, so Both, OneHand, Player and Healing are shown only
        ' while the lists keep the enum order.
        comUseableLocation.SelectedIndex = CItems.E_UseableLocation.Both
        comHands.SelectedIndex = CItems.E_NumberOfHands.OneHand
        comEffectedObjects.SelectedIndex = CItems.E_EffectedObjects.Player
        comEffectType.SelectedIndex = CItems.E_EffectType.Healing
    End Sub

    Private Sub btnNewCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewCategory.Click
        Dim NewCategory As String = InputBox("Enter the name of the category you want to create.", "Create a Category")
        ' Cancel and an empty entry both return "".
        If NewCategory = "" Then Exit Sub
        ' A category that is already listed is ignored, so the same folder is not listed twice.
        If comCategories.Items.Contains(NewCategory) Then Exit Sub
        ' CreateDirectory does nothing when the folder already exists, and it creates any missing
        ' parent folders.
        IO.Directory.CreateDirectory(InstallDirectory & "Projects\" & ProjectName & "\Items\" & NewCategory)
        comCategories.Items.Add(NewCategory)
        ' Selecting the new category makes it the folder that btnSave_Click saves into.
        comCategories.SelectedItem = NewCategory
    End Sub

    ''' <summary>
    ''' Copies every field into Item and saves it. Number boxes that hold no number count as 0.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If comCategories.Text = "" Then
            MessageBox.Show("You need to select a category for this item. Either create a category or select an existing one before saving.", "Failed to save", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Item.ItemData.ItemInformation.Name = txtName.Text
        Item.ItemData.ItemInformation.Description = txtDescription.Text
        Item.ItemData.ItemInformation.OnUsed_Phrase = txtOnUsed.Text
        ' Val reads the leading number and CInt rounds half to even: "7 gold" gives 7, "abc" gives
        ' 0, "2.5" gives 2 and "3.5" gives 4. A value past the Integer range makes CInt throw.
        Item.ItemData.ItemInformation.PurchaseValue = CInt(Val(txtPurchase.Text))
        Item.ItemData.ItemInformation.ResellValue = CInt(Val(txtResell.Text))
        Item.ItemData.ItemInformation.AddGold = chkAddGold.Checked

        ' SelectedIndex is stored as the enum value. With nothing selected it is -1, and -1 is
        ' written unchanged.
        Item.ItemData.ItemRequirements.UseableLocation = comUseableLocation.SelectedIndex
        Item.ItemData.ItemRequirements.EquipeableItem = chkEquipable.Checked
        Item.ItemData.ItemRequirements.EquipeableItem_NumberOfHands = comHands.SelectedIndex
        Item.ItemData.ItemRequirements.Max_NumberOf_Uses = CInt(Val(txtMaxUses.Text))
        Item.ItemData.ItemRequirements.RequiredHealth = CInt(Val(txtReqHealth.Text))
        Item.ItemData.ItemRequirements.RequiredMana = CInt(Val(txtReqMana.Text))

        Item.ItemData.UsageEffects.Status_EffectedObjects = comEffectedObjects.SelectedIndex
        Item.ItemData.UsageEffects.Status_EffectType = comEffectType.SelectedIndex
        Item.ItemData.UsageEffects.Status_Inflict = chkInflict.Checked
        Item.ItemData.UsageEffects.Power_AddToUser = chkPowerAddToUser.Checked
        Item.ItemData.UsageEffects.Health = CInt(Val(txtHealth.Text))
        Item.ItemData.UsageEffects.HealthCost = CInt(Val(txtHealthCost.Text))
        Item.ItemData.UsageEffects.Mana = CInt(Val(txtMana.Text))
        Item.ItemData.UsageEffects.ManaCost = CInt(Val(txtManaCost.Text))
        Item.ItemData.UsageEffects.Power = CInt(Val(txtPower.Text))
        Item.ItemData.UsageEffects.Agility = CInt(Val(txtAgility.Text))
        Item.ItemData.UsageEffects.Defense = CInt(Val(txtDefense.Text))

        ' The folder is given without InstallDirectory, in the same form that FindFolders takes at
        ' load.
        Item.Save("Projects\" & ProjectName & "\Items\" & comCategories.Text)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' frmEditor waits while this editor is visible.
        Me.Hide()
    End Sub
End Class
