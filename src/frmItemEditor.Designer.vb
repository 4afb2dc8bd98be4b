<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmItemEditor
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
    Friend WithEvents grpInformation As System.Windows.Forms.GroupBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblOnUsed As System.Windows.Forms.Label
    Friend WithEvents txtOnUsed As System.Windows.Forms.TextBox
    Friend WithEvents lblPurchase As System.Windows.Forms.Label
    Friend WithEvents txtPurchase As System.Windows.Forms.TextBox
    Friend WithEvents lblResell As System.Windows.Forms.Label
    Friend WithEvents txtResell As System.Windows.Forms.TextBox
    Friend WithEvents chkAddGold As System.Windows.Forms.CheckBox
    Friend WithEvents grpRequirements As System.Windows.Forms.GroupBox
    Friend WithEvents lblUseableLocation As System.Windows.Forms.Label
    Friend WithEvents comUseableLocation As System.Windows.Forms.ComboBox
    Friend WithEvents chkEquipable As System.Windows.Forms.CheckBox
    Friend WithEvents lblHands As System.Windows.Forms.Label
    Friend WithEvents comHands As System.Windows.Forms.ComboBox
    Friend WithEvents lblMaxUses As System.Windows.Forms.Label
    Friend WithEvents txtMaxUses As System.Windows.Forms.TextBox
    Friend WithEvents lblReqHealth As System.Windows.Forms.Label
    Friend WithEvents txtReqHealth As System.Windows.Forms.TextBox
    Friend WithEvents lblReqMana As System.Windows.Forms.Label
    Friend WithEvents txtReqMana As System.Windows.Forms.TextBox
    Friend WithEvents grpEffects As System.Windows.Forms.GroupBox
    Friend WithEvents lblEffectedObjects As System.Windows.Forms.Label
    Friend WithEvents comEffectedObjects As System.Windows.Forms.ComboBox
    Friend WithEvents lblEffectType As System.Windows.Forms.Label
    Friend WithEvents comEffectType As System.Windows.Forms.ComboBox
    Friend WithEvents chkInflict As System.Windows.Forms.CheckBox
    Friend WithEvents chkPowerAddToUser As System.Windows.Forms.CheckBox
    Friend WithEvents lblHealth As System.Windows.Forms.Label
    Friend WithEvents txtHealth As System.Windows.Forms.TextBox
    Friend WithEvents lblHealthCost As System.Windows.Forms.Label
    Friend WithEvents txtHealthCost As System.Windows.Forms.TextBox
    Friend WithEvents lblMana As System.Windows.Forms.Label
    Friend WithEvents txtMana As System.Windows.Forms.TextBox
    Friend WithEvents lblManaCost As System.Windows.Forms.Label
    Friend WithEvents txtManaCost As System.Windows.Forms.TextBox
    Friend WithEvents lblPower As System.Windows.Forms.Label
    Friend WithEvents txtPower As System.Windows.Forms.TextBox
    Friend WithEvents lblAgility As System.Windows.Forms.Label
    Friend WithEvents txtAgility As System.Windows.Forms.TextBox
    Friend WithEvents lblDefense As System.Windows.Forms.Label
    Friend WithEvents txtDefense As System.Windows.Forms.TextBox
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
        Me.grpInformation = New System.Windows.Forms.GroupBox
        Me.lblName = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblDescription = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.lblOnUsed = New System.Windows.Forms.Label
        Me.txtOnUsed = New System.Windows.Forms.TextBox
        Me.lblPurchase = New System.Windows.Forms.Label
        Me.txtPurchase = New System.Windows.Forms.TextBox
        Me.lblResell = New System.Windows.Forms.Label
        Me.txtResell = New System.Windows.Forms.TextBox
        Me.chkAddGold = New System.Windows.Forms.CheckBox
        Me.grpRequirements = New System.Windows.Forms.GroupBox
        Me.lblUseableLocation = New System.Windows.Forms.Label
        Me.comUseableLocation = New System.Windows.Forms.ComboBox
        Me.chkEquipable = New System.Windows.Forms.CheckBox
        Me.lblHands = New System.Windows.Forms.Label
        Me.comHands = New System.Windows.Forms.ComboBox
        Me.lblMaxUses = New System.Windows.Forms.Label
        Me.txtMaxUses = New System.Windows.Forms.TextBox
        Me.lblReqHealth = New System.Windows.Forms.Label
        Me.txtReqHealth = New System.Windows.Forms.TextBox
        Me.lblReqMana = New System.Windows.Forms.Label
        Me.txtReqMana = New System.Windows.Forms.TextBox
        Me.grpEffects = New System.Windows.Forms.GroupBox
        Me.lblEffectedObjects = New System.Windows.Forms.Label
        Me.comEffectedObjects = New System.Windows.Forms.ComboBox
        Me.lblEffectType = New System.Windows.Forms.Label
        Me.comEffectType = New System.Windows.Forms.ComboBox
        Me.chkInflict = New System.Windows.Forms.CheckBox
        Me.chkPowerAddToUser = New System.Windows.Forms.CheckBox
        Me.lblHealth = New System.Windows.Forms.Label
        Me.txtHealth = New System.Windows.Forms.TextBox
        Me.lblHealthCost = New System.Windows.Forms.Label
        Me.txtHealthCost = New System.Windows.Forms.TextBox
        Me.lblMana = New System.Windows.Forms.Label
        Me.txtMana = New System.Windows.Forms.TextBox
        Me.lblManaCost = New System.Windows.Forms.Label
        Me.txtManaCost = New System.Windows.Forms.TextBox
        Me.lblPower = New System.Windows.Forms.Label
        Me.txtPower = New System.Windows.Forms.TextBox
        Me.lblAgility = New System.Windows.Forms.Label
        Me.txtAgility = New System.Windows.Forms.TextBox
        Me.lblDefense = New System.Windows.Forms.Label
        Me.txtDefense = New System.Windows.Forms.TextBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.grpCategory.SuspendLayout()
        Me.grpInformation.SuspendLayout()
        Me.grpRequirements.SuspendLayout()
        Me.grpEffects.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpCategory
        '
        Me.grpCategory.Controls.Add(Me.comCategories)
        Me.grpCategory.Controls.Add(Me.btnNewCategory)
        Me.grpCategory.Location = New System.Drawing.Point(0, 0)
        Me.grpCategory.Name = "grpCategory"
        Me.grpCategory.Size = New System.Drawing.Size(560, 48)
        Me.grpCategory.TabIndex = 0
        Me.grpCategory.TabStop = False
        Me.grpCategory.Text = "Item Category"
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
        'grpInformation
        '
        Me.grpInformation.Controls.Add(Me.lblName)
        Me.grpInformation.Controls.Add(Me.txtName)
        Me.grpInformation.Controls.Add(Me.lblDescription)
        Me.grpInformation.Controls.Add(Me.txtDescription)
        Me.grpInformation.Controls.Add(Me.lblOnUsed)
        Me.grpInformation.Controls.Add(Me.txtOnUsed)
        Me.grpInformation.Controls.Add(Me.lblPurchase)
        Me.grpInformation.Controls.Add(Me.txtPurchase)
        Me.grpInformation.Controls.Add(Me.lblResell)
        Me.grpInformation.Controls.Add(Me.txtResell)
        Me.grpInformation.Controls.Add(Me.chkAddGold)
        Me.grpInformation.Location = New System.Drawing.Point(0, 52)
        Me.grpInformation.Name = "grpInformation"
        Me.grpInformation.Size = New System.Drawing.Size(280, 200)
        Me.grpInformation.TabIndex = 3
        Me.grpInformation.TabStop = False
        Me.grpInformation.Text = "Item Information"
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(8, 20)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(88, 16)
        Me.lblName.Text = "Name:"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(96, 18)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(176, 20)
        Me.txtName.TabIndex = 4
        Me.txtName.Text = "ItemName"
        '
        'lblDescription
        '
        Me.lblDescription.Location = New System.Drawing.Point(8, 44)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(88, 16)
        Me.lblDescription.Text = "Description:"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(96, 42)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(176, 20)
        Me.txtDescription.TabIndex = 5
        Me.txtDescription.Text = ""
        '
        'lblOnUsed
        '
        Me.lblOnUsed.Location = New System.Drawing.Point(8, 68)
        Me.lblOnUsed.Name = "lblOnUsed"
        Me.lblOnUsed.Size = New System.Drawing.Size(88, 16)
        Me.lblOnUsed.Text = "Used phrase:"
        '
        'txtOnUsed
        '
        Me.txtOnUsed.Location = New System.Drawing.Point(96, 66)
        Me.txtOnUsed.Name = "txtOnUsed"
        Me.txtOnUsed.Size = New System.Drawing.Size(176, 20)
        Me.txtOnUsed.TabIndex = 6
        Me.txtOnUsed.Text = ""
        '
        'lblPurchase
        '
        Me.lblPurchase.Location = New System.Drawing.Point(8, 92)
        Me.lblPurchase.Name = "lblPurchase"
        Me.lblPurchase.Size = New System.Drawing.Size(88, 16)
        Me.lblPurchase.Text = "Purchase value:"
        '
        'txtPurchase
        '
        Me.txtPurchase.Location = New System.Drawing.Point(96, 90)
        Me.txtPurchase.Name = "txtPurchase"
        Me.txtPurchase.Size = New System.Drawing.Size(80, 20)
        Me.txtPurchase.TabIndex = 7
        Me.txtPurchase.Text = "0"
        '
        'lblResell
        '
        Me.lblResell.Location = New System.Drawing.Point(8, 116)
        Me.lblResell.Name = "lblResell"
        Me.lblResell.Size = New System.Drawing.Size(88, 16)
        Me.lblResell.Text = "Resell value:"
        '
        'txtResell
        '
        Me.txtResell.Location = New System.Drawing.Point(96, 114)
        Me.txtResell.Name = "txtResell"
        Me.txtResell.Size = New System.Drawing.Size(80, 20)
        Me.txtResell.TabIndex = 8
        Me.txtResell.Text = "0"
        '
        'chkAddGold
        '
        Me.chkAddGold.Location = New System.Drawing.Point(8, 140)
        Me.chkAddGold.Name = "chkAddGold"
        Me.chkAddGold.Size = New System.Drawing.Size(264, 20)
        Me.chkAddGold.TabIndex = 9
        Me.chkAddGold.Text = "Adds its purchase value as gold"
        '
        'grpRequirements
        '
        Me.grpRequirements.Controls.Add(Me.lblUseableLocation)
        Me.grpRequirements.Controls.Add(Me.comUseableLocation)
        Me.grpRequirements.Controls.Add(Me.chkEquipable)
        Me.grpRequirements.Controls.Add(Me.lblHands)
        Me.grpRequirements.Controls.Add(Me.comHands)
        Me.grpRequirements.Controls.Add(Me.lblMaxUses)
        Me.grpRequirements.Controls.Add(Me.txtMaxUses)
        Me.grpRequirements.Controls.Add(Me.lblReqHealth)
        Me.grpRequirements.Controls.Add(Me.txtReqHealth)
        Me.grpRequirements.Controls.Add(Me.lblReqMana)
        Me.grpRequirements.Controls.Add(Me.txtReqMana)
        Me.grpRequirements.Location = New System.Drawing.Point(280, 52)
        Me.grpRequirements.Name = "grpRequirements"
        Me.grpRequirements.Size = New System.Drawing.Size(280, 200)
        Me.grpRequirements.TabIndex = 10
        Me.grpRequirements.TabStop = False
        Me.grpRequirements.Text = "Requirements"
        '
        'lblUseableLocation
        '
        Me.lblUseableLocation.Location = New System.Drawing.Point(8, 20)
        Me.lblUseableLocation.Name = "lblUseableLocation"
        Me.lblUseableLocation.Size = New System.Drawing.Size(120, 16)
        Me.lblUseableLocation.Text = "Useable in:"
        '
        'comUseableLocation
        '
        Me.comUseableLocation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comUseableLocation.Items.AddRange(New Object() {"Battle", "Field", "Both"})
        Me.comUseableLocation.Location = New System.Drawing.Point(136, 18)
        Me.comUseableLocation.Name = "comUseableLocation"
        Me.comUseableLocation.Size = New System.Drawing.Size(136, 21)
        Me.comUseableLocation.TabIndex = 11
        '
        'chkEquipable
        '
        Me.chkEquipable.Location = New System.Drawing.Point(8, 44)
        Me.chkEquipable.Name = "chkEquipable"
        Me.chkEquipable.Size = New System.Drawing.Size(264, 20)
        Me.chkEquipable.TabIndex = 12
        Me.chkEquipable.Text = "Equipable item"
        '
        'lblHands
        '
        Me.lblHands.Location = New System.Drawing.Point(8, 70)
        Me.lblHands.Name = "lblHands"
        Me.lblHands.Size = New System.Drawing.Size(120, 16)
        Me.lblHands.Text = "Hands:"
        '
        'comHands
        '
        Me.comHands.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comHands.Items.AddRange(New Object() {"OneHand", "TwoHand"})
        Me.comHands.Location = New System.Drawing.Point(136, 68)
        Me.comHands.Name = "comHands"
        Me.comHands.Size = New System.Drawing.Size(136, 21)
        Me.comHands.TabIndex = 13
        '
        'lblMaxUses
        '
        Me.lblMaxUses.Location = New System.Drawing.Point(8, 96)
        Me.lblMaxUses.Name = "lblMaxUses"
        Me.lblMaxUses.Size = New System.Drawing.Size(128, 16)
        Me.lblMaxUses.Text = "Max uses (-1 no limit):"
        '
        'txtMaxUses
        '
        Me.txtMaxUses.Location = New System.Drawing.Point(136, 94)
        Me.txtMaxUses.Name = "txtMaxUses"
        Me.txtMaxUses.Size = New System.Drawing.Size(80, 20)
        Me.txtMaxUses.TabIndex = 14
        Me.txtMaxUses.Text = "-1"
        '
        'lblReqHealth
        '
        Me.lblReqHealth.Location = New System.Drawing.Point(8, 120)
        Me.lblReqHealth.Name = "lblReqHealth"
        Me.lblReqHealth.Size = New System.Drawing.Size(128, 16)
        Me.lblReqHealth.Text = "Required health:"
        '
        'txtReqHealth
        '
        Me.txtReqHealth.Location = New System.Drawing.Point(136, 118)
        Me.txtReqHealth.Name = "txtReqHealth"
        Me.txtReqHealth.Size = New System.Drawing.Size(80, 20)
        Me.txtReqHealth.TabIndex = 15
        Me.txtReqHealth.Text = "0"
        '
        'lblReqMana
        '
        Me.lblReqMana.Location = New System.Drawing.Point(8, 144)
        Me.lblReqMana.Name = "lblReqMana"
        Me.lblReqMana.Size = New System.Drawing.Size(128, 16)
        Me.lblReqMana.Text = "Required mana:"
        '
        'txtReqMana
        '
        Me.txtReqMana.Location = New System.Drawing.Point(136, 142)
        Me.txtReqMana.Name = "txtReqMana"
        Me.txtReqMana.Size = New System.Drawing.Size(80, 20)
        Me.txtReqMana.TabIndex = 16
        Me.txtReqMana.Text = "0"
        '
        'grpEffects
        '
        Me.grpEffects.Controls.Add(Me.lblEffectedObjects)
        Me.grpEffects.Controls.Add(Me.comEffectedObjects)
        Me.grpEffects.Controls.Add(Me.lblEffectType)
        Me.grpEffects.Controls.Add(Me.comEffectType)
        Me.grpEffects.Controls.Add(Me.chkInflict)
        Me.grpEffects.Controls.Add(Me.chkPowerAddToUser)
        Me.grpEffects.Controls.Add(Me.lblHealth)
        Me.grpEffects.Controls.Add(Me.txtHealth)
        Me.grpEffects.Controls.Add(Me.lblHealthCost)
        Me.grpEffects.Controls.Add(Me.txtHealthCost)
        Me.grpEffects.Controls.Add(Me.lblMana)
        Me.grpEffects.Controls.Add(Me.txtMana)
        Me.grpEffects.Controls.Add(Me.lblManaCost)
        Me.grpEffects.Controls.Add(Me.txtManaCost)
        Me.grpEffects.Controls.Add(Me.lblPower)
        Me.grpEffects.Controls.Add(Me.txtPower)
        Me.grpEffects.Controls.Add(Me.lblAgility)
        Me.grpEffects.Controls.Add(Me.txtAgility)
        Me.grpEffects.Controls.Add(Me.lblDefense)
        Me.grpEffects.Controls.Add(Me.txtDefense)
        Me.grpEffects.Location = New System.Drawing.Point(0, 256)
        Me.grpEffects.Name = "grpEffects"
        Me.grpEffects.Size = New System.Drawing.Size(560, 152)
        Me.grpEffects.TabIndex = 17
        Me.grpEffects.TabStop = False
        Me.grpEffects.Text = "Usage Effects"
        '
        'lblEffectedObjects
        '
        Me.lblEffectedObjects.Location = New System.Drawing.Point(8, 20)
        Me.lblEffectedObjects.Name = "lblEffectedObjects"
        Me.lblEffectedObjects.Size = New System.Drawing.Size(72, 16)
        Me.lblEffectedObjects.Text = "Affects:"
        '
        'comEffectedObjects
        '
        Me.comEffectedObjects.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comEffectedObjects.Items.AddRange(New Object() {"Player", "Party", "Enemy", "AllEnemies"})
        Me.comEffectedObjects.Location = New System.Drawing.Point(80, 18)
        Me.comEffectedObjects.Name = "comEffectedObjects"
        Me.comEffectedObjects.Size = New System.Drawing.Size(104, 21)
        Me.comEffectedObjects.TabIndex = 18
        '
        'lblEffectType
        '
        Me.lblEffectType.Location = New System.Drawing.Point(8, 46)
        Me.lblEffectType.Name = "lblEffectType"
        Me.lblEffectType.Size = New System.Drawing.Size(72, 16)
        Me.lblEffectType.Text = "Effect type:"
        '
        'comEffectType
        '
        Me.comEffectType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comEffectType.Items.AddRange(New Object() {"Pain", "Healing"})
        Me.comEffectType.Location = New System.Drawing.Point(80, 44)
        Me.comEffectType.Name = "comEffectType"
        Me.comEffectType.Size = New System.Drawing.Size(104, 21)
        Me.comEffectType.TabIndex = 19
        '
        'chkInflict
        '
        Me.chkInflict.Location = New System.Drawing.Point(8, 72)
        Me.chkInflict.Name = "chkInflict"
        Me.chkInflict.Size = New System.Drawing.Size(176, 20)
        Me.chkInflict.TabIndex = 20
        Me.chkInflict.Text = "Inflicts a status"
        '
        'chkPowerAddToUser
        '
        Me.chkPowerAddToUser.Location = New System.Drawing.Point(8, 96)
        Me.chkPowerAddToUser.Name = "chkPowerAddToUser"
        Me.chkPowerAddToUser.Size = New System.Drawing.Size(176, 20)
        Me.chkPowerAddToUser.TabIndex = 21
        Me.chkPowerAddToUser.Text = "Power adds to the user"
        '
        'lblHealth
        '
        Me.lblHealth.Location = New System.Drawing.Point(200, 20)
        Me.lblHealth.Name = "lblHealth"
        Me.lblHealth.Size = New System.Drawing.Size(80, 16)
        Me.lblHealth.Text = "Health:"
        '
        'txtHealth
        '
        Me.txtHealth.Location = New System.Drawing.Point(280, 18)
        Me.txtHealth.Name = "txtHealth"
        Me.txtHealth.Size = New System.Drawing.Size(80, 20)
        Me.txtHealth.TabIndex = 22
        Me.txtHealth.Text = "0"
        '
        'lblHealthCost
        '
        Me.lblHealthCost.Location = New System.Drawing.Point(200, 44)
        Me.lblHealthCost.Name = "lblHealthCost"
        Me.lblHealthCost.Size = New System.Drawing.Size(80, 16)
        Me.lblHealthCost.Text = "Health cost:"
        '
        'txtHealthCost
        '
        Me.txtHealthCost.Location = New System.Drawing.Point(280, 42)
        Me.txtHealthCost.Name = "txtHealthCost"
        Me.txtHealthCost.Size = New System.Drawing.Size(80, 20)
        Me.txtHealthCost.TabIndex = 23
        Me.txtHealthCost.Text = "0"
        '
        'lblMana
        '
        Me.lblMana.Location = New System.Drawing.Point(200, 68)
        Me.lblMana.Name = "lblMana"
        Me.lblMana.Size = New System.Drawing.Size(80, 16)
        Me.lblMana.Text = "Mana:"
        '
        'txtMana
        '
        Me.txtMana.Location = New System.Drawing.Point(280, 66)
        Me.txtMana.Name = "txtMana"
        Me.txtMana.Size = New System.Drawing.Size(80, 20)
        Me.txtMana.TabIndex = 24
        Me.txtMana.Text = "0"
        '
        'lblManaCost
        '
        Me.lblManaCost.Location = New System.Drawing.Point(200, 92)
        Me.lblManaCost.Name = "lblManaCost"
        Me.lblManaCost.Size = New System.Drawing.Size(80, 16)
        Me.lblManaCost.Text = "Mana cost:"
        '
        'txtManaCost
        '
        Me.txtManaCost.Location = New System.Drawing.Point(280, 90)
        Me.txtManaCost.Name = "txtManaCost"
        Me.txtManaCost.Size = New System.Drawing.Size(80, 20)
        Me.txtManaCost.TabIndex = 25
        Me.txtManaCost.Text = "0"
        '
        'lblPower
        '
        Me.lblPower.Location = New System.Drawing.Point(380, 20)
        Me.lblPower.Name = "lblPower"
        Me.lblPower.Size = New System.Drawing.Size(80, 16)
        Me.lblPower.Text = "Power:"
        '
        'txtPower
        '
        Me.txtPower.Location = New System.Drawing.Point(460, 18)
        Me.txtPower.Name = "txtPower"
        Me.txtPower.Size = New System.Drawing.Size(80, 20)
        Me.txtPower.TabIndex = 26
        Me.txtPower.Text = "0"
        '
        'lblAgility
        '
        Me.lblAgility.Location = New System.Drawing.Point(380, 44)
        Me.lblAgility.Name = "lblAgility"
        Me.lblAgility.Size = New System.Drawing.Size(80, 16)
        Me.lblAgility.Text = "Agility:"
        '
        'txtAgility
        '
        Me.txtAgility.Location = New System.Drawing.Point(460, 42)
        Me.txtAgility.Name = "txtAgility"
        Me.txtAgility.Size = New System.Drawing.Size(80, 20)
        Me.txtAgility.TabIndex = 27
        Me.txtAgility.Text = "0"
        '
        'lblDefense
        '
        Me.lblDefense.Location = New System.Drawing.Point(380, 68)
        Me.lblDefense.Name = "lblDefense"
        Me.lblDefense.Size = New System.Drawing.Size(80, 16)
        Me.lblDefense.Text = "Defense:"
        '
        'txtDefense
        '
        Me.txtDefense.Location = New System.Drawing.Point(460, 66)
        Me.txtDefense.Name = "txtDefense"
        Me.txtDefense.Size = New System.Drawing.Size(80, 20)
        Me.txtDefense.TabIndex = 28
        Me.txtDefense.Text = "0"
        '
        'btnSave
        '
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Location = New System.Drawing.Point(344, 416)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(104, 24)
        Me.btnSave.TabIndex = 29
        Me.btnSave.Text = "Save Item"
        '
        'btnClose
        '
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Location = New System.Drawing.Point(456, 416)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(96, 24)
        Me.btnClose.TabIndex = 30
        Me.btnClose.Text = "Close"
        '
        'frmItemEditor
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(560, 448)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.grpEffects)
        Me.Controls.Add(Me.grpRequirements)
        Me.Controls.Add(Me.grpInformation)
        Me.Controls.Add(Me.grpCategory)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmItemEditor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Item Editor"
        Me.grpCategory.ResumeLayout(False)
        Me.grpInformation.ResumeLayout(False)
        Me.grpRequirements.ResumeLayout(False)
        Me.grpEffects.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
