<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRuntime
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents grpConsole As System.Windows.Forms.GroupBox
    Friend WithEvents txtConsole As System.Windows.Forms.TextBox
    Friend WithEvents grpControl As System.Windows.Forms.GroupBox
    Friend WithEvents lblLocation As System.Windows.Forms.Label
    Friend WithEvents lblNPC As System.Windows.Forms.Label
    Friend WithEvents comNPC As System.Windows.Forms.ComboBox
    Friend WithEvents btnTalk As System.Windows.Forms.Button
    Friend WithEvents lblItems As System.Windows.Forms.Label
    Friend WithEvents comItems As System.Windows.Forms.ComboBox
    Friend WithEvents btnUse As System.Windows.Forms.Button
    Friend WithEvents txtCommand As System.Windows.Forms.TextBox
    Friend WithEvents timerBattle As System.Windows.Forms.Timer

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.grpConsole = New System.Windows.Forms.GroupBox
        Me.txtConsole = New System.Windows.Forms.TextBox
        Me.grpControl = New System.Windows.Forms.GroupBox
        Me.lblLocation = New System.Windows.Forms.Label
        Me.lblNPC = New System.Windows.Forms.Label
        Me.comNPC = New System.Windows.Forms.ComboBox
        Me.btnTalk = New System.Windows.Forms.Button
        Me.lblItems = New System.Windows.Forms.Label
        Me.comItems = New System.Windows.Forms.ComboBox
        Me.btnUse = New System.Windows.Forms.Button
        Me.txtCommand = New System.Windows.Forms.TextBox
        Me.timerBattle = New System.Windows.Forms.Timer(Me.components)
        Me.grpConsole.SuspendLayout()
        Me.grpControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpConsole
        '
        Me.grpConsole.Controls.Add(Me.txtConsole)
        Me.grpConsole.Location = New System.Drawing.Point(0, 0)
        Me.grpConsole.Name = "grpConsole"
        Me.grpConsole.Size = New System.Drawing.Size(584, 512)
        Me.grpConsole.TabIndex = 1
        Me.grpConsole.TabStop = False
        Me.grpConsole.Text = "Console"
        '
        'txtConsole
        '
        Me.txtConsole.BackColor = System.Drawing.Color.Black
        Me.txtConsole.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtConsole.ForeColor = System.Drawing.Color.Silver
        Me.txtConsole.Location = New System.Drawing.Point(3, 16)
        Me.txtConsole.Multiline = True
        Me.txtConsole.Name = "txtConsole"
        Me.txtConsole.ReadOnly = True
        Me.txtConsole.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtConsole.Size = New System.Drawing.Size(578, 493)
        Me.txtConsole.TabIndex = 2
        '
        'grpControl
        '
        Me.grpControl.Controls.Add(Me.lblLocation)
        Me.grpControl.Controls.Add(Me.lblNPC)
        Me.grpControl.Controls.Add(Me.comNPC)
        Me.grpControl.Controls.Add(Me.btnTalk)
        Me.grpControl.Controls.Add(Me.lblItems)
        Me.grpControl.Controls.Add(Me.comItems)
        Me.grpControl.Controls.Add(Me.btnUse)
        Me.grpControl.Location = New System.Drawing.Point(584, 0)
        Me.grpControl.Name = "grpControl"
        Me.grpControl.Size = New System.Drawing.Size(208, 512)
        Me.grpControl.TabIndex = 3
        Me.grpControl.TabStop = False
        Me.grpControl.Text = "GUI Controller"
        '
        'lblLocation
        '
        Me.lblLocation.Location = New System.Drawing.Point(8, 16)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(192, 32)
        Me.lblLocation.Text = "Current Location:"
        '
        'lblNPC
        '
        Me.lblNPC.Location = New System.Drawing.Point(8, 56)
        Me.lblNPC.Name = "lblNPC"
        Me.lblNPC.Size = New System.Drawing.Size(192, 16)
        Me.lblNPC.Text = "People here:"
        '
        'comNPC
        '
        Me.comNPC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comNPC.Location = New System.Drawing.Point(8, 72)
        Me.comNPC.Name = "comNPC"
        Me.comNPC.Size = New System.Drawing.Size(192, 21)
        Me.comNPC.TabIndex = 4
        '
        'btnTalk
        '
        Me.btnTalk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTalk.Location = New System.Drawing.Point(8, 100)
        Me.btnTalk.Name = "btnTalk"
        Me.btnTalk.Size = New System.Drawing.Size(104, 24)
        Me.btnTalk.TabIndex = 5
        Me.btnTalk.Text = "Talk"
        '
        'lblItems
        '
        Me.lblItems.Location = New System.Drawing.Point(8, 136)
        Me.lblItems.Name = "lblItems"
        Me.lblItems.Size = New System.Drawing.Size(192, 16)
        Me.lblItems.Text = "Your items:"
        '
        'comItems
        '
        Me.comItems.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comItems.Location = New System.Drawing.Point(8, 152)
        Me.comItems.Name = "comItems"
        Me.comItems.Size = New System.Drawing.Size(192, 21)
        Me.comItems.TabIndex = 6
        '
        'btnUse
        '
        Me.btnUse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUse.Location = New System.Drawing.Point(8, 180)
        Me.btnUse.Name = "btnUse"
        Me.btnUse.Size = New System.Drawing.Size(104, 24)
        Me.btnUse.TabIndex = 7
        Me.btnUse.Text = "Use"
        '
        'txtCommand
        '
        Me.txtCommand.Location = New System.Drawing.Point(4, 520)
        Me.txtCommand.Name = "txtCommand"
        Me.txtCommand.Size = New System.Drawing.Size(784, 20)
        Me.txtCommand.TabIndex = 0
        '
        'frmRuntime
        '
        Me.ClientSize = New System.Drawing.Size(792, 548)
        Me.Controls.Add(Me.txtCommand)
        Me.Controls.Add(Me.grpControl)
        Me.Controls.Add(Me.grpConsole)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmRuntime"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Runtime"
        Me.grpConsole.ResumeLayout(False)
        Me.grpControl.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
