<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMonsterEditor
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Skills As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents comGenders As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents btnRacesRemove As System.Windows.Forms.Button
    Friend WithEvents btnRacesNew As System.Windows.Forms.Button
    Friend WithEvents comRaces As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDescription As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lnkHP As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkMP As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkStrength As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkPower As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkAgility As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkDefense As System.Windows.Forms.LinkLabel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtAttackMessage As System.Windows.Forms.RichTextBox
    Friend WithEvents lstMonsters As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents lstSkills As System.Windows.Forms.ListBox
    Friend WithEvents txtSkillDescription As System.Windows.Forms.RichTextBox
    Friend WithEvents lstMonsterSkills As System.Windows.Forms.ListBox
    Friend WithEvents btnAddSkill As System.Windows.Forms.Button
    Friend WithEvents btnRemoveSkill As System.Windows.Forms.Button
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Private components As System.ComponentModel.IContainer
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNew As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSaveMonster As System.Windows.Forms.MenuItem
    Friend WithEvents mnuLoadMonster As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCloseEditor As System.Windows.Forms.MenuItem
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents chkFleeable As System.Windows.Forms.CheckBox
    Friend WithEvents comCategories As System.Windows.Forms.ComboBox
    Friend WithEvents btnSaveMessages As System.Windows.Forms.Button
    Friend WithEvents txtDeathMessage As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents comExistingRaces As System.Windows.Forms.ComboBox
    Friend WithEvents txtName As System.Windows.Forms.RichTextBox
    Friend WithEvents lblPlayerCanFlee As System.Windows.Forms.Label
    Friend WithEvents lblGender As System.Windows.Forms.Label
    Friend WithEvents txtpDeathMessage As System.Windows.Forms.RichTextBox
    Friend WithEvents txtpAttackMessage As System.Windows.Forms.RichTextBox
    Friend WithEvents lblpDefense As System.Windows.Forms.Label
    Friend WithEvents lblpAgility As System.Windows.Forms.Label
    Friend WithEvents lblpPower As System.Windows.Forms.Label
    Friend WithEvents lblpStrength As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblpMP As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblpHP As System.Windows.Forms.Label
    Friend WithEvents txtpDescription As System.Windows.Forms.RichTextBox
    Friend WithEvents btnSkillEditor As System.Windows.Forms.Button
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtExp As System.Windows.Forms.RichTextBox
    Friend WithEvents lblExp As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.comExistingRaces = New System.Windows.Forms.ComboBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.txtpDescription = New System.Windows.Forms.RichTextBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.lblPlayerCanFlee = New System.Windows.Forms.Label
        Me.lblGender = New System.Windows.Forms.Label
        Me.txtpDeathMessage = New System.Windows.Forms.RichTextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtpAttackMessage = New System.Windows.Forms.RichTextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.lblpDefense = New System.Windows.Forms.Label
        Me.lblpAgility = New System.Windows.Forms.Label
        Me.lblpPower = New System.Windows.Forms.Label
        Me.lblpStrength = New System.Windows.Forms.Label
        Me.lblpMP = New System.Windows.Forms.Label
        Me.lblpHP = New System.Windows.Forms.Label
        Me.lblName = New System.Windows.Forms.Label
        Me.lstMonsters = New System.Windows.Forms.ListBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.btnSaveMessages = New System.Windows.Forms.Button
        Me.chkFleeable = New System.Windows.Forms.CheckBox
        Me.txtDeathMessage = New System.Windows.Forms.RichTextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtAttackMessage = New System.Windows.Forms.RichTextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.lnkAgility = New System.Windows.Forms.LinkLabel
        Me.lnkPower = New System.Windows.Forms.LinkLabel
        Me.lnkStrength = New System.Windows.Forms.LinkLabel
        Me.lnkMP = New System.Windows.Forms.LinkLabel
        Me.lnkHP = New System.Windows.Forms.LinkLabel
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lnkDefense = New System.Windows.Forms.LinkLabel
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtName = New System.Windows.Forms.RichTextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.txtDescription = New System.Windows.Forms.RichTextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.comGenders = New System.Windows.Forms.ComboBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.btnRacesRemove = New System.Windows.Forms.Button
        Me.btnRacesNew = New System.Windows.Forms.Button
        Me.comRaces = New System.Windows.Forms.ComboBox
        Me.Skills = New System.Windows.Forms.TabPage
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.btnSkillEditor = New System.Windows.Forms.Button
        Me.btnRemoveSkill = New System.Windows.Forms.Button
        Me.btnAddSkill = New System.Windows.Forms.Button
        Me.lstMonsterSkills = New System.Windows.Forms.ListBox
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.comCategories = New System.Windows.Forms.ComboBox
        Me.txtSkillDescription = New System.Windows.Forms.RichTextBox
        Me.lstSkills = New System.Windows.Forms.ListBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mnuNew = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.mnuSaveMonster = New System.Windows.Forms.MenuItem
        Me.mnuLoadMonster = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.mnuCloseEditor = New System.Windows.Forms.MenuItem
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtExp = New System.Windows.Forms.RichTextBox
        Me.lblExp = New System.Windows.Forms.Label
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.Skills.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.GroupBox11)
        Me.GroupBox4.Controls.Add(Me.GroupBox6)
        Me.GroupBox4.Controls.Add(Me.GroupBox5)
        Me.GroupBox4.Controls.Add(Me.lstMonsters)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(384, 456)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Existing Monsters"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.comExistingRaces)
        Me.GroupBox11.Location = New System.Drawing.Point(8, 16)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(168, 48)
        Me.GroupBox11.TabIndex = 18
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Races"
        '
        'comExistingRaces
        '
        Me.comExistingRaces.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comExistingRaces.Location = New System.Drawing.Point(8, 16)
        Me.comExistingRaces.MaxDropDownItems = 99
        Me.comExistingRaces.Name = "comExistingRaces"
        Me.comExistingRaces.Size = New System.Drawing.Size(152, 21)
        Me.comExistingRaces.TabIndex = 0
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txtpDescription)
        Me.GroupBox6.Location = New System.Drawing.Point(8, 352)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(368, 96)
        Me.GroupBox6.TabIndex = 17
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Monster Description"
        '
        'txtpDescription
        '
        Me.txtpDescription.Location = New System.Drawing.Point(8, 16)
        Me.txtpDescription.Name = "txtpDescription"
        Me.txtpDescription.ReadOnly = True
        Me.txtpDescription.Size = New System.Drawing.Size(352, 72)
        Me.txtpDescription.TabIndex = 0
        Me.txtpDescription.Text = ""
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.lblExp)
        Me.GroupBox5.Controls.Add(Me.lblPlayerCanFlee)
        Me.GroupBox5.Controls.Add(Me.lblGender)
        Me.GroupBox5.Controls.Add(Me.txtpDeathMessage)
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.GroupBox5.Controls.Add(Me.txtpAttackMessage)
        Me.GroupBox5.Controls.Add(Me.Label14)
        Me.GroupBox5.Controls.Add(Me.lblpDefense)
        Me.GroupBox5.Controls.Add(Me.lblpAgility)
        Me.GroupBox5.Controls.Add(Me.lblpPower)
        Me.GroupBox5.Controls.Add(Me.lblpStrength)
        Me.GroupBox5.Controls.Add(Me.lblpMP)
        Me.GroupBox5.Controls.Add(Me.lblpHP)
        Me.GroupBox5.Controls.Add(Me.lblName)
        Me.GroupBox5.Location = New System.Drawing.Point(184, 16)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(192, 336)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Existing Monster Information"
        '
        'lblPlayerCanFlee
        '
        Me.lblPlayerCanFlee.AutoSize = True
        Me.lblPlayerCanFlee.Location = New System.Drawing.Point(8, 64)
        Me.lblPlayerCanFlee.Name = "lblPlayerCanFlee"
        Me.lblPlayerCanFlee.Size = New System.Drawing.Size(86, 16)
        Me.lblPlayerCanFlee.TabIndex = 24
        Me.lblPlayerCanFlee.Text = "Player can Flee:"
        '
        'lblGender
        '
        Me.lblGender.AutoSize = True
        Me.lblGender.Location = New System.Drawing.Point(8, 40)
        Me.lblGender.Name = "lblGender"
        Me.lblGender.Size = New System.Drawing.Size(45, 16)
        Me.lblGender.TabIndex = 23
        Me.lblGender.Text = "Gender:"
        '
        'txtpDeathMessage
        '
        Me.txtpDeathMessage.Location = New System.Drawing.Point(24, 304)
        Me.txtpDeathMessage.Multiline = False
        Me.txtpDeathMessage.Name = "txtpDeathMessage"
        Me.txtpDeathMessage.ReadOnly = True
        Me.txtpDeathMessage.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.txtpDeathMessage.Size = New System.Drawing.Size(152, 24)
        Me.txtpDeathMessage.TabIndex = 22
        Me.txtpDeathMessage.Text = " dies."
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(56, 288)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(83, 16)
        Me.Label13.TabIndex = 21
        Me.Label13.Text = "Death Message"
        '
        'txtpAttackMessage
        '
        Me.txtpAttackMessage.Location = New System.Drawing.Point(24, 256)
        Me.txtpAttackMessage.Multiline = False
        Me.txtpAttackMessage.Name = "txtpAttackMessage"
        Me.txtpAttackMessage.ReadOnly = True
        Me.txtpAttackMessage.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.txtpAttackMessage.Size = New System.Drawing.Size(152, 24)
        Me.txtpAttackMessage.TabIndex = 20
        Me.txtpAttackMessage.Text = " attacks you!"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(56, 240)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(85, 16)
        Me.Label14.TabIndex = 19
        Me.Label14.Text = "Attack Message"
        '
        'lblpDefense
        '
        Me.lblpDefense.AutoSize = True
        Me.lblpDefense.Location = New System.Drawing.Point(8, 160)
        Me.lblpDefense.Name = "lblpDefense"
        Me.lblpDefense.Size = New System.Drawing.Size(50, 16)
        Me.lblpDefense.TabIndex = 8
        Me.lblpDefense.Text = "Defense:"
        '
        'lblpAgility
        '
        Me.lblpAgility.AutoSize = True
        Me.lblpAgility.Location = New System.Drawing.Point(8, 136)
        Me.lblpAgility.Name = "lblpAgility"
        Me.lblpAgility.Size = New System.Drawing.Size(38, 16)
        Me.lblpAgility.TabIndex = 7
        Me.lblpAgility.Text = "Agility:"
        '
        'lblpPower
        '
        Me.lblpPower.AutoSize = True
        Me.lblpPower.Location = New System.Drawing.Point(8, 184)
        Me.lblpPower.Name = "lblpPower"
        Me.lblpPower.Size = New System.Drawing.Size(39, 16)
        Me.lblpPower.TabIndex = 6
        Me.lblpPower.Text = "Power:"
        '
        'lblpStrength
        '
        Me.lblpStrength.AutoSize = True
        Me.lblpStrength.Location = New System.Drawing.Point(8, 208)
        Me.lblpStrength.Name = "lblpStrength"
        Me.lblpStrength.Size = New System.Drawing.Size(50, 16)
        Me.lblpStrength.TabIndex = 5
        Me.lblpStrength.Text = "Strength:"
        '
        'lblpMP
        '
        Me.lblpMP.AutoSize = True
        Me.lblpMP.Location = New System.Drawing.Point(8, 112)
        Me.lblpMP.Name = "lblpMP"
        Me.lblpMP.Size = New System.Drawing.Size(24, 16)
        Me.lblpMP.TabIndex = 4
        Me.lblpMP.Text = "MP:"
        '
        'lblpHP
        '
        Me.lblpHP.AutoSize = True
        Me.lblpHP.Location = New System.Drawing.Point(8, 88)
        Me.lblpHP.Name = "lblpHP"
        Me.lblpHP.Size = New System.Drawing.Size(23, 16)
        Me.lblpHP.TabIndex = 3
        Me.lblpHP.Text = "HP:"
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(8, 16)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(38, 16)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "Name:"
        '
        'lstMonsters
        '
        Me.lstMonsters.BackColor = System.Drawing.Color.Linen
        Me.lstMonsters.Location = New System.Drawing.Point(8, 72)
        Me.lstMonsters.Name = "lstMonsters"
        Me.lstMonsters.Size = New System.Drawing.Size(168, 251)
        Me.lstMonsters.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TabControl1)
        Me.GroupBox1.Location = New System.Drawing.Point(400, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(384, 456)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.Skills)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(8, 16)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(368, 432)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 6
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox9)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(360, 403)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Basic Information"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.txtExp)
        Me.GroupBox9.Controls.Add(Me.Label10)
        Me.GroupBox9.Controls.Add(Me.btnSaveMessages)
        Me.GroupBox9.Controls.Add(Me.chkFleeable)
        Me.GroupBox9.Controls.Add(Me.txtDeathMessage)
        Me.GroupBox9.Controls.Add(Me.Label8)
        Me.GroupBox9.Controls.Add(Me.txtAttackMessage)
        Me.GroupBox9.Controls.Add(Me.Label7)
        Me.GroupBox9.Controls.Add(Me.lnkAgility)
        Me.GroupBox9.Controls.Add(Me.lnkPower)
        Me.GroupBox9.Controls.Add(Me.lnkStrength)
        Me.GroupBox9.Controls.Add(Me.lnkMP)
        Me.GroupBox9.Controls.Add(Me.lnkHP)
        Me.GroupBox9.Controls.Add(Me.Label5)
        Me.GroupBox9.Controls.Add(Me.Label4)
        Me.GroupBox9.Controls.Add(Me.Label3)
        Me.GroupBox9.Controls.Add(Me.Label2)
        Me.GroupBox9.Controls.Add(Me.Label1)
        Me.GroupBox9.Controls.Add(Me.lnkDefense)
        Me.GroupBox9.Controls.Add(Me.Label6)
        Me.GroupBox9.Location = New System.Drawing.Point(8, 240)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(344, 160)
        Me.GroupBox9.TabIndex = 7
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Stats"
        '
        'btnSaveMessages
        '
        Me.btnSaveMessages.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveMessages.Location = New System.Drawing.Point(184, 104)
        Me.btnSaveMessages.Name = "btnSaveMessages"
        Me.btnSaveMessages.Size = New System.Drawing.Size(152, 24)
        Me.btnSaveMessages.TabIndex = 21
        Me.btnSaveMessages.Text = "Store Messages"
        '
        'chkFleeable
        '
        Me.chkFleeable.Checked = True
        Me.chkFleeable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFleeable.Location = New System.Drawing.Point(112, 8)
        Me.chkFleeable.Name = "chkFleeable"
        Me.chkFleeable.Size = New System.Drawing.Size(104, 16)
        Me.chkFleeable.TabIndex = 20
        Me.chkFleeable.Text = "Player Can Flee"
        '
        'txtDeathMessage
        '
        Me.txtDeathMessage.Location = New System.Drawing.Point(184, 72)
        Me.txtDeathMessage.Multiline = False
        Me.txtDeathMessage.Name = "txtDeathMessage"
        Me.txtDeathMessage.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.txtDeathMessage.Size = New System.Drawing.Size(152, 24)
        Me.txtDeathMessage.TabIndex = 18
        Me.txtDeathMessage.Text = " dies."
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(216, 56)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(83, 16)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Death Message"
        '
        'txtAttackMessage
        '
        Me.txtAttackMessage.Location = New System.Drawing.Point(184, 24)
        Me.txtAttackMessage.Multiline = False
        Me.txtAttackMessage.Name = "txtAttackMessage"
        Me.txtAttackMessage.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.txtAttackMessage.Size = New System.Drawing.Size(152, 24)
        Me.txtAttackMessage.TabIndex = 16
        Me.txtAttackMessage.Text = " attacks you!"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(216, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(85, 16)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Attack Message"
        '
        'lnkAgility
        '
        Me.lnkAgility.AutoSize = True
        Me.lnkAgility.Location = New System.Drawing.Point(96, 64)
        Me.lnkAgility.Name = "lnkAgility"
        Me.lnkAgility.Size = New System.Drawing.Size(10, 16)
        Me.lnkAgility.TabIndex = 14
        Me.lnkAgility.TabStop = True
        Me.lnkAgility.Text = "3"
        '
        'lnkPower
        '
        Me.lnkPower.AutoSize = True
        Me.lnkPower.Location = New System.Drawing.Point(96, 112)
        Me.lnkPower.Name = "lnkPower"
        Me.lnkPower.Size = New System.Drawing.Size(10, 16)
        Me.lnkPower.TabIndex = 13
        Me.lnkPower.TabStop = True
        Me.lnkPower.Text = "3"
        '
        'lnkStrength
        '
        Me.lnkStrength.AutoSize = True
        Me.lnkStrength.Location = New System.Drawing.Point(96, 136)
        Me.lnkStrength.Name = "lnkStrength"
        Me.lnkStrength.Size = New System.Drawing.Size(10, 16)
        Me.lnkStrength.TabIndex = 12
        Me.lnkStrength.TabStop = True
        Me.lnkStrength.Text = "2"
        '
        'lnkMP
        '
        Me.lnkMP.AutoSize = True
        Me.lnkMP.Location = New System.Drawing.Point(96, 40)
        Me.lnkMP.Name = "lnkMP"
        Me.lnkMP.Size = New System.Drawing.Size(10, 16)
        Me.lnkMP.TabIndex = 11
        Me.lnkMP.TabStop = True
        Me.lnkMP.Text = "6"
        '
        'lnkHP
        '
        Me.lnkHP.AutoSize = True
        Me.lnkHP.Location = New System.Drawing.Point(96, 16)
        Me.lnkHP.Name = "lnkHP"
        Me.lnkHP.Size = New System.Drawing.Size(10, 16)
        Me.lnkHP.TabIndex = 10
        Me.lnkHP.TabStop = True
        Me.lnkHP.Text = "8"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 112)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(39, 16)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Power:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 16)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Agility:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 16)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Mana Points:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 136)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 16)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Strength:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 16)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Health Points:"
        '
        'lnkDefense
        '
        Me.lnkDefense.AutoSize = True
        Me.lnkDefense.Location = New System.Drawing.Point(96, 88)
        Me.lnkDefense.Name = "lnkDefense"
        Me.lnkDefense.Size = New System.Drawing.Size(10, 16)
        Me.lnkDefense.TabIndex = 12
        Me.lnkDefense.TabStop = True
        Me.lnkDefense.Text = "2"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 88)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 16)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Defense:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtName)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.GroupBox8)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.GroupBox7)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(344, 232)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Description"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(184, 32)
        Me.txtName.Multiline = False
        Me.txtName.Name = "txtName"
        Me.txtName.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.txtName.Size = New System.Drawing.Size(152, 24)
        Me.txtName.TabIndex = 18
        Me.txtName.Text = "MonsterName"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(216, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(78, 16)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Monster Name"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.txtDescription)
        Me.GroupBox8.Location = New System.Drawing.Point(8, 120)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(328, 104)
        Me.GroupBox8.TabIndex = 10
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Description of Monster"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(8, 16)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(312, 80)
        Me.txtDescription.TabIndex = 0
        Me.txtDescription.Text = ""
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.comGenders)
        Me.GroupBox3.Location = New System.Drawing.Point(184, 64)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(152, 48)
        Me.GroupBox3.TabIndex = 9
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Gender"
        '
        'comGenders
        '
        Me.comGenders.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comGenders.Items.AddRange(New Object() {"Male", "Female", "Animal"})
        Me.comGenders.Location = New System.Drawing.Point(8, 16)
        Me.comGenders.MaxDropDownItems = 99
        Me.comGenders.Name = "comGenders"
        Me.comGenders.Size = New System.Drawing.Size(136, 21)
        Me.comGenders.TabIndex = 0
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.btnRacesRemove)
        Me.GroupBox7.Controls.Add(Me.btnRacesNew)
        Me.GroupBox7.Controls.Add(Me.comRaces)
        Me.GroupBox7.Location = New System.Drawing.Point(8, 16)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(168, 80)
        Me.GroupBox7.TabIndex = 8
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Races"
        '
        'btnRacesRemove
        '
        Me.btnRacesRemove.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRacesRemove.Location = New System.Drawing.Point(88, 48)
        Me.btnRacesRemove.Name = "btnRacesRemove"
        Me.btnRacesRemove.Size = New System.Drawing.Size(64, 23)
        Me.btnRacesRemove.TabIndex = 2
        Me.btnRacesRemove.Text = "Remove"
        '
        'btnRacesNew
        '
        Me.btnRacesNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRacesNew.Location = New System.Drawing.Point(8, 48)
        Me.btnRacesNew.Name = "btnRacesNew"
        Me.btnRacesNew.Size = New System.Drawing.Size(64, 23)
        Me.btnRacesNew.TabIndex = 1
        Me.btnRacesNew.Text = "New"
        '
        'comRaces
        '
        Me.comRaces.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comRaces.Location = New System.Drawing.Point(8, 16)
        Me.comRaces.MaxDropDownItems = 99
        Me.comRaces.Name = "comRaces"
        Me.comRaces.Size = New System.Drawing.Size(149, 21)
        Me.comRaces.TabIndex = 0
        '
        'Skills
        '
        Me.Skills.Controls.Add(Me.GroupBox14)
        Me.Skills.Controls.Add(Me.btnSkillEditor)
        Me.Skills.Controls.Add(Me.btnRemoveSkill)
        Me.Skills.Controls.Add(Me.btnAddSkill)
        Me.Skills.Controls.Add(Me.lstMonsterSkills)
        Me.Skills.Controls.Add(Me.GroupBox10)
        Me.Skills.Location = New System.Drawing.Point(4, 25)
        Me.Skills.Name = "Skills"
        Me.Skills.Size = New System.Drawing.Size(360, 403)
        Me.Skills.TabIndex = 1
        Me.Skills.Text = "Skills"
        '
        'GroupBox14
        '
        Me.GroupBox14.Location = New System.Drawing.Point(248, 296)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(104, 96)
        Me.GroupBox14.TabIndex = 5
        Me.GroupBox14.TabStop = False
        '
        'btnSkillEditor
        '
        Me.btnSkillEditor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSkillEditor.Location = New System.Drawing.Point(152, 360)
        Me.btnSkillEditor.Name = "btnSkillEditor"
        Me.btnSkillEditor.Size = New System.Drawing.Size(88, 32)
        Me.btnSkillEditor.TabIndex = 4
        Me.btnSkillEditor.Text = "Start Skill Designer"
        '
        'btnRemoveSkill
        '
        Me.btnRemoveSkill.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemoveSkill.Location = New System.Drawing.Point(152, 328)
        Me.btnRemoveSkill.Name = "btnRemoveSkill"
        Me.btnRemoveSkill.Size = New System.Drawing.Size(88, 23)
        Me.btnRemoveSkill.TabIndex = 3
        Me.btnRemoveSkill.Text = "Remove Skill"
        '
        'btnAddSkill
        '
        Me.btnAddSkill.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddSkill.Location = New System.Drawing.Point(152, 296)
        Me.btnAddSkill.Name = "btnAddSkill"
        Me.btnAddSkill.Size = New System.Drawing.Size(88, 23)
        Me.btnAddSkill.TabIndex = 2
        Me.btnAddSkill.Text = "Add Skill"
        '
        'lstMonsterSkills
        '
        Me.lstMonsterSkills.Location = New System.Drawing.Point(8, 296)
        Me.lstMonsterSkills.Name = "lstMonsterSkills"
        Me.lstMonsterSkills.Size = New System.Drawing.Size(136, 95)
        Me.lstMonsterSkills.TabIndex = 1
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.GroupBox13)
        Me.GroupBox10.Controls.Add(Me.GroupBox12)
        Me.GroupBox10.Controls.Add(Me.txtSkillDescription)
        Me.GroupBox10.Controls.Add(Me.lstSkills)
        Me.GroupBox10.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(344, 280)
        Me.GroupBox10.TabIndex = 0
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Available Skills"
        '
        'GroupBox13
        '
        Me.GroupBox13.Location = New System.Drawing.Point(168, 72)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(168, 120)
        Me.GroupBox13.TabIndex = 3
        Me.GroupBox13.TabStop = False
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.comCategories)
        Me.GroupBox12.Location = New System.Drawing.Point(168, 16)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(168, 48)
        Me.GroupBox12.TabIndex = 2
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Categories"
        '
        'comCategories
        '
        Me.comCategories.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comCategories.Location = New System.Drawing.Point(8, 16)
        Me.comCategories.Name = "comCategories"
        Me.comCategories.Size = New System.Drawing.Size(152, 21)
        Me.comCategories.TabIndex = 0
        '
        'txtSkillDescription
        '
        Me.txtSkillDescription.Location = New System.Drawing.Point(168, 200)
        Me.txtSkillDescription.Name = "txtSkillDescription"
        Me.txtSkillDescription.ReadOnly = True
        Me.txtSkillDescription.Size = New System.Drawing.Size(168, 72)
        Me.txtSkillDescription.TabIndex = 1
        Me.txtSkillDescription.Text = ""
        '
        'lstSkills
        '
        Me.lstSkills.Location = New System.Drawing.Point(3, 16)
        Me.lstSkills.Name = "lstSkills"
        Me.lstSkills.Size = New System.Drawing.Size(157, 251)
        Me.lstSkills.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox15)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(360, 403)
        Me.TabPage2.TabIndex = 2
        Me.TabPage2.Text = "Triggered Events"
        '
        'GroupBox15
        '
        Me.GroupBox15.Enabled = False
        Me.GroupBox15.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(344, 392)
        Me.GroupBox15.TabIndex = 0
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Triggered Events"
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuNew, Me.MenuItem3, Me.mnuSaveMonster, Me.mnuLoadMonster, Me.MenuItem6, Me.mnuCloseEditor})
        Me.MenuItem1.Text = "File"
        '
        'mnuNew
        '
        Me.mnuNew.Index = 0
        Me.mnuNew.Text = "New"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.Text = "-"
        '
        'mnuSaveMonster
        '
        Me.mnuSaveMonster.Index = 2
        Me.mnuSaveMonster.Text = "Save Monster"
        '
        'mnuLoadMonster
        '
        Me.mnuLoadMonster.Index = 3
        Me.mnuLoadMonster.Text = "Load Monster"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 4
        Me.MenuItem6.Text = "-"
        '
        'mnuCloseEditor
        '
        Me.mnuCloseEditor.Index = 5
        Me.mnuCloseEditor.Text = "Close Editor"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(184, 136)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(64, 16)
        Me.Label10.TabIndex = 22
        Me.Label10.Text = "Experiance:"
        '
        'txtExp
        '
        Me.txtExp.Location = New System.Drawing.Point(256, 136)
        Me.txtExp.Multiline = False
        Me.txtExp.Name = "txtExp"
        Me.txtExp.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.txtExp.Size = New System.Drawing.Size(40, 16)
        Me.txtExp.TabIndex = 23
        Me.txtExp.Text = "15"
        '
        'lblExp
        '
        Me.lblExp.AutoSize = True
        Me.lblExp.Location = New System.Drawing.Point(8, 224)
        Me.lblExp.Name = "lblExp"
        Me.lblExp.Size = New System.Drawing.Size(64, 16)
        Me.lblExp.TabIndex = 25
        Me.lblExp.Text = "Experiance:"
        '
        'frmMonsterEditor
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(792, 472)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.Name = "frmMonsterEditor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Monster Editor"
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.Skills.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
