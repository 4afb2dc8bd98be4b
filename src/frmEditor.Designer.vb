Partial Class frmEditor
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
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents mnuMain As System.Windows.Forms.MainMenu
    Friend WithEvents mnuProjects As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDocumentation As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.MenuItem
    Friend WithEvents lstProjects As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents mnuProjectNew As System.Windows.Forms.MenuItem
    Friend WithEvents mnuProjectLoad As System.Windows.Forms.MenuItem
    Friend WithEvents mnuProjectDelete As System.Windows.Forms.MenuItem
    Friend WithEvents mnuProjectSave As System.Windows.Forms.MenuItem
    Friend WithEvents mnuProjectExit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEditors As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents statsProject As System.Windows.Forms.StatusBarPanel
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtAuthor As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtVersion As System.Windows.Forms.TextBox
    Friend WithEvents mnuRoomEditor As System.Windows.Forms.MenuItem
    Friend WithEvents mnuItemEditor As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNPCEditor As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMonsterEditor As System.Windows.Forms.MenuItem
    Friend WithEvents lblStartingRoom As System.Windows.Forms.Label
    Friend WithEvents txtAboutProject As System.Windows.Forms.RichTextBox
    Friend WithEvents txtStory As System.Windows.Forms.RichTextBox
    Friend WithEvents grpProjectInformation As System.Windows.Forms.GroupBox
    Friend WithEvents grpAbout As System.Windows.Forms.GroupBox
    Friend WithEvents mnuPublish As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTest As System.Windows.Forms.MenuItem
    Friend WithEvents txtInvalidDirection As System.Windows.Forms.RichTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkGUIController As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtNPCDescription As System.Windows.Forms.RichTextBox
    Friend WithEvents mnuSkillDesigner As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents chkDosStyle As System.Windows.Forms.CheckBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        Me.statsProject = New System.Windows.Forms.StatusBarPanel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lstProjects = New System.Windows.Forms.ListBox
        Me.mnuMain = New System.Windows.Forms.MainMenu
        Me.mnuProjects = New System.Windows.Forms.MenuItem
        Me.mnuProjectNew = New System.Windows.Forms.MenuItem
        Me.mnuProjectDelete = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.mnuProjectLoad = New System.Windows.Forms.MenuItem
        Me.mnuProjectSave = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.mnuTest = New System.Windows.Forms.MenuItem
        Me.mnuPublish = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mnuProjectExit = New System.Windows.Forms.MenuItem
        Me.mnuEditors = New System.Windows.Forms.MenuItem
        Me.mnuRoomEditor = New System.Windows.Forms.MenuItem
        Me.mnuItemEditor = New System.Windows.Forms.MenuItem
        Me.mnuNPCEditor = New System.Windows.Forms.MenuItem
        Me.mnuMonsterEditor = New System.Windows.Forms.MenuItem
        Me.mnuSkillDesigner = New System.Windows.Forms.MenuItem
        Me.mnuHelp = New System.Windows.Forms.MenuItem
        Me.mnuDocumentation = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.mnuAbout = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.grpProjectInformation = New System.Windows.Forms.GroupBox
        Me.lblStartingRoom = New System.Windows.Forms.Label
        Me.txtVersion = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtAuthor = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.txtStory = New System.Windows.Forms.RichTextBox
        Me.grpAbout = New System.Windows.Forms.GroupBox
        Me.txtAboutProject = New System.Windows.Forms.RichTextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.chkDosStyle = New System.Windows.Forms.CheckBox
        Me.txtNPCDescription = New System.Windows.Forms.RichTextBox
        Me.txtInvalidDirection = New System.Windows.Forms.RichTextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.chkGUIController = New System.Windows.Forms.CheckBox
        CType(Me.statsProject, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.grpProjectInformation.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.grpAbout.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 519)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.statsProject})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(792, 22)
        Me.StatusBar1.SizingGrip = False
        Me.StatusBar1.TabIndex = 1
        Me.StatusBar1.Text = "StatusBar1"
        '
        'statsProject
        '
        Me.statsProject.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.statsProject.Text = "No Project Loaded"
        Me.statsProject.Width = 792
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lstProjects)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(304, 519)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Available Projects"
        '
        'lstProjects
        '
        Me.lstProjects.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstProjects.Location = New System.Drawing.Point(3, 16)
        Me.lstProjects.Name = "lstProjects"
        Me.lstProjects.Size = New System.Drawing.Size(298, 498)
        Me.lstProjects.TabIndex = 0
        '
        'mnuMain
        '
        Me.mnuMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuProjects, Me.mnuEditors, Me.mnuHelp, Me.MenuItem3})
        '
        'mnuProjects
        '
        Me.mnuProjects.Index = 0
        Me.mnuProjects.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuProjectNew, Me.mnuProjectDelete, Me.MenuItem4, Me.mnuProjectLoad, Me.mnuProjectSave, Me.MenuItem7, Me.mnuTest, Me.mnuPublish, Me.MenuItem2, Me.mnuProjectExit})
        Me.mnuProjects.Text = "Projects"
        '
        'mnuProjectNew
        '
        Me.mnuProjectNew.Index = 0
        Me.mnuProjectNew.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.mnuProjectNew.Text = "New"
        '
        'mnuProjectDelete
        '
        Me.mnuProjectDelete.Index = 1
        Me.mnuProjectDelete.Text = "Delete"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 2
        Me.MenuItem4.Text = "-"
        '
        'mnuProjectLoad
        '
        Me.mnuProjectLoad.Index = 3
        Me.mnuProjectLoad.Shortcut = System.Windows.Forms.Shortcut.F2
        Me.mnuProjectLoad.Text = "Load"
        '
        'mnuProjectSave
        '
        Me.mnuProjectSave.Index = 4
        Me.mnuProjectSave.Shortcut = System.Windows.Forms.Shortcut.F5
        Me.mnuProjectSave.Text = "Save"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 5
        Me.MenuItem7.Text = "-"
        '
        'mnuTest
        '
        Me.mnuTest.Index = 6
        Me.mnuTest.Text = "Test Project"
        '
        'mnuPublish
        '
        Me.mnuPublish.Index = 7
        Me.mnuPublish.Text = "Publish Projects"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 8
        Me.MenuItem2.Text = "-"
        '
        'mnuProjectExit
        '
        Me.mnuProjectExit.Index = 9
        Me.mnuProjectExit.Shortcut = System.Windows.Forms.Shortcut.CtrlQ
        Me.mnuProjectExit.Text = "Exit"
        '
        'mnuEditors
        '
        Me.mnuEditors.Index = 1
        Me.mnuEditors.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuRoomEditor, Me.mnuItemEditor, Me.mnuNPCEditor, Me.mnuMonsterEditor, Me.mnuSkillDesigner})
        Me.mnuEditors.Text = "Editors"
        Me.mnuEditors.Visible = False
        '
        'mnuRoomEditor
        '
        Me.mnuRoomEditor.Index = 0
        Me.mnuRoomEditor.Shortcut = System.Windows.Forms.Shortcut.CtrlR
        Me.mnuRoomEditor.Text = "Room Editor"
        '
        'mnuItemEditor
        '
        Me.mnuItemEditor.Index = 1
        Me.mnuItemEditor.Shortcut = System.Windows.Forms.Shortcut.CtrlI
        Me.mnuItemEditor.Text = "Item Editor"
        '
        'mnuNPCEditor
        '
        Me.mnuNPCEditor.Index = 2
        Me.mnuNPCEditor.Text = "NPC Editor"
        '
        'mnuMonsterEditor
        '
        Me.mnuMonsterEditor.Index = 3
        Me.mnuMonsterEditor.Text = "Monster Editor"
        '
        'mnuSkillDesigner
        '
        Me.mnuSkillDesigner.Index = 4
        Me.mnuSkillDesigner.Text = "Skill Designer"
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 2
        Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuDocumentation, Me.MenuItem10, Me.mnuAbout})
        Me.mnuHelp.Text = "Help"
        '
        'mnuDocumentation
        '
        Me.mnuDocumentation.Index = 0
        Me.mnuDocumentation.Text = "Documentation"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 1
        Me.MenuItem10.Text = "-"
        '
        'mnuAbout
        '
        Me.mnuAbout.Index = 2
        Me.mnuAbout.Text = "About"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 3
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem5, Me.MenuItem6})
        Me.MenuItem3.Text = "Server"
        Me.MenuItem3.Visible = False
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 0
        Me.MenuItem5.Text = "Start Server"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 1
        Me.MenuItem6.Text = "Join Server"
        '
        'grpProjectInformation
        '
        Me.grpProjectInformation.Controls.Add(Me.lblStartingRoom)
        Me.grpProjectInformation.Controls.Add(Me.txtVersion)
        Me.grpProjectInformation.Controls.Add(Me.Label2)
        Me.grpProjectInformation.Controls.Add(Me.txtAuthor)
        Me.grpProjectInformation.Controls.Add(Me.Label1)
        Me.grpProjectInformation.Controls.Add(Me.GroupBox4)
        Me.grpProjectInformation.Controls.Add(Me.grpAbout)
        Me.grpProjectInformation.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpProjectInformation.Location = New System.Drawing.Point(312, 0)
        Me.grpProjectInformation.Name = "grpProjectInformation"
        Me.grpProjectInformation.Size = New System.Drawing.Size(488, 256)
        Me.grpProjectInformation.TabIndex = 3
        Me.grpProjectInformation.TabStop = False
        Me.grpProjectInformation.Text = "Project Information"
        '
        'lblStartingRoom
        '
        Me.lblStartingRoom.AutoSize = True
        Me.lblStartingRoom.Location = New System.Drawing.Point(8, 232)
        Me.lblStartingRoom.Name = "lblStartingRoom"
        Me.lblStartingRoom.Size = New System.Drawing.Size(80, 16)
        Me.lblStartingRoom.TabIndex = 6
        Me.lblStartingRoom.Text = "Starting Room:"
        '
        'txtVersion
        '
        Me.txtVersion.AutoSize = False
        Me.txtVersion.Location = New System.Drawing.Point(56, 192)
        Me.txtVersion.Name = "txtVersion"
        Me.txtVersion.Size = New System.Drawing.Size(48, 20)
        Me.txtVersion.TabIndex = 4
        Me.txtVersion.Text = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 192)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Version:"
        '
        'txtAuthor
        '
        Me.txtAuthor.AutoSize = False
        Me.txtAuthor.Location = New System.Drawing.Point(56, 152)
        Me.txtAuthor.Name = "txtAuthor"
        Me.txtAuthor.Size = New System.Drawing.Size(120, 20)
        Me.txtAuthor.TabIndex = 2
        Me.txtAuthor.Text = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 152)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Author:"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtStory)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 16)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(472, 112)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Startup Message"
        '
        'txtStory
        '
        Me.txtStory.Location = New System.Drawing.Point(8, 16)
        Me.txtStory.Name = "txtStory"
        Me.txtStory.Size = New System.Drawing.Size(456, 88)
        Me.txtStory.TabIndex = 0
        Me.txtStory.Text = ""
        '
        'grpAbout
        '
        Me.grpAbout.Controls.Add(Me.txtAboutProject)
        Me.grpAbout.Location = New System.Drawing.Point(192, 128)
        Me.grpAbout.Name = "grpAbout"
        Me.grpAbout.Size = New System.Drawing.Size(280, 100)
        Me.grpAbout.TabIndex = 5
        Me.grpAbout.TabStop = False
        Me.grpAbout.Text = "Project Credits && Help Information"
        '
        'txtAboutProject
        '
        Me.txtAboutProject.Location = New System.Drawing.Point(8, 16)
        Me.txtAboutProject.Name = "txtAboutProject"
        Me.txtAboutProject.Size = New System.Drawing.Size(264, 80)
        Me.txtAboutProject.TabIndex = 0
        Me.txtAboutProject.Text = ""
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkDosStyle)
        Me.GroupBox3.Controls.Add(Me.txtNPCDescription)
        Me.GroupBox3.Controls.Add(Me.txtInvalidDirection)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.chkGUIController)
        Me.GroupBox3.Location = New System.Drawing.Point(304, 264)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(488, 256)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Project Settings"
        '
        'chkDosStyle
        '
        Me.chkDosStyle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkDosStyle.Location = New System.Drawing.Point(8, 96)
        Me.chkDosStyle.Name = "chkDosStyle"
        Me.chkDosStyle.Size = New System.Drawing.Size(128, 24)
        Me.chkDosStyle.TabIndex = 5
        Me.chkDosStyle.Text = "Dos Style Window"
        '
        'txtNPCDescription
        '
        Me.txtNPCDescription.Location = New System.Drawing.Point(192, 64)
        Me.txtNPCDescription.Name = "txtNPCDescription"
        Me.txtNPCDescription.Size = New System.Drawing.Size(200, 24)
        Me.txtNPCDescription.TabIndex = 3
        Me.txtNPCDescription.Text = ""
        '
        'txtInvalidDirection
        '
        Me.txtInvalidDirection.Location = New System.Drawing.Point(192, 32)
        Me.txtInvalidDirection.Name = "txtInvalidDirection"
        Me.txtInvalidDirection.Size = New System.Drawing.Size(200, 24)
        Me.txtInvalidDirection.TabIndex = 1
        Me.txtInvalidDirection.Text = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(176, 16)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Default NPC Location Description:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(176, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Default Invalid Direction Message:"
        '
        'chkGUIController
        '
        Me.chkGUIController.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkGUIController.Location = New System.Drawing.Point(8, 16)
        Me.chkGUIController.Name = "chkGUIController"
        Me.chkGUIController.Size = New System.Drawing.Size(128, 24)
        Me.chkGUIController.TabIndex = 0
        Me.chkGUIController.Text = "Use GUI Controller"
        '
        'frmEditor
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(792, 541)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.grpProjectInformation)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.StatusBar1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Menu = Me.mnuMain
        Me.Name = "frmEditor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TBG Engine"
        CType(Me.statsProject, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.grpProjectInformation.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.grpAbout.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
