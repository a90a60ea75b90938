<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TechTreeOptions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.chkUnlockAllTechs = New System.Windows.Forms.CheckBox
        Me.chkRemoveExplicitLocks = New System.Windows.Forms.CheckBox
        Me.grpPercentageOptions = New System.Windows.Forms.GroupBox
        Me.cboAlterRacialPercentages = New System.Windows.Forms.ComboBox
        Me.numAlterRacialPercentages = New System.Windows.Forms.NumericUpDown
        Me.chkAlterRacialPercentages = New System.Windows.Forms.CheckBox
        Me.chkDoubleAllPercentages = New System.Windows.Forms.CheckBox
        Me.numAlterAllPercentages = New System.Windows.Forms.NumericUpDown
        Me.chkAlterAllPercentages = New System.Windows.Forms.CheckBox
        Me.cboSetRacialPercentages = New System.Windows.Forms.ComboBox
        Me.numSetRacialPercentages = New System.Windows.Forms.NumericUpDown
        Me.chkSetRacialPercentages = New System.Windows.Forms.CheckBox
        Me.numSetAllPercentages = New System.Windows.Forms.NumericUpDown
        Me.chkSetAllPercentages = New System.Windows.Forms.CheckBox
        Me.numAlterCoreResearchCosts = New System.Windows.Forms.NumericUpDown
        Me.numAlterAllResearchCosts = New System.Windows.Forms.NumericUpDown
        Me.chkAlterCoreResearchCosts = New System.Windows.Forms.CheckBox
        Me.chkAlterAllResearchCosts = New System.Windows.Forms.CheckBox
        Me.chkEnableOneTurnTech = New System.Windows.Forms.CheckBox
        Me.btnAcceptChanges = New System.Windows.Forms.Button
        Me.btnCancelChanges = New System.Windows.Forms.Button
        Me.grpExtremeOptions = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.numMaxResearchCost = New System.Windows.Forms.NumericUpDown
        Me.numMinResearchCost = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.trkResearchSkew = New System.Windows.Forms.TrackBar
        Me.trkPercentageSkew = New System.Windows.Forms.TrackBar
        Me.chkIncludeResearchRandomise = New System.Windows.Forms.CheckBox
        Me.chkExtremeRandomise = New System.Windows.Forms.CheckBox
        Me.chkRandomiseAllPercentages = New System.Windows.Forms.CheckBox
        Me.chkRandomiseNonCorePercentages = New System.Windows.Forms.CheckBox
        Me.grpResearchOptions = New System.Windows.Forms.GroupBox
        Me.grpOtherOptions = New System.Windows.Forms.GroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.grpPercentageOptions.SuspendLayout()
        CType(Me.numAlterRacialPercentages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numAlterAllPercentages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSetRacialPercentages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSetAllPercentages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numAlterCoreResearchCosts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numAlterAllResearchCosts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpExtremeOptions.SuspendLayout()
        CType(Me.numMaxResearchCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMinResearchCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trkResearchSkew, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trkPercentageSkew, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpResearchOptions.SuspendLayout()
        Me.grpOtherOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkUnlockAllTechs
        '
        Me.chkUnlockAllTechs.AutoSize = True
        Me.chkUnlockAllTechs.Location = New System.Drawing.Point(9, 19)
        Me.chkUnlockAllTechs.Name = "chkUnlockAllTechs"
        Me.chkUnlockAllTechs.Size = New System.Drawing.Size(102, 17)
        Me.chkUnlockAllTechs.TabIndex = 1
        Me.chkUnlockAllTechs.Text = "Unlock All Techs"
        Me.chkUnlockAllTechs.UseVisualStyleBackColor = True
        '
        'chkRemoveExplicitLocks
        '
        Me.chkRemoveExplicitLocks.AutoSize = True
        Me.chkRemoveExplicitLocks.Location = New System.Drawing.Point(10, 20)
        Me.chkRemoveExplicitLocks.Name = "chkRemoveExplicitLocks"
        Me.chkRemoveExplicitLocks.Size = New System.Drawing.Size(142, 17)
        Me.chkRemoveExplicitLocks.TabIndex = 2
        Me.chkRemoveExplicitLocks.Text = "Remove All Explict Locks"
        Me.chkRemoveExplicitLocks.UseVisualStyleBackColor = True
        '
        'grpPercentageOptions
        '
        Me.grpPercentageOptions.Controls.Add(Me.cboAlterRacialPercentages)
        Me.grpPercentageOptions.Controls.Add(Me.numAlterRacialPercentages)
        Me.grpPercentageOptions.Controls.Add(Me.chkAlterRacialPercentages)
        Me.grpPercentageOptions.Controls.Add(Me.chkDoubleAllPercentages)
        Me.grpPercentageOptions.Controls.Add(Me.numAlterAllPercentages)
        Me.grpPercentageOptions.Controls.Add(Me.chkAlterAllPercentages)
        Me.grpPercentageOptions.Controls.Add(Me.cboSetRacialPercentages)
        Me.grpPercentageOptions.Controls.Add(Me.numSetRacialPercentages)
        Me.grpPercentageOptions.Controls.Add(Me.chkSetRacialPercentages)
        Me.grpPercentageOptions.Controls.Add(Me.numSetAllPercentages)
        Me.grpPercentageOptions.Controls.Add(Me.chkSetAllPercentages)
        Me.grpPercentageOptions.Controls.Add(Me.chkUnlockAllTechs)
        Me.grpPercentageOptions.Location = New System.Drawing.Point(12, 12)
        Me.grpPercentageOptions.Name = "grpPercentageOptions"
        Me.grpPercentageOptions.Size = New System.Drawing.Size(348, 160)
        Me.grpPercentageOptions.TabIndex = 0
        Me.grpPercentageOptions.TabStop = False
        Me.grpPercentageOptions.Text = "Percentage Options"
        '
        'cboAlterRacialPercentages
        '
        Me.cboAlterRacialPercentages.FormattingEnabled = True
        Me.cboAlterRacialPercentages.Items.AddRange(New Object() {"Human", "Zuul", "Hiver", "Tarkas", "Liir"})
        Me.cboAlterRacialPercentages.Location = New System.Drawing.Point(218, 87)
        Me.cboAlterRacialPercentages.Name = "cboAlterRacialPercentages"
        Me.cboAlterRacialPercentages.Size = New System.Drawing.Size(121, 21)
        Me.cboAlterRacialPercentages.TabIndex = 20
        '
        'numAlterRacialPercentages
        '
        Me.numAlterRacialPercentages.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numAlterRacialPercentages.Location = New System.Drawing.Point(164, 87)
        Me.numAlterRacialPercentages.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.numAlterRacialPercentages.Name = "numAlterRacialPercentages"
        Me.numAlterRacialPercentages.Size = New System.Drawing.Size(48, 21)
        Me.numAlterRacialPercentages.TabIndex = 19
        '
        'chkAlterRacialPercentages
        '
        Me.chkAlterRacialPercentages.AutoSize = True
        Me.chkAlterRacialPercentages.Location = New System.Drawing.Point(9, 88)
        Me.chkAlterRacialPercentages.Name = "chkAlterRacialPercentages"
        Me.chkAlterRacialPercentages.Size = New System.Drawing.Size(143, 17)
        Me.chkAlterRacialPercentages.TabIndex = 18
        Me.chkAlterRacialPercentages.Text = "Alter Racial Percentages"
        Me.chkAlterRacialPercentages.UseVisualStyleBackColor = True
        '
        'chkDoubleAllPercentages
        '
        Me.chkDoubleAllPercentages.AutoSize = True
        Me.chkDoubleAllPercentages.Location = New System.Drawing.Point(9, 42)
        Me.chkDoubleAllPercentages.Name = "chkDoubleAllPercentages"
        Me.chkDoubleAllPercentages.Size = New System.Drawing.Size(136, 17)
        Me.chkDoubleAllPercentages.TabIndex = 11
        Me.chkDoubleAllPercentages.Text = "Double All Percentages"
        Me.chkDoubleAllPercentages.UseVisualStyleBackColor = True
        '
        'numAlterAllPercentages
        '
        Me.numAlterAllPercentages.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numAlterAllPercentages.Location = New System.Drawing.Point(164, 64)
        Me.numAlterAllPercentages.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.numAlterAllPercentages.Name = "numAlterAllPercentages"
        Me.numAlterAllPercentages.Size = New System.Drawing.Size(48, 21)
        Me.numAlterAllPercentages.TabIndex = 10
        '
        'chkAlterAllPercentages
        '
        Me.chkAlterAllPercentages.AutoSize = True
        Me.chkAlterAllPercentages.Location = New System.Drawing.Point(9, 65)
        Me.chkAlterAllPercentages.Name = "chkAlterAllPercentages"
        Me.chkAlterAllPercentages.Size = New System.Drawing.Size(126, 17)
        Me.chkAlterAllPercentages.TabIndex = 9
        Me.chkAlterAllPercentages.Text = "Alter All Percentages"
        Me.chkAlterAllPercentages.UseVisualStyleBackColor = True
        '
        'cboSetRacialPercentages
        '
        Me.cboSetRacialPercentages.FormattingEnabled = True
        Me.cboSetRacialPercentages.Items.AddRange(New Object() {"Human", "Zuul", "Hiver", "Tarkas", "Liir"})
        Me.cboSetRacialPercentages.Location = New System.Drawing.Point(218, 132)
        Me.cboSetRacialPercentages.Name = "cboSetRacialPercentages"
        Me.cboSetRacialPercentages.Size = New System.Drawing.Size(121, 21)
        Me.cboSetRacialPercentages.TabIndex = 7
        '
        'numSetRacialPercentages
        '
        Me.numSetRacialPercentages.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numSetRacialPercentages.Location = New System.Drawing.Point(164, 133)
        Me.numSetRacialPercentages.Name = "numSetRacialPercentages"
        Me.numSetRacialPercentages.Size = New System.Drawing.Size(48, 21)
        Me.numSetRacialPercentages.TabIndex = 6
        '
        'chkSetRacialPercentages
        '
        Me.chkSetRacialPercentages.AutoSize = True
        Me.chkSetRacialPercentages.Location = New System.Drawing.Point(9, 134)
        Me.chkSetRacialPercentages.Name = "chkSetRacialPercentages"
        Me.chkSetRacialPercentages.Size = New System.Drawing.Size(136, 17)
        Me.chkSetRacialPercentages.TabIndex = 5
        Me.chkSetRacialPercentages.Text = "Set Racial Percentages"
        Me.chkSetRacialPercentages.UseVisualStyleBackColor = True
        '
        'numSetAllPercentages
        '
        Me.numSetAllPercentages.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numSetAllPercentages.Location = New System.Drawing.Point(164, 110)
        Me.numSetAllPercentages.Name = "numSetAllPercentages"
        Me.numSetAllPercentages.Size = New System.Drawing.Size(48, 21)
        Me.numSetAllPercentages.TabIndex = 4
        '
        'chkSetAllPercentages
        '
        Me.chkSetAllPercentages.AutoSize = True
        Me.chkSetAllPercentages.Location = New System.Drawing.Point(9, 111)
        Me.chkSetAllPercentages.Name = "chkSetAllPercentages"
        Me.chkSetAllPercentages.Size = New System.Drawing.Size(119, 17)
        Me.chkSetAllPercentages.TabIndex = 3
        Me.chkSetAllPercentages.Text = "Set All Percentages"
        Me.chkSetAllPercentages.UseVisualStyleBackColor = True
        '
        'numAlterCoreResearchCosts
        '
        Me.numAlterCoreResearchCosts.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numAlterCoreResearchCosts.Location = New System.Drawing.Point(165, 65)
        Me.numAlterCoreResearchCosts.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numAlterCoreResearchCosts.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.numAlterCoreResearchCosts.Name = "numAlterCoreResearchCosts"
        Me.numAlterCoreResearchCosts.Size = New System.Drawing.Size(48, 21)
        Me.numAlterCoreResearchCosts.TabIndex = 17
        Me.numAlterCoreResearchCosts.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'numAlterAllResearchCosts
        '
        Me.numAlterAllResearchCosts.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numAlterAllResearchCosts.Location = New System.Drawing.Point(165, 42)
        Me.numAlterAllResearchCosts.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numAlterAllResearchCosts.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.numAlterAllResearchCosts.Name = "numAlterAllResearchCosts"
        Me.numAlterAllResearchCosts.Size = New System.Drawing.Size(48, 21)
        Me.numAlterAllResearchCosts.TabIndex = 16
        Me.numAlterAllResearchCosts.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'chkAlterCoreResearchCosts
        '
        Me.chkAlterCoreResearchCosts.AutoSize = True
        Me.chkAlterCoreResearchCosts.Location = New System.Drawing.Point(10, 66)
        Me.chkAlterCoreResearchCosts.Name = "chkAlterCoreResearchCosts"
        Me.chkAlterCoreResearchCosts.Size = New System.Drawing.Size(153, 17)
        Me.chkAlterCoreResearchCosts.TabIndex = 15
        Me.chkAlterCoreResearchCosts.Text = "Alter Core Research Costs"
        Me.chkAlterCoreResearchCosts.UseVisualStyleBackColor = True
        '
        'chkAlterAllResearchCosts
        '
        Me.chkAlterAllResearchCosts.AutoSize = True
        Me.chkAlterAllResearchCosts.Location = New System.Drawing.Point(10, 43)
        Me.chkAlterAllResearchCosts.Name = "chkAlterAllResearchCosts"
        Me.chkAlterAllResearchCosts.Size = New System.Drawing.Size(141, 17)
        Me.chkAlterAllResearchCosts.TabIndex = 14
        Me.chkAlterAllResearchCosts.Text = "Alter All Research Costs"
        Me.chkAlterAllResearchCosts.UseVisualStyleBackColor = True
        '
        'chkEnableOneTurnTech
        '
        Me.chkEnableOneTurnTech.AutoSize = True
        Me.chkEnableOneTurnTech.Location = New System.Drawing.Point(10, 20)
        Me.chkEnableOneTurnTech.Name = "chkEnableOneTurnTech"
        Me.chkEnableOneTurnTech.Size = New System.Drawing.Size(137, 17)
        Me.chkEnableOneTurnTech.TabIndex = 12
        Me.chkEnableOneTurnTech.Text = "Enable One Turn Techs"
        Me.chkEnableOneTurnTech.UseVisualStyleBackColor = True
        '
        'btnAcceptChanges
        '
        Me.btnAcceptChanges.Location = New System.Drawing.Point(558, 325)
        Me.btnAcceptChanges.Name = "btnAcceptChanges"
        Me.btnAcceptChanges.Size = New System.Drawing.Size(75, 23)
        Me.btnAcceptChanges.TabIndex = 1
        Me.btnAcceptChanges.Text = "Accept Changes"
        Me.btnAcceptChanges.UseVisualStyleBackColor = True
        '
        'btnCancelChanges
        '
        Me.btnCancelChanges.Location = New System.Drawing.Point(639, 325)
        Me.btnCancelChanges.Name = "btnCancelChanges"
        Me.btnCancelChanges.Size = New System.Drawing.Size(75, 23)
        Me.btnCancelChanges.TabIndex = 2
        Me.btnCancelChanges.Text = "Cancel Changes"
        Me.btnCancelChanges.UseVisualStyleBackColor = True
        '
        'grpExtremeOptions
        '
        Me.grpExtremeOptions.Controls.Add(Me.Label7)
        Me.grpExtremeOptions.Controls.Add(Me.Label6)
        Me.grpExtremeOptions.Controls.Add(Me.Label5)
        Me.grpExtremeOptions.Controls.Add(Me.Label4)
        Me.grpExtremeOptions.Controls.Add(Me.numMaxResearchCost)
        Me.grpExtremeOptions.Controls.Add(Me.numMinResearchCost)
        Me.grpExtremeOptions.Controls.Add(Me.Label3)
        Me.grpExtremeOptions.Controls.Add(Me.Label2)
        Me.grpExtremeOptions.Controls.Add(Me.Label1)
        Me.grpExtremeOptions.Controls.Add(Me.trkResearchSkew)
        Me.grpExtremeOptions.Controls.Add(Me.trkPercentageSkew)
        Me.grpExtremeOptions.Controls.Add(Me.chkIncludeResearchRandomise)
        Me.grpExtremeOptions.Controls.Add(Me.chkExtremeRandomise)
        Me.grpExtremeOptions.Controls.Add(Me.chkRandomiseAllPercentages)
        Me.grpExtremeOptions.Controls.Add(Me.chkRandomiseNonCorePercentages)
        Me.grpExtremeOptions.Location = New System.Drawing.Point(366, 12)
        Me.grpExtremeOptions.Name = "grpExtremeOptions"
        Me.grpExtremeOptions.Size = New System.Drawing.Size(348, 307)
        Me.grpExtremeOptions.TabIndex = 3
        Me.grpExtremeOptions.TabStop = False
        Me.grpExtremeOptions.Text = "Extreme Options"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(222, 275)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(103, 13)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "(10000 to 2000000)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(222, 248)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(91, 13)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "(1000 to 100000)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(25, 248)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(92, 13)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Min Reseach Cost"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(25, 275)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Max Research Cost"
        '
        'numMaxResearchCost
        '
        Me.numMaxResearchCost.Increment = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numMaxResearchCost.Location = New System.Drawing.Point(135, 273)
        Me.numMaxResearchCost.Maximum = New Decimal(New Integer() {2000000, 0, 0, 0})
        Me.numMaxResearchCost.Minimum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numMaxResearchCost.Name = "numMaxResearchCost"
        Me.numMaxResearchCost.Size = New System.Drawing.Size(81, 21)
        Me.numMaxResearchCost.TabIndex = 13
        Me.numMaxResearchCost.Value = New Decimal(New Integer() {150000, 0, 0, 0})
        '
        'numMinResearchCost
        '
        Me.numMinResearchCost.Increment = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numMinResearchCost.Location = New System.Drawing.Point(135, 246)
        Me.numMinResearchCost.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.numMinResearchCost.Minimum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numMinResearchCost.Name = "numMinResearchCost"
        Me.numMinResearchCost.Size = New System.Drawing.Size(81, 21)
        Me.numMinResearchCost.TabIndex = 12
        Me.numMinResearchCost.Value = New Decimal(New Integer() {5000, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Label3.Location = New System.Drawing.Point(4, 153)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(340, 1)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Label3"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(25, 190)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(158, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Research Skew (Less <> More)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(25, 90)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(168, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Percentage Skew (Less <> More)"
        '
        'trkResearchSkew
        '
        Me.trkResearchSkew.AutoSize = False
        Me.trkResearchSkew.Location = New System.Drawing.Point(35, 206)
        Me.trkResearchSkew.Maximum = 5
        Me.trkResearchSkew.Minimum = -5
        Me.trkResearchSkew.Name = "trkResearchSkew"
        Me.trkResearchSkew.Size = New System.Drawing.Size(128, 34)
        Me.trkResearchSkew.TabIndex = 8
        '
        'trkPercentageSkew
        '
        Me.trkPercentageSkew.AutoSize = False
        Me.trkPercentageSkew.Location = New System.Drawing.Point(35, 106)
        Me.trkPercentageSkew.Maximum = 5
        Me.trkPercentageSkew.Minimum = -5
        Me.trkPercentageSkew.Name = "trkPercentageSkew"
        Me.trkPercentageSkew.Size = New System.Drawing.Size(128, 34)
        Me.trkPercentageSkew.TabIndex = 7
        '
        'chkIncludeResearchRandomise
        '
        Me.chkIncludeResearchRandomise.AutoSize = True
        Me.chkIncludeResearchRandomise.Location = New System.Drawing.Point(9, 166)
        Me.chkIncludeResearchRandomise.Name = "chkIncludeResearchRandomise"
        Me.chkIncludeResearchRandomise.Size = New System.Drawing.Size(207, 17)
        Me.chkIncludeResearchRandomise.TabIndex = 6
        Me.chkIncludeResearchRandomise.Text = "Include Research Cost Randomisation"
        Me.chkIncludeResearchRandomise.UseVisualStyleBackColor = True
        '
        'chkExtremeRandomise
        '
        Me.chkExtremeRandomise.AutoSize = True
        Me.chkExtremeRandomise.Location = New System.Drawing.Point(9, 66)
        Me.chkExtremeRandomise.Name = "chkExtremeRandomise"
        Me.chkExtremeRandomise.Size = New System.Drawing.Size(121, 17)
        Me.chkExtremeRandomise.TabIndex = 5
        Me.chkExtremeRandomise.Text = "Extreme Randomise"
        Me.chkExtremeRandomise.UseVisualStyleBackColor = True
        '
        'chkRandomiseAllPercentages
        '
        Me.chkRandomiseAllPercentages.AutoSize = True
        Me.chkRandomiseAllPercentages.Location = New System.Drawing.Point(9, 43)
        Me.chkRandomiseAllPercentages.Name = "chkRandomiseAllPercentages"
        Me.chkRandomiseAllPercentages.Size = New System.Drawing.Size(193, 17)
        Me.chkRandomiseAllPercentages.TabIndex = 4
        Me.chkRandomiseAllPercentages.Text = "Randomise Percentages - All Techs"
        Me.chkRandomiseAllPercentages.UseVisualStyleBackColor = True
        '
        'chkRandomiseNonCorePercentages
        '
        Me.chkRandomiseNonCorePercentages.AutoSize = True
        Me.chkRandomiseNonCorePercentages.Location = New System.Drawing.Point(9, 20)
        Me.chkRandomiseNonCorePercentages.Name = "chkRandomiseNonCorePercentages"
        Me.chkRandomiseNonCorePercentages.Size = New System.Drawing.Size(227, 17)
        Me.chkRandomiseNonCorePercentages.TabIndex = 3
        Me.chkRandomiseNonCorePercentages.Text = "Randomise Percentages - Non Core Techs"
        Me.chkRandomiseNonCorePercentages.UseVisualStyleBackColor = True
        '
        'grpResearchOptions
        '
        Me.grpResearchOptions.Controls.Add(Me.Label9)
        Me.grpResearchOptions.Controls.Add(Me.Label8)
        Me.grpResearchOptions.Controls.Add(Me.chkAlterAllResearchCosts)
        Me.grpResearchOptions.Controls.Add(Me.chkEnableOneTurnTech)
        Me.grpResearchOptions.Controls.Add(Me.chkAlterCoreResearchCosts)
        Me.grpResearchOptions.Controls.Add(Me.numAlterCoreResearchCosts)
        Me.grpResearchOptions.Controls.Add(Me.numAlterAllResearchCosts)
        Me.grpResearchOptions.Location = New System.Drawing.Point(12, 178)
        Me.grpResearchOptions.Name = "grpResearchOptions"
        Me.grpResearchOptions.Size = New System.Drawing.Size(348, 91)
        Me.grpResearchOptions.TabIndex = 4
        Me.grpResearchOptions.TabStop = False
        Me.grpResearchOptions.Text = "Research Options"
        '
        'grpOtherOptions
        '
        Me.grpOtherOptions.Controls.Add(Me.chkRemoveExplicitLocks)
        Me.grpOtherOptions.Location = New System.Drawing.Point(12, 275)
        Me.grpOtherOptions.Name = "grpOtherOptions"
        Me.grpOtherOptions.Size = New System.Drawing.Size(348, 44)
        Me.grpOtherOptions.TabIndex = 4
        Me.grpOtherOptions.TabStop = False
        Me.grpOtherOptions.Text = "Other Options"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(219, 44)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(122, 13)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "(% of current research)"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(219, 67)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(122, 13)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "(% of current research)"
        '
        'TechTreeOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(722, 356)
        Me.Controls.Add(Me.grpResearchOptions)
        Me.Controls.Add(Me.grpOtherOptions)
        Me.Controls.Add(Me.grpExtremeOptions)
        Me.Controls.Add(Me.btnCancelChanges)
        Me.Controls.Add(Me.btnAcceptChanges)
        Me.Controls.Add(Me.grpPercentageOptions)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "TechTreeOptions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Tech Tree Options"
        Me.grpPercentageOptions.ResumeLayout(False)
        Me.grpPercentageOptions.PerformLayout()
        CType(Me.numAlterRacialPercentages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numAlterAllPercentages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSetRacialPercentages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSetAllPercentages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numAlterCoreResearchCosts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numAlterAllResearchCosts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpExtremeOptions.ResumeLayout(False)
        Me.grpExtremeOptions.PerformLayout()
        CType(Me.numMaxResearchCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMinResearchCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trkResearchSkew, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trkPercentageSkew, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpResearchOptions.ResumeLayout(False)
        Me.grpResearchOptions.PerformLayout()
        Me.grpOtherOptions.ResumeLayout(False)
        Me.grpOtherOptions.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkRemoveExplicitLocks As System.Windows.Forms.CheckBox
    Friend WithEvents chkUnlockAllTechs As System.Windows.Forms.CheckBox
    Friend WithEvents grpPercentageOptions As System.Windows.Forms.GroupBox
    Friend WithEvents numSetRacialPercentages As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkSetRacialPercentages As System.Windows.Forms.CheckBox
    Friend WithEvents numSetAllPercentages As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkSetAllPercentages As System.Windows.Forms.CheckBox
    Friend WithEvents cboSetRacialPercentages As System.Windows.Forms.ComboBox
    Friend WithEvents numAlterAllPercentages As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkAlterAllPercentages As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnableOneTurnTech As System.Windows.Forms.CheckBox
    Friend WithEvents chkDoubleAllPercentages As System.Windows.Forms.CheckBox
    Friend WithEvents chkAlterAllResearchCosts As System.Windows.Forms.CheckBox
    Friend WithEvents chkAlterCoreResearchCosts As System.Windows.Forms.CheckBox
    Friend WithEvents numAlterCoreResearchCosts As System.Windows.Forms.NumericUpDown
    Friend WithEvents numAlterAllResearchCosts As System.Windows.Forms.NumericUpDown
    Friend WithEvents cboAlterRacialPercentages As System.Windows.Forms.ComboBox
    Friend WithEvents numAlterRacialPercentages As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkAlterRacialPercentages As System.Windows.Forms.CheckBox
    Friend WithEvents btnAcceptChanges As System.Windows.Forms.Button
    Friend WithEvents btnCancelChanges As System.Windows.Forms.Button
    Friend WithEvents grpExtremeOptions As System.Windows.Forms.GroupBox
    Friend WithEvents grpResearchOptions As System.Windows.Forms.GroupBox
    Friend WithEvents grpOtherOptions As System.Windows.Forms.GroupBox
    Friend WithEvents chkExtremeRandomise As System.Windows.Forms.CheckBox
    Friend WithEvents chkRandomiseAllPercentages As System.Windows.Forms.CheckBox
    Friend WithEvents chkRandomiseNonCorePercentages As System.Windows.Forms.CheckBox
    Friend WithEvents chkIncludeResearchRandomise As System.Windows.Forms.CheckBox
    Friend WithEvents trkPercentageSkew As System.Windows.Forms.TrackBar
    Friend WithEvents trkResearchSkew As System.Windows.Forms.TrackBar
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents numMaxResearchCost As System.Windows.Forms.NumericUpDown
    Friend WithEvents numMinResearchCost As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
End Class
