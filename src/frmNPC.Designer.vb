<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNPC
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents grpCategory As System.Windows.Forms.GroupBox
    Friend WithEvents comCategories As System.Windows.Forms.ComboBox
    Friend WithEvents btnNewCategory As System.Windows.Forms.Button
    Friend WithEvents grpNPCs As System.Windows.Forms.GroupBox
    Friend WithEvents lstNPCs As System.Windows.Forms.ListBox
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnLoad As System.Windows.Forms.Button
    Friend WithEvents grpInformation As System.Windows.Forms.GroupBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblDialogName As System.Windows.Forms.Label
    Friend WithEvents txtDialogName As System.Windows.Forms.TextBox
    Friend WithEvents lblDialogCategory As System.Windows.Forms.Label
    Friend WithEvents txtDialogCategory As System.Windows.Forms.TextBox
    Friend WithEvents chkInitialDialog As System.Windows.Forms.CheckBox
    Friend WithEvents lblDialog As System.Windows.Forms.Label
    Friend WithEvents txtDialog As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpCategory = New System.Windows.Forms.GroupBox
        Me.comCategories = New System.Windows.Forms.ComboBox
        Me.btnNewCategory = New System.Windows.Forms.Button
        Me.grpNPCs = New System.Windows.Forms.GroupBox
        Me.lstNPCs = New System.Windows.Forms.ListBox
        Me.btnNew = New System.Windows.Forms.Button
        Me.btnLoad = New System.Windows.Forms.Button
        Me.grpInformation = New System.Windows.Forms.GroupBox
        Me.lblName = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblDescription = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.lblDialogName = New System.Windows.Forms.Label
        Me.txtDialogName = New System.Windows.Forms.TextBox
        Me.lblDialogCategory = New System.Windows.Forms.Label
        Me.txtDialogCategory = New System.Windows.Forms.TextBox
        Me.chkInitialDialog = New System.Windows.Forms.CheckBox
        Me.lblDialog = New System.Windows.Forms.Label
        Me.txtDialog = New System.Windows.Forms.TextBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.grpCategory.SuspendLayout()
        Me.grpNPCs.SuspendLayout()
        Me.grpInformation.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpCategory
        '
        Me.grpCategory.Controls.Add(Me.comCategories)
        Me.grpCategory.Controls.Add(Me.btnNewCategory)
        Me.grpCategory.Location = New System.Drawing.Point(0, 0)
        Me.grpCategory.Name = "grpCategory"
        Me.grpCategory.Size = New System.Drawing.Size(520, 48)
        Me.grpCategory.TabIndex = 0
        Me.grpCategory.TabStop = False
        Me.grpCategory.Text = "NPC Category"
        '
        'comCategories
        '
        Me.comCategories.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comCategories.Location = New System.Drawing.Point(8, 18)
        Me.comCategories.Name = "comCategories"
        Me.comCategories.Size = New System.Drawing.Size(200, 21)
        Me.comCategories.TabIndex = 1
        '
        'btnNewCategory
        '
        Me.btnNewCategory.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNewCategory.Location = New System.Drawing.Point(216, 16)
        Me.btnNewCategory.Name = "btnNewCategory"
        Me.btnNewCategory.Size = New System.Drawing.Size(104, 24)
        Me.btnNewCategory.TabIndex = 2
        Me.btnNewCategory.Text = "New Category"
        '
        'grpNPCs
        '
        Me.grpNPCs.Controls.Add(Me.lstNPCs)
        Me.grpNPCs.Controls.Add(Me.btnNew)
        Me.grpNPCs.Controls.Add(Me.btnLoad)
        Me.grpNPCs.Location = New System.Drawing.Point(0, 52)
        Me.grpNPCs.Name = "grpNPCs"
        Me.grpNPCs.Size = New System.Drawing.Size(176, 264)
        Me.grpNPCs.TabIndex = 3
        Me.grpNPCs.TabStop = False
        Me.grpNPCs.Text = "NPCs"
        '
        'lstNPCs
        '
        Me.lstNPCs.Location = New System.Drawing.Point(8, 16)
        Me.lstNPCs.Name = "lstNPCs"
        Me.lstNPCs.Size = New System.Drawing.Size(160, 212)
        Me.lstNPCs.TabIndex = 4
        '
        'btnNew
        '
        Me.btnNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNew.Location = New System.Drawing.Point(8, 232)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(76, 24)
        Me.btnNew.TabIndex = 5
        Me.btnNew.Text = "New"
        '
        'btnLoad
        '
        Me.btnLoad.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLoad.Location = New System.Drawing.Point(92, 232)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Size = New System.Drawing.Size(76, 24)
        Me.btnLoad.TabIndex = 6
        Me.btnLoad.Text = "Load"
        '
        'grpInformation
        '
        Me.grpInformation.Controls.Add(Me.lblName)
        Me.grpInformation.Controls.Add(Me.txtName)
        Me.grpInformation.Controls.Add(Me.lblDescription)
        Me.grpInformation.Controls.Add(Me.txtDescription)
        Me.grpInformation.Controls.Add(Me.lblDialogName)
        Me.grpInformation.Controls.Add(Me.txtDialogName)
        Me.grpInformation.Controls.Add(Me.lblDialogCategory)
        Me.grpInformation.Controls.Add(Me.txtDialogCategory)
        Me.grpInformation.Controls.Add(Me.chkInitialDialog)
        Me.grpInformation.Controls.Add(Me.lblDialog)
        Me.grpInformation.Controls.Add(Me.txtDialog)
        Me.grpInformation.Location = New System.Drawing.Point(176, 52)
        Me.grpInformation.Name = "grpInformation"
        Me.grpInformation.Size = New System.Drawing.Size(344, 264)
        Me.grpInformation.TabIndex = 7
        Me.grpInformation.TabStop = False
        Me.grpInformation.Text = "NPC Information"
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(8, 20)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(104, 16)
        Me.lblName.Text = "Name:"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(112, 18)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(224, 20)
        Me.txtName.TabIndex = 8
        Me.txtName.Text = ""
        '
        'lblDescription
        '
        Me.lblDescription.Location = New System.Drawing.Point(8, 44)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(104, 16)
        Me.lblDescription.Text = "Description:"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(112, 42)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(224, 20)
        Me.txtDescription.TabIndex = 9
        Me.txtDescription.Text = ""
        '
        'lblDialogName
        '
        Me.lblDialogName.Location = New System.Drawing.Point(8, 68)
        Me.lblDialogName.Name = "lblDialogName"
        Me.lblDialogName.Size = New System.Drawing.Size(104, 16)
        Me.lblDialogName.Text = "Initial dialog:"
        '
        'txtDialogName
        '
        Me.txtDialogName.Location = New System.Drawing.Point(112, 66)
        Me.txtDialogName.Name = "txtDialogName"
        Me.txtDialogName.Size = New System.Drawing.Size(224, 20)
        Me.txtDialogName.TabIndex = 10
        Me.txtDialogName.Text = ""
        '
        'lblDialogCategory
        '
        Me.lblDialogCategory.Location = New System.Drawing.Point(8, 92)
        Me.lblDialogCategory.Name = "lblDialogCategory"
        Me.lblDialogCategory.Size = New System.Drawing.Size(104, 16)
        Me.lblDialogCategory.Text = "Dialog category:"
        '
        'txtDialogCategory
        '
        Me.txtDialogCategory.Location = New System.Drawing.Point(112, 90)
        Me.txtDialogCategory.Name = "txtDialogCategory"
        Me.txtDialogCategory.Size = New System.Drawing.Size(224, 20)
        Me.txtDialogCategory.TabIndex = 11
        Me.txtDialogCategory.Text = ""
        '
        'chkInitialDialog
        '
        Me.chkInitialDialog.Location = New System.Drawing.Point(8, 116)
        Me.chkInitialDialog.Name = "chkInitialDialog"
        Me.chkInitialDialog.Size = New System.Drawing.Size(328, 20)
        Me.chkInitialDialog.TabIndex = 12
        Me.chkInitialDialog.Text = "The NPC starts with this dialog"
        '
        'lblDialog
        '
        Me.lblDialog.Location = New System.Drawing.Point(8, 142)
        Me.lblDialog.Name = "lblDialog"
        Me.lblDialog.Size = New System.Drawing.Size(328, 16)
        Me.lblDialog.Text = "The NPC says:"
        '
        'txtDialog
        '
        Me.txtDialog.Location = New System.Drawing.Point(8, 160)
        Me.txtDialog.Name = "txtDialog"
        Me.txtDialog.Size = New System.Drawing.Size(328, 20)
        Me.txtDialog.TabIndex = 13
        Me.txtDialog.Text = ""
        '
        'btnSave
        '
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Location = New System.Drawing.Point(304, 324)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(104, 24)
        Me.btnSave.TabIndex = 14
        Me.btnSave.Text = "Save NPC"
        '
        'btnClose
        '
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Location = New System.Drawing.Point(416, 324)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(96, 24)
        Me.btnClose.TabIndex = 15
        Me.btnClose.Text = "Close"
        '
        'frmNPC
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(520, 356)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.grpInformation)
        Me.Controls.Add(Me.grpNPCs)
        Me.Controls.Add(Me.grpCategory)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmNPC"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "NPC Editor"
        Me.grpCategory.ResumeLayout(False)
        Me.grpNPCs.ResumeLayout(False)
        Me.grpInformation.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
