Partial Class frmSkills
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents lstSkills As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSkillName As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents comClassification As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtMPCost As System.Windows.Forms.DomainUpDown
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents txtExplanation As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox2 As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents chkHP As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents lstConditions As System.Windows.Forms.CheckedListBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents btnDeleteCategory As System.Windows.Forms.Button
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents btnNewCategory As System.Windows.Forms.Button
    Friend WithEvents txtDescription As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNew As System.Windows.Forms.MenuItem
    Friend WithEvents comCategories As System.Windows.Forms.ComboBox
    Friend WithEvents txtDamage As System.Windows.Forms.DomainUpDown
    Friend WithEvents comEvadeMessage As System.Windows.Forms.ComboBox
    Friend WithEvents txtSuccess As System.Windows.Forms.DomainUpDown
    Friend WithEvents chkPower As System.Windows.Forms.CheckBox
    Friend WithEvents chkStrength As System.Windows.Forms.CheckBox
    Friend WithEvents chkDefense As System.Windows.Forms.CheckBox
    Friend WithEvents chkAgility As System.Windows.Forms.CheckBox
    Friend WithEvents chkMP As System.Windows.Forms.CheckBox
    Friend WithEvents lstAttributes As System.Windows.Forms.CheckedListBox
    Friend WithEvents grpSkillEditor As System.Windows.Forms.GroupBox
    Friend WithEvents grpSkillList As System.Windows.Forms.GroupBox
    Friend WithEvents mnuDelete As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSave As System.Windows.Forms.MenuItem
    Friend WithEvents mnuLoad As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuClose As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.grpSkillList = New System.Windows.Forms.GroupBox()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.comCategories = New System.Windows.Forms.ComboBox()
        Me.btnDeleteCategory = New System.Windows.Forms.Button()
        Me.btnNewCategory = New System.Windows.Forms.Button()
        Me.lstSkills = New System.Windows.Forms.ListBox()
        Me.grpSkillEditor = New System.Windows.Forms.GroupBox()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.txtDescription = New System.Windows.Forms.RichTextBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.lstAttributes = New System.Windows.Forms.CheckedListBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lstConditions = New System.Windows.Forms.CheckedListBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDamage = New System.Windows.Forms.DomainUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtSuccess = New System.Windows.Forms.DomainUpDown()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.chkPower = New System.Windows.Forms.CheckBox()
        Me.chkStrength = New System.Windows.Forms.CheckBox()
        Me.chkDefense = New System.Windows.Forms.CheckBox()
        Me.chkAgility = New System.Windows.Forms.CheckBox()
        Me.chkMP = New System.Windows.Forms.CheckBox()
        Me.chkHP = New System.Windows.Forms.CheckBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.comEvadeMessage = New System.Windows.Forms.ComboBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.RichTextBox2 = New System.Windows.Forms.RichTextBox()
        Me.txtExplanation = New System.Windows.Forms.RichTextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtMPCost = New System.Windows.Forms.DomainUpDown()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.comClassification = New System.Windows.Forms.ComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtSkillName = New System.Windows.Forms.RichTextBox()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.mnuNew = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.mnuLoad = New System.Windows.Forms.MenuItem()
        Me.mnuSave = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.mnuDelete = New System.Windows.Forms.MenuItem()
        Me.MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.mnuClose = New System.Windows.Forms.MenuItem()
        Me.grpSkillList.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.grpSkillEditor.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpSkillList
        '
        Me.grpSkillList.Controls.Add(Me.GroupBox14)
        Me.grpSkillList.Controls.Add(Me.lstSkills)
        Me.grpSkillList.Location = New System.Drawing.Point(0, 0)
        Me.grpSkillList.Name = "grpSkillList"
        Me.grpSkillList.Size = New System.Drawing.Size(216, 312)
        Me.grpSkillList.TabIndex = 0
        Me.grpSkillList.TabStop = False
        Me.grpSkillList.Text = "Available Skills"
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.comCategories)
        Me.GroupBox14.Controls.Add(Me.btnDeleteCategory)
        Me.GroupBox14.Controls.Add(Me.btnNewCategory)
        Me.GroupBox14.Location = New System.Drawing.Point(8, 16)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(200, 72)
        Me.GroupBox14.TabIndex = 7
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Categories"
        '
        'comCategories
        '
        Me.comCategories.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comCategories.Location = New System.Drawing.Point(8, 16)
        Me.comCategories.Name = "comCategories"
        Me.comCategories.Size = New System.Drawing.Size(184, 21)
        Me.comCategories.TabIndex = 0
        '
        'btnDeleteCategory
        '
        Me.btnDeleteCategory.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteCategory.Location = New System.Drawing.Point(112, 40)
        Me.btnDeleteCategory.Name = "btnDeleteCategory"
        Me.btnDeleteCategory.Size = New System.Drawing.Size(80, 23)
        Me.btnDeleteCategory.TabIndex = 4
        Me.btnDeleteCategory.Text = "Delete"
        '
        'btnNewCategory
        '
        Me.btnNewCategory.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNewCategory.Location = New System.Drawing.Point(8, 40)
        Me.btnNewCategory.Name = "btnNewCategory"
        Me.btnNewCategory.Size = New System.Drawing.Size(80, 23)
        Me.btnNewCategory.TabIndex = 3
        Me.btnNewCategory.Text = "Create"
        '
        'lstSkills
        '
        Me.lstSkills.Location = New System.Drawing.Point(3, 96)
        Me.lstSkills.Name = "lstSkills"
        Me.lstSkills.Size = New System.Drawing.Size(205, 212)
        Me.lstSkills.TabIndex = 0
        '
        'grpSkillEditor
        '
        Me.grpSkillEditor.Controls.Add(Me.GroupBox13)
        Me.grpSkillEditor.Controls.Add(Me.GroupBox12)
        Me.grpSkillEditor.Controls.Add(Me.GroupBox10)
        Me.grpSkillEditor.Controls.Add(Me.GroupBox11)
        Me.grpSkillEditor.Controls.Add(Me.GroupBox9)
        Me.grpSkillEditor.Controls.Add(Me.GroupBox8)
        Me.grpSkillEditor.Controls.Add(Me.GroupBox7)
        Me.grpSkillEditor.Controls.Add(Me.GroupBox6)
        Me.grpSkillEditor.Controls.Add(Me.GroupBox5)
        Me.grpSkillEditor.Controls.Add(Me.GroupBox4)
        Me.grpSkillEditor.Controls.Add(Me.GroupBox3)
        Me.grpSkillEditor.Location = New System.Drawing.Point(224, 8)
        Me.grpSkillEditor.Name = "grpSkillEditor"
        Me.grpSkillEditor.Size = New System.Drawing.Size(552, 304)
        Me.grpSkillEditor.TabIndex = 1
        Me.grpSkillEditor.TabStop = False
        Me.grpSkillEditor.Text = "Skill Editor"
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.txtDescription)
        Me.GroupBox13.Location = New System.Drawing.Point(104, 216)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(152, 80)
        Me.GroupBox13.TabIndex = 14
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Skill Description"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(8, 16)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(136, 56)
        Me.txtDescription.TabIndex = 0
        Me.txtDescription.Text = ""
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.Button3)
        Me.GroupBox12.Controls.Add(Me.Button4)
        Me.GroupBox12.Controls.Add(Me.lstAttributes)
        Me.GroupBox12.Location = New System.Drawing.Point(416, 128)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(128, 168)
        Me.GroupBox12.TabIndex = 13
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Attack Attribute"
        '
        'Button3
        '
        Me.Button3.Enabled = False
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Location = New System.Drawing.Point(72, 136)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(48, 23)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "Trash"
        '
        'Button4
        '
        Me.Button4.Enabled = False
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Location = New System.Drawing.Point(8, 136)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(48, 23)
        Me.Button4.TabIndex = 1
        Me.Button4.Text = "Add"
        '
        'lstAttributes
        '
        Me.lstAttributes.Items.AddRange(New Object() {"Sword", "Spear", "Bow", "Flame", "Cold", "Ice", "Thunder", "Wind", "Magic", "Dark Magic", "White Magic", "Earth", "Water", "Knife", "Shock", "Holy", "Attack", "Defense", "Agility", "Strength", "Power"})
        Me.lstAttributes.Location = New System.Drawing.Point(3, 16)
        Me.lstAttributes.Name = "lstAttributes"
        Me.lstAttributes.Size = New System.Drawing.Size(120, 109)
        Me.lstAttributes.TabIndex = 0
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Button2)
        Me.GroupBox10.Controls.Add(Me.Button1)
        Me.GroupBox10.Controls.Add(Me.lstConditions)
        Me.GroupBox10.Location = New System.Drawing.Point(264, 128)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(128, 168)
        Me.GroupBox10.TabIndex = 12
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Change to Condition"
        '
        'Button2
        '
        Me.Button2.Enabled = False
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(72, 136)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(48, 23)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Trash"
        '
        'Button1
        '
        Me.Button1.Enabled = False
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(8, 136)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(48, 23)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Add"
        '
        'lstConditions
        '
        Me.lstConditions.Items.AddRange(New Object() {"Normal", "Poison", "Blind", "Silence", "Berserk", "Chaos", "Cleep", "Numb", "Shock"})
        Me.lstConditions.Location = New System.Drawing.Point(3, 16)
        Me.lstConditions.Name = "lstConditions"
        Me.lstConditions.Size = New System.Drawing.Size(120, 109)
        Me.lstConditions.TabIndex = 0
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Label2)
        Me.GroupBox11.Controls.Add(Me.txtDamage)
        Me.GroupBox11.Controls.Add(Me.Label1)
        Me.GroupBox11.Controls.Add(Me.txtSuccess)
        Me.GroupBox11.Location = New System.Drawing.Point(104, 128)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(152, 80)
        Me.GroupBox11.TabIndex = 11
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Percentage rates"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 16)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Damage %"
        '
        'txtDamage
        '
        Me.txtDamage.Location = New System.Drawing.Point(96, 48)
        Me.txtDamage.Name = "txtDamage"
        Me.txtDamage.Size = New System.Drawing.Size(48, 20)
        Me.txtDamage.TabIndex = 4
        Me.txtDamage.Text = "0"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 16)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Success %"
        '
        'txtSuccess
        '
        Me.txtSuccess.Location = New System.Drawing.Point(96, 16)
        Me.txtSuccess.Name = "txtSuccess"
        Me.txtSuccess.Size = New System.Drawing.Size(48, 20)
        Me.txtSuccess.TabIndex = 2
        Me.txtSuccess.Text = "0"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.chkPower)
        Me.GroupBox9.Controls.Add(Me.chkStrength)
        Me.GroupBox9.Controls.Add(Me.chkDefense)
        Me.GroupBox9.Controls.Add(Me.chkAgility)
        Me.GroupBox9.Controls.Add(Me.chkMP)
        Me.GroupBox9.Controls.Add(Me.chkHP)
        Me.GroupBox9.Location = New System.Drawing.Point(8, 128)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(88, 168)
        Me.GroupBox9.TabIndex = 9
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Status Down"
        '
        'chkPower
        '
        Me.chkPower.Location = New System.Drawing.Point(8, 136)
        Me.chkPower.Name = "chkPower"
        Me.chkPower.Size = New System.Drawing.Size(72, 24)
        Me.chkPower.TabIndex = 5
        Me.chkPower.Text = "Power"
        '
        'chkStrength
        '
        Me.chkStrength.Location = New System.Drawing.Point(8, 112)
        Me.chkStrength.Name = "chkStrength"
        Me.chkStrength.Size = New System.Drawing.Size(72, 24)
        Me.chkStrength.TabIndex = 4
        Me.chkStrength.Text = "Strength"
        '
        'chkDefense
        '
        Me.chkDefense.Location = New System.Drawing.Point(8, 88)
        Me.chkDefense.Name = "chkDefense"
        Me.chkDefense.Size = New System.Drawing.Size(72, 24)
        Me.chkDefense.TabIndex = 3
        Me.chkDefense.Text = "Defense"
        '
        'chkAgility
        '
        Me.chkAgility.Location = New System.Drawing.Point(8, 64)
        Me.chkAgility.Name = "chkAgility"
        Me.chkAgility.Size = New System.Drawing.Size(72, 24)
        Me.chkAgility.TabIndex = 2
        Me.chkAgility.Text = "Agility"
        '
        'chkMP
        '
        Me.chkMP.Location = New System.Drawing.Point(8, 40)
        Me.chkMP.Name = "chkMP"
        Me.chkMP.Size = New System.Drawing.Size(72, 24)
        Me.chkMP.TabIndex = 1
        Me.chkMP.Text = "MP"
        '
        'chkHP
        '
        Me.chkHP.Location = New System.Drawing.Point(8, 16)
        Me.chkHP.Name = "chkHP"
        Me.chkHP.Size = New System.Drawing.Size(72, 24)
        Me.chkHP.TabIndex = 0
        Me.chkHP.Text = "HP"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.comEvadeMessage)
        Me.GroupBox8.Location = New System.Drawing.Point(384, 72)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(160, 48)
        Me.GroupBox8.TabIndex = 8
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Evade Message"
        '
        'comEvadeMessage
        '
        Me.comEvadeMessage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comEvadeMessage.ItemHeight = 13
        Me.comEvadeMessage.Items.AddRange(New Object() {"Missed.", "Dodged.", "Failed."})
        Me.comEvadeMessage.Location = New System.Drawing.Point(8, 16)
        Me.comEvadeMessage.Name = "comEvadeMessage"
        Me.comEvadeMessage.Size = New System.Drawing.Size(144, 21)
        Me.comEvadeMessage.TabIndex = 10
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.RichTextBox2)
        Me.GroupBox7.Controls.Add(Me.txtExplanation)
        Me.GroupBox7.Location = New System.Drawing.Point(8, 72)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(368, 48)
        Me.GroupBox7.TabIndex = 7
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Explanation"
        '
        'RichTextBox2
        '
        Me.RichTextBox2.Enabled = False
        Me.RichTextBox2.Location = New System.Drawing.Point(8, 16)
        Me.RichTextBox2.Name = "RichTextBox2"
        Me.RichTextBox2.ReadOnly = True
        Me.RichTextBox2.Size = New System.Drawing.Size(64, 22)
        Me.RichTextBox2.TabIndex = 2
        Me.RichTextBox2.Text = "User Name"
        '
        'txtExplanation
        '
        Me.txtExplanation.Location = New System.Drawing.Point(80, 16)
        Me.txtExplanation.Name = "txtExplanation"
        Me.txtExplanation.Size = New System.Drawing.Size(280, 22)
        Me.txtExplanation.TabIndex = 1
        Me.txtExplanation.Text = " uses this skill!"
        '
        'GroupBox6
        '
        Me.GroupBox6.Location = New System.Drawing.Point(400, 16)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(144, 48)
        Me.GroupBox6.TabIndex = 6
        Me.GroupBox6.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtMPCost)
        Me.GroupBox5.Location = New System.Drawing.Point(328, 16)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(64, 48)
        Me.GroupBox5.TabIndex = 5
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "MP Cost"
        '
        'txtMPCost
        '
        Me.txtMPCost.Location = New System.Drawing.Point(8, 16)
        Me.txtMPCost.Name = "txtMPCost"
        Me.txtMPCost.Size = New System.Drawing.Size(45, 20)
        Me.txtMPCost.TabIndex = 2
        Me.txtMPCost.Text = "0"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.comClassification)
        Me.GroupBox4.Enabled = False
        Me.GroupBox4.Location = New System.Drawing.Point(160, 16)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(160, 48)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Classification"
        '
        'comClassification
        '
        Me.comClassification.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comClassification.ItemHeight = 13
        Me.comClassification.Location = New System.Drawing.Point(8, 16)
        Me.comClassification.Name = "comClassification"
        Me.comClassification.Size = New System.Drawing.Size(144, 21)
        Me.comClassification.TabIndex = 1
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtSkillName)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 16)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(144, 48)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Skill Name"
        '
        'txtSkillName
        '
        Me.txtSkillName.Location = New System.Drawing.Point(8, 16)
        Me.txtSkillName.Name = "txtSkillName"
        Me.txtSkillName.Size = New System.Drawing.Size(126, 22)
        Me.txtSkillName.TabIndex = 1
        Me.txtSkillName.Text = ""
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuNew, Me.MenuItem7, Me.mnuLoad, Me.mnuSave, Me.MenuItem5, Me.mnuDelete, Me.MenuItem9, Me.mnuClose})
        Me.MenuItem1.Text = "File"
        '
        'mnuNew
        '
        Me.mnuNew.Index = 0
        Me.mnuNew.Text = "New"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 1
        Me.MenuItem7.Text = "-"
        '
        'mnuLoad
        '
        Me.mnuLoad.Index = 2
        Me.mnuLoad.Text = "Load"
        '
        'mnuSave
        '
        Me.mnuSave.Index = 3
        Me.mnuSave.Text = "Save"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 4
        Me.MenuItem5.Text = "-"
        '
        'mnuDelete
        '
        Me.mnuDelete.Index = 5
        Me.mnuDelete.Text = "Delete"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 6
        Me.MenuItem9.Text = "-"
        '
        'mnuClose
        '
        Me.mnuClose.Index = 7
        Me.mnuClose.Text = "Close"
        '
        'frmSkills
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(778, 315)
        Me.Controls.Add(Me.grpSkillEditor)
        Me.Controls.Add(Me.grpSkillList)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Name = "frmSkills"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Skill Designer"
        Me.grpSkillList.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.grpSkillEditor.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
