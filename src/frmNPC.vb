Imports TBGEngine.TBG.Utility

''' <summary>
''' Editor for the NPC held in NPC. NPCs are saved by CNPC.Save under
''' Projects\&lt;ProjectName&gt;\NPC\&lt;category&gt;, and the dialog each starts with under
''' Projects\&lt;ProjectName&gt;\Dialogs\&lt;dialog category&gt;.
''' </summary>
Public Class frmNPC

    ''' <summary>
    ''' Runs once per form instance, as btnClose_Click only hides the form: it makes sure the NPC
    ''' folder exists, lists that folder's subfolders as categories and starts a blank NPC.
    ''' </summary>
    Private Sub frmNPC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not IO.Directory.Exists(InstallDirectory & "Projects\" & ProjectName & "\NPC") Then
            IO.Directory.CreateDirectory(InstallDirectory & "Projects\" & ProjectName & "\NPC")
        End If

        Dim filemanager As New CFileManager
        filemanager.FindFolders("Projects\" & ProjectName & "\NPC")
        For Each category As String In filemanager.FoundFolders
            comCategories.Items.Add(category)
        Next
        ' Setting the index raises SelectedIndexChanged, which lists the first category's NPCs.
        If comCategories.Items.Count >= 1 Then comCategories.SelectedIndex = 0
        ' The new NPC is made after the first category is selected. That selection only lists
        ' files and does not touch NPC.
        NPC = New CNPC
    End Sub

    Private Sub comCategories_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comCategories.SelectedIndexChanged
        Dim filemanager As New CFileManager
        ' The list is cleared first, so switching categories never mixes the NPCs of two folders.
        lstNPCs.Items.Clear()
        ' The "*.*" pattern takes every file in the category folder, and each name found here is
        ' what btnLoad_Click later hands back to NPC.Load.
        filemanager.FindFiles("Projects\" & ProjectName & "\NPC\" & comCategories.Text, "*.*")
        For Each npcName As String In filemanager.FoundFiles
            lstNPCs.Items.Add(npcName)
        Next
    End Sub

    Private Sub btnNewCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewCategory.Click
        Dim NewCategory As String = InputBox("Enter the name of the category you want to create.", "Create a Category")
        ' Cancel and an empty entry both return "".
        If NewCategory = "" Then Exit Sub
        If comCategories.Items.Contains(NewCategory) Then Exit Sub
        IO.Directory.CreateDirectory(InstallDirectory & "Projects\" & ProjectName & "\NPC\" & NewCategory)
        comCategories.Items.Add(NewCategory)
        ' Selecting the new category raises comCategories_SelectedIndexChanged, which empties
        ' lstNPCs for the new, empty folder.
        comCategories.SelectedItem = NewCategory
    End Sub

    ''' <summary>
    ''' Only the NPC and the boxes are reset. The chosen category and the NPC list stay as they are.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        NPC = New CNPC
        txtName.Clear()
        txtDescription.Clear()
        txtDialogName.Clear()
        txtDialogCategory.Clear()
        chkInitialDialog.Checked = False
        txtDialog.Clear()
    End Sub

    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click
        ' When nothing is selected, SelectedItem is Nothing, which the VB = comparison treats as
        ' equal to "", so this one test also covers no selection.
        If lstNPCs.SelectedItem = "" Then
            MessageBox.Show("Select an NPC to load first.", "Load failed", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' The NPC is read from the category now shown, which is the folder that lstNPCs was filled
        ' from.
        NPC.Load(lstNPCs.SelectedItem, comCategories.Text)
        txtName.Text = NPC.Information.Name
        txtDescription.Text = NPC.Information.Description
        txtDialogName.Text = NPC.Information.Dialog.Name
        txtDialogCategory.Text = NPC.Information.Dialog.Category
        chkInitialDialog.Checked = NPC.Information.Dialog.InitialDialog
        txtDialog.Text = NPC.Information.Dialog.Dialog
    End Sub

    ''' <summary>
    ''' Saves the NPC, then writes its dialog's file with the text the NPC says, creating the
    ''' dialog's category folder when it is new.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The dialog's name is required because it becomes the dialog file's name at SaveFile
        ' below.
        If txtName.Text = "" Or txtDialogName.Text = "" Then
            MessageBox.Show("Please enter the NPC's name and the name of the dialog it starts with!", "Save Failed", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If comCategories.Text = "" Then
            MessageBox.Show("You need to select a category for this NPC. Either create a category or select an existing one before saving.", "Failed to save", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        NPC.Information.Name = txtName.Text
        NPC.Information.Category = comCategories.Text
        NPC.Information.Description = txtDescription.Text
        NPC.Information.Dialog.Name = txtDialogName.Text
        ' The dialog category may be empty, and the dialog file then goes straight into the
        ' Dialogs folder.
        NPC.Information.Dialog.Category = txtDialogCategory.Text
        NPC.Information.Dialog.InitialDialog = chkInitialDialog.Checked
        NPC.Information.Dialog.Dialog = txtDialog.Text
        NPC.Save()

        ' CreateDirectory also creates the Dialogs folder when it is missing, and does nothing for
        ' a folder that already exists.
        IO.Directory.CreateDirectory(InstallDirectory & "Projects\" & ProjectName & "\Dialogs\" & NPC.Information.Dialog.Category)
        Dim filemanager As New CFileManager
        ' FoundFiles serves as the list of lines passed to SaveFile: two key lines come first,
        ' then the dialog text as it was typed, which may span several lines.
        filemanager.FoundFiles.Add("DialogName=" & NPC.Information.Dialog.Name)
        filemanager.FoundFiles.Add("DialogCategory=" & NPC.Information.Dialog.Category)
        filemanager.FoundFiles.Add(NPC.Information.Dialog.Dialog)
        filemanager.SaveFile(NPC.Information.Dialog.Name, "Projects\" & ProjectName & "\Dialogs\" & NPC.Information.Dialog.Category)

        ' The name is added only when it is absent, so saving the same NPC again does not list it
        ' twice.
        If Not lstNPCs.Items.Contains(NPC.Information.Name) Then lstNPCs.Items.Add(NPC.Information.Name)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' frmEditor waits while this editor is visible.
        Me.Hide()
    End Sub
End Class
