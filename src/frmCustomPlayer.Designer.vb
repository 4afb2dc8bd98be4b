<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomPlayer
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblGold As System.Windows.Forms.Label
    Friend WithEvents lblLocation As System.Windows.Forms.Label
    Friend WithEvents lblAgility As System.Windows.Forms.Label
    Friend WithEvents lblPower As System.Windows.Forms.Label
    Friend WithEvents lblDefense As System.Windows.Forms.Label
    Friend WithEvents lblMana As System.Windows.Forms.Label
    Friend WithEvents lblHealth As System.Windows.Forms.Label
    Friend WithEvents lblname As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents comWorlds As System.Windows.Forms.ComboBox
    Friend WithEvents comRooms As System.Windows.Forms.ComboBox
    Friend WithEvents btnLoad As System.Windows.Forms.Button
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents txtHealth As System.Windows.Forms.TextBox
    Friend WithEvents txtGold As System.Windows.Forms.TextBox
    Friend WithEvents txtPower As System.Windows.Forms.TextBox
    Friend WithEvents txtMana As System.Windows.Forms.TextBox
    Friend WithEvents txtAgility As System.Windows.Forms.TextBox
    Friend WithEvents txtDefense As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtMaxMana As System.Windows.Forms.TextBox
    Friend WithEvents txtMaxHealth As System.Windows.Forms.TextBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.comWorlds = New System.Windows.Forms.ComboBox
        Me.comRooms = New System.Windows.Forms.ComboBox
        Me.txtName = New System.Windows.Forms.TextBox
        Me.txtDefense = New System.Windows.Forms.TextBox
        Me.txtAgility = New System.Windows.Forms.TextBox
        Me.txtMana = New System.Windows.Forms.TextBox
        Me.txtPower = New System.Windows.Forms.TextBox
        Me.txtGold = New System.Windows.Forms.TextBox
        Me.txtHealth = New System.Windows.Forms.TextBox
        Me.lblGold = New System.Windows.Forms.Label
        Me.lblLocation = New System.Windows.Forms.Label
        Me.lblAgility = New System.Windows.Forms.Label
        Me.lblPower = New System.Windows.Forms.Label
        Me.lblDefense = New System.Windows.Forms.Label
        Me.lblMana = New System.Windows.Forms.Label
        Me.lblHealth = New System.Windows.Forms.Label
        Me.lblname = New System.Windows.Forms.Label
        Me.btnLoad = New System.Windows.Forms.Button
        Me.btnBack = New System.Windows.Forms.Button
        Me.txtMaxMana = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtMaxHealth = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtMaxHealth)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtMaxMana)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.comWorlds)
        Me.GroupBox2.Controls.Add(Me.comRooms)
        Me.GroupBox2.Controls.Add(Me.txtName)
        Me.GroupBox2.Controls.Add(Me.txtDefense)
        Me.GroupBox2.Controls.Add(Me.txtAgility)
        Me.GroupBox2.Controls.Add(Me.txtMana)
        Me.GroupBox2.Controls.Add(Me.txtPower)
        Me.GroupBox2.Controls.Add(Me.txtGold)
        Me.GroupBox2.Controls.Add(Me.txtHealth)
        Me.GroupBox2.Controls.Add(Me.lblGold)
        Me.GroupBox2.Controls.Add(Me.lblLocation)
        Me.GroupBox2.Controls.Add(Me.lblAgility)
        Me.GroupBox2.Controls.Add(Me.lblPower)
        Me.GroupBox2.Controls.Add(Me.lblDefense)
        Me.GroupBox2.Controls.Add(Me.lblMana)
        Me.GroupBox2.Controls.Add(Me.lblHealth)
        Me.GroupBox2.Controls.Add(Me.lblname)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(272, 280)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Player Stats"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 224)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 16)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Current World:"
        '
        'comWorlds
        '
        Me.comWorlds.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comWorlds.Location = New System.Drawing.Point(104, 224)
        Me.comWorlds.Name = "comWorlds"
        Me.comWorlds.Size = New System.Drawing.Size(121, 21)
        Me.comWorlds.TabIndex = 9
        '
        'comRooms
        '
        Me.comRooms.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comRooms.Location = New System.Drawing.Point(104, 248)
        Me.comRooms.Name = "comRooms"
        Me.comRooms.Size = New System.Drawing.Size(121, 21)
        Me.comRooms.TabIndex = 10
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(104, 8)
        Me.txtName.Name = "txtName"
        Me.txtName.TabIndex = 0
        Me.txtName.Text = "Player"
        '
        'txtDefense
        '
        Me.txtDefense.Location = New System.Drawing.Point(104, 200)
        Me.txtDefense.Name = "txtDefense"
        Me.txtDefense.Size = New System.Drawing.Size(40, 20)
        Me.txtDefense.TabIndex = 8
        Me.txtDefense.Text = "5"
        '
        'txtAgility
        '
        Me.txtAgility.Location = New System.Drawing.Point(104, 176)
        Me.txtAgility.Name = "txtAgility"
        Me.txtAgility.Size = New System.Drawing.Size(40, 20)
        Me.txtAgility.TabIndex = 7
        Me.txtAgility.Text = "2"
        '
        'txtMana
        '
        Me.txtMana.Location = New System.Drawing.Point(104, 104)
        Me.txtMana.Name = "txtMana"
        Me.txtMana.Size = New System.Drawing.Size(40, 20)
        Me.txtMana.TabIndex = 4
        Me.txtMana.Text = "7"
        '
        'txtPower
        '
        Me.txtPower.Location = New System.Drawing.Point(104, 152)
        Me.txtPower.Name = "txtPower"
        Me.txtPower.Size = New System.Drawing.Size(40, 20)
        Me.txtPower.TabIndex = 6
        Me.txtPower.Text = "3"
        '
        'txtGold
        '
        Me.txtGold.Location = New System.Drawing.Point(104, 32)
        Me.txtGold.Name = "txtGold"
        Me.txtGold.Size = New System.Drawing.Size(40, 20)
        Me.txtGold.TabIndex = 1
        Me.txtGold.Text = "50"
        '
        'txtHealth
        '
        Me.txtHealth.Location = New System.Drawing.Point(104, 56)
        Me.txtHealth.Name = "txtHealth"
        Me.txtHealth.Size = New System.Drawing.Size(40, 20)
        Me.txtHealth.TabIndex = 2
        Me.txtHealth.Text = "15"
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
        Me.lblLocation.Location = New System.Drawing.Point(8, 248)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(91, 16)
        Me.lblLocation.TabIndex = 7
        Me.lblLocation.Text = "Current Location:"
        '
        'lblAgility
        '
        Me.lblAgility.AutoSize = True
        Me.lblAgility.Location = New System.Drawing.Point(8, 176)
        Me.lblAgility.Name = "lblAgility"
        Me.lblAgility.Size = New System.Drawing.Size(38, 16)
        Me.lblAgility.TabIndex = 6
        Me.lblAgility.Text = "Agility:"
        '
        'lblPower
        '
        Me.lblPower.AutoSize = True
        Me.lblPower.Location = New System.Drawing.Point(8, 152)
        Me.lblPower.Name = "lblPower"
        Me.lblPower.Size = New System.Drawing.Size(39, 16)
        Me.lblPower.TabIndex = 5
        Me.lblPower.Text = "Power:"
        '
        'lblDefense
        '
        Me.lblDefense.AutoSize = True
        Me.lblDefense.Location = New System.Drawing.Point(8, 200)
        Me.lblDefense.Name = "lblDefense"
        Me.lblDefense.Size = New System.Drawing.Size(50, 16)
        Me.lblDefense.TabIndex = 4
        Me.lblDefense.Text = "Defense:"
        '
        'lblMana
        '
        Me.lblMana.AutoSize = True
        Me.lblMana.Location = New System.Drawing.Point(8, 104)
        Me.lblMana.Name = "lblMana"
        Me.lblMana.Size = New System.Drawing.Size(36, 16)
        Me.lblMana.TabIndex = 2
        Me.lblMana.Text = "Mana:"
        '
        'lblHealth
        '
        Me.lblHealth.AutoSize = True
        Me.lblHealth.Location = New System.Drawing.Point(8, 56)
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
        'btnLoad
        '
        Me.btnLoad.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLoad.Location = New System.Drawing.Point(8, 288)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Size = New System.Drawing.Size(96, 23)
        Me.btnLoad.TabIndex = 11
        Me.btnLoad.Text = "Load Player"
        '
        'btnBack
        '
        Me.btnBack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBack.Location = New System.Drawing.Point(184, 288)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(96, 23)
        Me.btnBack.TabIndex = 12
        Me.btnBack.Text = "Back"
        '
        'txtMaxMana
        '
        Me.txtMaxMana.Location = New System.Drawing.Point(104, 128)
        Me.txtMaxMana.Name = "txtMaxMana"
        Me.txtMaxMana.Size = New System.Drawing.Size(40, 20)
        Me.txtMaxMana.TabIndex = 5
        Me.txtMaxMana.Text = "7"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 128)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 16)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Max Mana:"
        '
        'txtMaxHealth
        '
        Me.txtMaxHealth.Location = New System.Drawing.Point(104, 80)
        Me.txtMaxHealth.Name = "txtMaxHealth"
        Me.txtMaxHealth.Size = New System.Drawing.Size(40, 20)
        Me.txtMaxHealth.TabIndex = 3
        Me.txtMaxHealth.Text = "15"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 16)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "Max Health:"
        '
        'frmCustomPlayer
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(288, 316)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.btnLoad)
        Me.Controls.Add(Me.GroupBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmCustomPlayer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Custom Player"
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
