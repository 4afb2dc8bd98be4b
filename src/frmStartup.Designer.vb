<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStartup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lstPlayers As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblname As System.Windows.Forms.Label
    Friend WithEvents lblHealth As System.Windows.Forms.Label
    Friend WithEvents lblMana As System.Windows.Forms.Label
    Friend WithEvents btnCreate As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnLoad As System.Windows.Forms.Button
    Friend WithEvents lblAgility As System.Windows.Forms.Label
    Friend WithEvents lblDefense As System.Windows.Forms.Label
    Friend WithEvents lblPower As System.Windows.Forms.Label
    Friend WithEvents lblLocation As System.Windows.Forms.Label
    Friend WithEvents lblGold As System.Windows.Forms.Label
    Friend WithEvents btnCustom As System.Windows.Forms.Button
    Friend WithEvents comGender As System.Windows.Forms.ComboBox


    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lstPlayers = New System.Windows.Forms.ListBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblGold = New System.Windows.Forms.Label
        Me.lblLocation = New System.Windows.Forms.Label
        Me.lblAgility = New System.Windows.Forms.Label
        Me.lblPower = New System.Windows.Forms.Label
        Me.lblDefense = New System.Windows.Forms.Label
        Me.lblMana = New System.Windows.Forms.Label
        Me.lblHealth = New System.Windows.Forms.Label
        Me.lblname = New System.Windows.Forms.Label
        Me.comGender = New System.Windows.Forms.ComboBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.btnLoad = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnCreate = New System.Windows.Forms.Button
        Me.btnCustom = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lstPlayers)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(256, 352)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Available Players"
        '
        'lstPlayers
        '
        Me.lstPlayers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstPlayers.Location = New System.Drawing.Point(3, 16)
        Me.lstPlayers.Name = "lstPlayers"
        Me.lstPlayers.Size = New System.Drawing.Size(250, 329)
        Me.lstPlayers.Sorted = True
        Me.lstPlayers.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblGold)
        Me.GroupBox2.Controls.Add(Me.lblLocation)
        Me.GroupBox2.Controls.Add(Me.lblAgility)
        Me.GroupBox2.Controls.Add(Me.lblPower)
        Me.GroupBox2.Controls.Add(Me.lblDefense)
        Me.GroupBox2.Controls.Add(Me.lblMana)
        Me.GroupBox2.Controls.Add(Me.lblHealth)
        Me.GroupBox2.Controls.Add(Me.lblname)
        Me.GroupBox2.Controls.Add(Me.comGender)
        Me.GroupBox2.Location = New System.Drawing.Point(256, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(272, 256)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Player Stats"
        '
        'lblGold
        '
        Me.lblGold.AutoSize = True
        Me.lblGold.Location = New System.Drawing.Point(8, 32)
        Me.lblGold.Name = "lblGold"
        Me.lblGold.Size = New System.Drawing.Size(31, 16)
        Me.lblGold.TabIndex = 8
        Me.lblGold.Text = "Gold:"
        '
        'lblLocation
        '
        Me.lblLocation.AutoSize = True
        Me.lblLocation.Location = New System.Drawing.Point(8, 128)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(91, 16)
        Me.lblLocation.TabIndex = 7
        Me.lblLocation.Text = "Current Location:"
        '
        'lblAgility
        '
        Me.lblAgility.AutoSize = True
        Me.lblAgility.Location = New System.Drawing.Point(8, 96)
        Me.lblAgility.Name = "lblAgility"
        Me.lblAgility.Size = New System.Drawing.Size(38, 16)
        Me.lblAgility.TabIndex = 6
        Me.lblAgility.Text = "Agility:"
        '
        'lblPower
        '
        Me.lblPower.AutoSize = True
        Me.lblPower.Location = New System.Drawing.Point(8, 80)
        Me.lblPower.Name = "lblPower"
        Me.lblPower.Size = New System.Drawing.Size(39, 16)
        Me.lblPower.TabIndex = 5
        Me.lblPower.Text = "Power:"
        '
        'lblDefense
        '
        Me.lblDefense.AutoSize = True
        Me.lblDefense.Location = New System.Drawing.Point(8, 112)
        Me.lblDefense.Name = "lblDefense"
        Me.lblDefense.Size = New System.Drawing.Size(50, 16)
        Me.lblDefense.TabIndex = 4
        Me.lblDefense.Text = "Defense:"
        '
        'lblMana
        '
        Me.lblMana.AutoSize = True
        Me.lblMana.Location = New System.Drawing.Point(8, 64)
        Me.lblMana.Name = "lblMana"
        Me.lblMana.Size = New System.Drawing.Size(36, 16)
        Me.lblMana.TabIndex = 2
        Me.lblMana.Text = "Mana:"
        '
        'lblHealth
        '
        Me.lblHealth.AutoSize = True
        Me.lblHealth.Location = New System.Drawing.Point(8, 48)
        Me.lblHealth.Name = "lblHealth"
        Me.lblHealth.Size = New System.Drawing.Size(40, 16)
        Me.lblHealth.TabIndex = 1
        Me.lblHealth.Text = "Health:"
        '
        'lblname
        '
        Me.lblname.AutoSize = True
        Me.lblname.Location = New System.Drawing.Point(8, 16)
        Me.lblname.Name = "lblname"
        Me.lblname.Size = New System.Drawing.Size(38, 16)
        Me.lblname.TabIndex = 0
        Me.lblname.Text = "Name:"
        '
        'comGender
        '
        Me.comGender.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comGender.Items.AddRange(New Object() {"Male", "Female"})
        Me.comGender.Location = New System.Drawing.Point(8, 144)
        Me.comGender.Name = "comGender"
        Me.comGender.Size = New System.Drawing.Size(64, 21)
        Me.comGender.TabIndex = 3
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btnLoad)
        Me.GroupBox3.Controls.Add(Me.btnDelete)
        Me.GroupBox3.Controls.Add(Me.btnCreate)
        Me.GroupBox3.Controls.Add(Me.btnCustom)
        Me.GroupBox3.Location = New System.Drawing.Point(256, 264)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(272, 88)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Create A Player"
        '
        'btnLoad
        '
        Me.btnLoad.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLoad.Location = New System.Drawing.Point(16, 56)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Size = New System.Drawing.Size(104, 24)
        Me.btnLoad.TabIndex = 2
        Me.btnLoad.Text = "Load Player"
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelete.Location = New System.Drawing.Point(152, 16)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(104, 24)
        Me.btnDelete.TabIndex = 1
        Me.btnDelete.Text = "Delete Player"
        '
        'btnCreate
        '
        Me.btnCreate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCreate.Location = New System.Drawing.Point(16, 16)
        Me.btnCreate.Name = "btnCreate"
        Me.btnCreate.Size = New System.Drawing.Size(104, 24)
        Me.btnCreate.TabIndex = 0
        Me.btnCreate.Text = "Create A Player"
        '
        'btnCustom
        '
        Me.btnCustom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCustom.Location = New System.Drawing.Point(152, 56)
        Me.btnCustom.Name = "btnCustom"
        Me.btnCustom.Size = New System.Drawing.Size(104, 24)
        Me.btnCustom.TabIndex = 3
        Me.btnCustom.Text = "Custom"
        '
        'frmStartup
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(530, 354)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmStartup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Startup"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
