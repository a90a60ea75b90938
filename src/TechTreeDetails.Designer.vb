<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TechTreeDetails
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.grdAllows = New System.Windows.Forms.DataGridView
        Me.AllowsTechID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AllowsName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ResearchCost = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Human = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Zuul = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Hiver = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Tarkas = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Liir = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.grpGeneralOptions = New System.Windows.Forms.GroupBox
        Me.btnParentTechs = New System.Windows.Forms.Button
        Me.grpAllows = New System.Windows.Forms.GroupBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.btnAddAllows = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.numResearchCost = New System.Windows.Forms.NumericUpDown
        Me.numLiir = New System.Windows.Forms.NumericUpDown
        Me.numTarkas = New System.Windows.Forms.NumericUpDown
        Me.numHiver = New System.Windows.Forms.NumericUpDown
        Me.numZuul = New System.Windows.Forms.NumericUpDown
        Me.numHuman = New System.Windows.Forms.NumericUpDown
        Me.cboAllows = New System.Windows.Forms.ComboBox
        Me.grpSections = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboSections = New System.Windows.Forms.ComboBox
        Me.btnAddSection = New System.Windows.Forms.Button
        Me.grpStrategy = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboStrategy = New System.Windows.Forms.ComboBox
        Me.cboStrategyModification = New System.Windows.Forms.ComboBox
        Me.btnAddStrategy = New System.Windows.Forms.Button
        Me.grpRequires = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboRequires = New System.Windows.Forms.ComboBox
        Me.btnAddRequires = New System.Windows.Forms.Button
        Me.txtTechDescription = New System.Windows.Forms.TextBox
        Me.lblTechDescription = New System.Windows.Forms.Label
        Me.txtTechName = New System.Windows.Forms.TextBox
        Me.lblTechName = New System.Windows.Forms.Label
        Me.btnRequiresData = New System.Windows.Forms.Button
        Me.btnStrategyData = New System.Windows.Forms.Button
        Me.btnAllowsData = New System.Windows.Forms.Button
        Me.btnShipSections = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.grdStrategy = New System.Windows.Forms.DataGridView
        Me.StrategyTechID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StrategyName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Modification = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.grdShip = New System.Windows.Forms.DataGridView
        Me.ShipTechID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ShipName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.grdRequires = New System.Windows.Forms.DataGridView
        Me.RequiresTechID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RequiresName = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.grdAllows, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpGeneralOptions.SuspendLayout()
        Me.grpAllows.SuspendLayout()
        CType(Me.numResearchCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numLiir, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTarkas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numHiver, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numZuul, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numHuman, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSections.SuspendLayout()
        Me.grpStrategy.SuspendLayout()
        Me.grpRequires.SuspendLayout()
        CType(Me.grdStrategy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdShip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdRequires, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdAllows
        '
        Me.grdAllows.AllowUserToAddRows = False
        Me.grdAllows.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdAllows.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.AllowsTechID, Me.AllowsName, Me.ResearchCost, Me.Human, Me.Zuul, Me.Hiver, Me.Tarkas, Me.Liir})
        Me.grdAllows.Location = New System.Drawing.Point(12, 385)
        Me.grdAllows.Name = "grdAllows"
        Me.grdAllows.Size = New System.Drawing.Size(590, 171)
        Me.grdAllows.TabIndex = 0
        '
        'AllowsTechID
        '
        Me.AllowsTechID.DataPropertyName = "TechID"
        Me.AllowsTechID.HeaderText = "TechID"
        Me.AllowsTechID.Name = "AllowsTechID"
        Me.AllowsTechID.ReadOnly = True
        Me.AllowsTechID.Visible = False
        '
        'AllowsName
        '
        Me.AllowsName.DataPropertyName = "AllowsName"
        Me.AllowsName.HeaderText = "Name"
        Me.AllowsName.Name = "AllowsName"
        Me.AllowsName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.AllowsName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AllowsName.Width = 120
        '
        'ResearchCost
        '
        Me.ResearchCost.DataPropertyName = "ResearchCost"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ResearchCost.DefaultCellStyle = DataGridViewCellStyle1
        Me.ResearchCost.HeaderText = "Research Cost"
        Me.ResearchCost.Name = "ResearchCost"
        '
        'Human
        '
        Me.Human.DataPropertyName = "Human"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Human.DefaultCellStyle = DataGridViewCellStyle2
        Me.Human.HeaderText = "Human"
        Me.Human.Name = "Human"
        Me.Human.Width = 65
        '
        'Zuul
        '
        Me.Zuul.DataPropertyName = "Zuul"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Zuul.DefaultCellStyle = DataGridViewCellStyle3
        Me.Zuul.HeaderText = "Zuul"
        Me.Zuul.Name = "Zuul"
        Me.Zuul.Width = 65
        '
        'Hiver
        '
        Me.Hiver.DataPropertyName = "Hiver"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Hiver.DefaultCellStyle = DataGridViewCellStyle4
        Me.Hiver.HeaderText = "Hiver"
        Me.Hiver.Name = "Hiver"
        Me.Hiver.Width = 65
        '
        'Tarkas
        '
        Me.Tarkas.DataPropertyName = "Tarkas"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Tarkas.DefaultCellStyle = DataGridViewCellStyle5
        Me.Tarkas.HeaderText = "Tarkas"
        Me.Tarkas.Name = "Tarkas"
        Me.Tarkas.Width = 65
        '
        'Liir
        '
        Me.Liir.DataPropertyName = "Liir"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Liir.DefaultCellStyle = DataGridViewCellStyle6
        Me.Liir.HeaderText = "Liir"
        Me.Liir.Name = "Liir"
        Me.Liir.Width = 65
        '
        'grpGeneralOptions
        '
        Me.grpGeneralOptions.Controls.Add(Me.btnParentTechs)
        Me.grpGeneralOptions.Controls.Add(Me.grpAllows)
        Me.grpGeneralOptions.Controls.Add(Me.grpSections)
        Me.grpGeneralOptions.Controls.Add(Me.grpStrategy)
        Me.grpGeneralOptions.Controls.Add(Me.grpRequires)
        Me.grpGeneralOptions.Controls.Add(Me.txtTechDescription)
        Me.grpGeneralOptions.Controls.Add(Me.lblTechDescription)
        Me.grpGeneralOptions.Controls.Add(Me.txtTechName)
        Me.grpGeneralOptions.Controls.Add(Me.lblTechName)
        Me.grpGeneralOptions.Controls.Add(Me.btnRequiresData)
        Me.grpGeneralOptions.Controls.Add(Me.btnStrategyData)
        Me.grpGeneralOptions.Controls.Add(Me.btnAllowsData)
        Me.grpGeneralOptions.Controls.Add(Me.btnShipSections)
        Me.grpGeneralOptions.Controls.Add(Me.btnClose)
        Me.grpGeneralOptions.Location = New System.Drawing.Point(12, 12)
        Me.grpGeneralOptions.Name = "grpGeneralOptions"
        Me.grpGeneralOptions.Size = New System.Drawing.Size(590, 367)
        Me.grpGeneralOptions.TabIndex = 2
        Me.grpGeneralOptions.TabStop = False
        Me.grpGeneralOptions.Text = "General Options"
        '
        'btnParentTechs
        '
        Me.btnParentTechs.Location = New System.Drawing.Point(494, 74)
        Me.btnParentTechs.Name = "btnParentTechs"
        Me.btnParentTechs.Size = New System.Drawing.Size(90, 23)
        Me.btnParentTechs.TabIndex = 24
        Me.btnParentTechs.Text = "Parent Techs"
        Me.btnParentTechs.UseVisualStyleBackColor = True
        '
        'grpAllows
        '
        Me.grpAllows.Controls.Add(Me.Label12)
        Me.grpAllows.Controls.Add(Me.Label11)
        Me.grpAllows.Controls.Add(Me.Label10)
        Me.grpAllows.Controls.Add(Me.Label9)
        Me.grpAllows.Controls.Add(Me.btnAddAllows)
        Me.grpAllows.Controls.Add(Me.Label8)
        Me.grpAllows.Controls.Add(Me.Label7)
        Me.grpAllows.Controls.Add(Me.Label6)
        Me.grpAllows.Controls.Add(Me.Label1)
        Me.grpAllows.Controls.Add(Me.numResearchCost)
        Me.grpAllows.Controls.Add(Me.numLiir)
        Me.grpAllows.Controls.Add(Me.numTarkas)
        Me.grpAllows.Controls.Add(Me.numHiver)
        Me.grpAllows.Controls.Add(Me.numZuul)
        Me.grpAllows.Controls.Add(Me.numHuman)
        Me.grpAllows.Controls.Add(Me.cboAllows)
        Me.grpAllows.Enabled = False
        Me.grpAllows.Location = New System.Drawing.Point(6, 247)
        Me.grpAllows.Name = "grpAllows"
        Me.grpAllows.Size = New System.Drawing.Size(578, 114)
        Me.grpAllows.TabIndex = 23
        Me.grpAllows.TabStop = False
        Me.grpAllows.Text = "Allows"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(8, 71)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(108, 13)
        Me.Label12.TabIndex = 35
        Me.Label12.Text = "Percentage chances:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(417, 71)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(34, 13)
        Me.Label11.TabIndex = 34
        Me.Label11.Text = "Liir %"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(342, 71)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 13)
        Me.Label10.TabIndex = 33
        Me.Label10.Text = "Tarkas %"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(268, 71)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(46, 13)
        Me.Label9.TabIndex = 32
        Me.Label9.Text = "Hiver %"
        '
        'btnAddAllows
        '
        Me.btnAddAllows.Location = New System.Drawing.Point(497, 13)
        Me.btnAddAllows.Name = "btnAddAllows"
        Me.btnAddAllows.Size = New System.Drawing.Size(75, 23)
        Me.btnAddAllows.TabIndex = 20
        Me.btnAddAllows.Text = "Add"
        Me.btnAddAllows.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(195, 71)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 13)
        Me.Label8.TabIndex = 31
        Me.Label8.Text = "Zuul %"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(123, 71)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 13)
        Me.Label7.TabIndex = 30
        Me.Label7.Text = "Human %"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 44)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 13)
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "Research Points:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(118, 13)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Tech research allowed:"
        '
        'numResearchCost
        '
        Me.numResearchCost.Increment = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numResearchCost.Location = New System.Drawing.Point(126, 42)
        Me.numResearchCost.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numResearchCost.Name = "numResearchCost"
        Me.numResearchCost.Size = New System.Drawing.Size(85, 21)
        Me.numResearchCost.TabIndex = 27
        '
        'numLiir
        '
        Me.numLiir.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numLiir.Location = New System.Drawing.Point(420, 87)
        Me.numLiir.Name = "numLiir"
        Me.numLiir.Size = New System.Drawing.Size(48, 21)
        Me.numLiir.TabIndex = 26
        '
        'numTarkas
        '
        Me.numTarkas.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numTarkas.Location = New System.Drawing.Point(345, 87)
        Me.numTarkas.Name = "numTarkas"
        Me.numTarkas.Size = New System.Drawing.Size(48, 21)
        Me.numTarkas.TabIndex = 25
        '
        'numHiver
        '
        Me.numHiver.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numHiver.Location = New System.Drawing.Point(271, 87)
        Me.numHiver.Name = "numHiver"
        Me.numHiver.Size = New System.Drawing.Size(48, 21)
        Me.numHiver.TabIndex = 24
        '
        'numZuul
        '
        Me.numZuul.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numZuul.Location = New System.Drawing.Point(198, 87)
        Me.numZuul.Name = "numZuul"
        Me.numZuul.Size = New System.Drawing.Size(48, 21)
        Me.numZuul.TabIndex = 23
        '
        'numHuman
        '
        Me.numHuman.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numHuman.Location = New System.Drawing.Point(126, 87)
        Me.numHuman.Name = "numHuman"
        Me.numHuman.Size = New System.Drawing.Size(48, 21)
        Me.numHuman.TabIndex = 22
        '
        'cboAllows
        '
        Me.cboAllows.FormattingEnabled = True
        Me.cboAllows.Location = New System.Drawing.Point(126, 15)
        Me.cboAllows.Name = "cboAllows"
        Me.cboAllows.Size = New System.Drawing.Size(168, 21)
        Me.cboAllows.TabIndex = 0
        '
        'grpSections
        '
        Me.grpSections.Controls.Add(Me.Label4)
        Me.grpSections.Controls.Add(Me.cboSections)
        Me.grpSections.Controls.Add(Me.btnAddSection)
        Me.grpSections.Enabled = False
        Me.grpSections.Location = New System.Drawing.Point(6, 151)
        Me.grpSections.Name = "grpSections"
        Me.grpSections.Size = New System.Drawing.Size(578, 42)
        Me.grpSections.TabIndex = 23
        Me.grpSections.TabStop = False
        Me.grpSections.Text = "Ship Sections"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(114, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Ship section to unlock:"
        '
        'cboSections
        '
        Me.cboSections.FormattingEnabled = True
        Me.cboSections.Location = New System.Drawing.Point(126, 15)
        Me.cboSections.Name = "cboSections"
        Me.cboSections.Size = New System.Drawing.Size(168, 21)
        Me.cboSections.TabIndex = 1
        '
        'btnAddSection
        '
        Me.btnAddSection.Location = New System.Drawing.Point(497, 13)
        Me.btnAddSection.Name = "btnAddSection"
        Me.btnAddSection.Size = New System.Drawing.Size(75, 23)
        Me.btnAddSection.TabIndex = 7
        Me.btnAddSection.Text = "Add"
        Me.btnAddSection.UseVisualStyleBackColor = True
        '
        'grpStrategy
        '
        Me.grpStrategy.Controls.Add(Me.Label3)
        Me.grpStrategy.Controls.Add(Me.Label2)
        Me.grpStrategy.Controls.Add(Me.cboStrategy)
        Me.grpStrategy.Controls.Add(Me.cboStrategyModification)
        Me.grpStrategy.Controls.Add(Me.btnAddStrategy)
        Me.grpStrategy.Enabled = False
        Me.grpStrategy.Location = New System.Drawing.Point(6, 199)
        Me.grpStrategy.Name = "grpStrategy"
        Me.grpStrategy.Size = New System.Drawing.Size(578, 42)
        Me.grpStrategy.TabIndex = 22
        Me.grpStrategy.TabStop = False
        Me.grpStrategy.Text = "Strategy"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(300, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(114, 13)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "Increase or Decrease:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(101, 13)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Strategy to modify:"
        '
        'cboStrategy
        '
        Me.cboStrategy.FormattingEnabled = True
        Me.cboStrategy.Location = New System.Drawing.Point(126, 15)
        Me.cboStrategy.Name = "cboStrategy"
        Me.cboStrategy.Size = New System.Drawing.Size(168, 21)
        Me.cboStrategy.TabIndex = 2
        '
        'cboStrategyModification
        '
        Me.cboStrategyModification.FormattingEnabled = True
        Me.cboStrategyModification.Items.AddRange(New Object() {"inc", "dec"})
        Me.cboStrategyModification.Location = New System.Drawing.Point(420, 15)
        Me.cboStrategyModification.Name = "cboStrategyModification"
        Me.cboStrategyModification.Size = New System.Drawing.Size(71, 21)
        Me.cboStrategyModification.TabIndex = 3
        '
        'btnAddStrategy
        '
        Me.btnAddStrategy.Location = New System.Drawing.Point(497, 13)
        Me.btnAddStrategy.Name = "btnAddStrategy"
        Me.btnAddStrategy.Size = New System.Drawing.Size(75, 23)
        Me.btnAddStrategy.TabIndex = 21
        Me.btnAddStrategy.Text = "Add"
        Me.btnAddStrategy.UseVisualStyleBackColor = True
        '
        'grpRequires
        '
        Me.grpRequires.Controls.Add(Me.Label5)
        Me.grpRequires.Controls.Add(Me.cboRequires)
        Me.grpRequires.Controls.Add(Me.btnAddRequires)
        Me.grpRequires.Enabled = False
        Me.grpRequires.Location = New System.Drawing.Point(6, 103)
        Me.grpRequires.Name = "grpRequires"
        Me.grpRequires.Size = New System.Drawing.Size(578, 42)
        Me.grpRequires.TabIndex = 19
        Me.grpRequires.TabStop = False
        Me.grpRequires.Text = "Requires"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Tech that is required:"
        '
        'cboRequires
        '
        Me.cboRequires.FormattingEnabled = True
        Me.cboRequires.Location = New System.Drawing.Point(126, 15)
        Me.cboRequires.Name = "cboRequires"
        Me.cboRequires.Size = New System.Drawing.Size(168, 21)
        Me.cboRequires.TabIndex = 0
        '
        'btnAddRequires
        '
        Me.btnAddRequires.Location = New System.Drawing.Point(497, 13)
        Me.btnAddRequires.Name = "btnAddRequires"
        Me.btnAddRequires.Size = New System.Drawing.Size(75, 23)
        Me.btnAddRequires.TabIndex = 6
        Me.btnAddRequires.Text = "Add"
        Me.btnAddRequires.UseVisualStyleBackColor = True
        '
        'txtTechDescription
        '
        Me.txtTechDescription.Location = New System.Drawing.Point(86, 47)
        Me.txtTechDescription.Name = "txtTechDescription"
        Me.txtTechDescription.Size = New System.Drawing.Size(498, 21)
        Me.txtTechDescription.TabIndex = 14
        '
        'lblTechDescription
        '
        Me.lblTechDescription.AutoSize = True
        Me.lblTechDescription.Location = New System.Drawing.Point(6, 47)
        Me.lblTechDescription.Name = "lblTechDescription"
        Me.lblTechDescription.Size = New System.Drawing.Size(60, 13)
        Me.lblTechDescription.TabIndex = 13
        Me.lblTechDescription.Text = "Description"
        '
        'txtTechName
        '
        Me.txtTechName.Location = New System.Drawing.Point(86, 20)
        Me.txtTechName.Name = "txtTechName"
        Me.txtTechName.Size = New System.Drawing.Size(203, 21)
        Me.txtTechName.TabIndex = 12
        '
        'lblTechName
        '
        Me.lblTechName.AutoSize = True
        Me.lblTechName.Location = New System.Drawing.Point(6, 20)
        Me.lblTechName.Name = "lblTechName"
        Me.lblTechName.Size = New System.Drawing.Size(60, 13)
        Me.lblTechName.TabIndex = 11
        Me.lblTechName.Text = "Tech Name"
        '
        'btnRequiresData
        '
        Me.btnRequiresData.Location = New System.Drawing.Point(13, 74)
        Me.btnRequiresData.Name = "btnRequiresData"
        Me.btnRequiresData.Size = New System.Drawing.Size(88, 23)
        Me.btnRequiresData.TabIndex = 10
        Me.btnRequiresData.Text = "Requires Data"
        Me.btnRequiresData.UseVisualStyleBackColor = True
        '
        'btnStrategyData
        '
        Me.btnStrategyData.Location = New System.Drawing.Point(201, 74)
        Me.btnStrategyData.Name = "btnStrategyData"
        Me.btnStrategyData.Size = New System.Drawing.Size(88, 23)
        Me.btnStrategyData.TabIndex = 9
        Me.btnStrategyData.Text = "Strategy Data"
        Me.btnStrategyData.UseVisualStyleBackColor = True
        '
        'btnAllowsData
        '
        Me.btnAllowsData.Location = New System.Drawing.Point(295, 74)
        Me.btnAllowsData.Name = "btnAllowsData"
        Me.btnAllowsData.Size = New System.Drawing.Size(88, 23)
        Me.btnAllowsData.TabIndex = 8
        Me.btnAllowsData.Text = "Allows Data"
        Me.btnAllowsData.UseVisualStyleBackColor = True
        '
        'btnShipSections
        '
        Me.btnShipSections.Location = New System.Drawing.Point(107, 74)
        Me.btnShipSections.Name = "btnShipSections"
        Me.btnShipSections.Size = New System.Drawing.Size(88, 23)
        Me.btnShipSections.TabIndex = 7
        Me.btnShipSections.Text = "Ship Sections"
        Me.btnShipSections.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(509, 18)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'grdStrategy
        '
        Me.grdStrategy.AllowUserToAddRows = False
        Me.grdStrategy.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdStrategy.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.StrategyTechID, Me.StrategyName, Me.Modification})
        Me.grdStrategy.Location = New System.Drawing.Point(12, 385)
        Me.grdStrategy.Name = "grdStrategy"
        Me.grdStrategy.Size = New System.Drawing.Size(590, 171)
        Me.grdStrategy.TabIndex = 3
        '
        'StrategyTechID
        '
        Me.StrategyTechID.DataPropertyName = "TechID"
        Me.StrategyTechID.HeaderText = "TechID"
        Me.StrategyTechID.Name = "StrategyTechID"
        Me.StrategyTechID.ReadOnly = True
        Me.StrategyTechID.Visible = False
        '
        'StrategyName
        '
        Me.StrategyName.DataPropertyName = "StrategyName"
        Me.StrategyName.HeaderText = "Name"
        Me.StrategyName.Name = "StrategyName"
        Me.StrategyName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'Modification
        '
        Me.Modification.DataPropertyName = "Modification"
        Me.Modification.HeaderText = "Modification"
        Me.Modification.Name = "Modification"
        Me.Modification.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Modification.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'grdShip
        '
        Me.grdShip.AllowUserToAddRows = False
        Me.grdShip.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdShip.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ShipTechID, Me.ShipName})
        Me.grdShip.Location = New System.Drawing.Point(12, 385)
        Me.grdShip.Name = "grdShip"
        Me.grdShip.Size = New System.Drawing.Size(590, 171)
        Me.grdShip.TabIndex = 4
        '
        'ShipTechID
        '
        Me.ShipTechID.DataPropertyName = "TechID"
        Me.ShipTechID.HeaderText = "TechID"
        Me.ShipTechID.Name = "ShipTechID"
        Me.ShipTechID.ReadOnly = True
        Me.ShipTechID.Visible = False
        '
        'ShipName
        '
        Me.ShipName.DataPropertyName = "ShipName"
        Me.ShipName.HeaderText = "Name"
        Me.ShipName.Name = "ShipName"
        Me.ShipName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'grdRequires
        '
        Me.grdRequires.AllowUserToAddRows = False
        Me.grdRequires.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdRequires.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.RequiresTechID, Me.RequiresName})
        Me.grdRequires.Location = New System.Drawing.Point(12, 385)
        Me.grdRequires.Name = "grdRequires"
        Me.grdRequires.Size = New System.Drawing.Size(590, 171)
        Me.grdRequires.TabIndex = 5
        '
        'RequiresTechID
        '
        Me.RequiresTechID.DataPropertyName = "TechID"
        Me.RequiresTechID.HeaderText = "TechID"
        Me.RequiresTechID.Name = "RequiresTechID"
        Me.RequiresTechID.ReadOnly = True
        Me.RequiresTechID.Visible = False
        '
        'RequiresName
        '
        Me.RequiresName.DataPropertyName = "RequiresName"
        Me.RequiresName.HeaderText = "Name"
        Me.RequiresName.Name = "RequiresName"
        Me.RequiresName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.RequiresName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TechTreeDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(614, 568)
        Me.Controls.Add(Me.grpGeneralOptions)
        Me.Controls.Add(Me.grdAllows)
        Me.Controls.Add(Me.grdRequires)
        Me.Controls.Add(Me.grdShip)
        Me.Controls.Add(Me.grdStrategy)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "TechTreeDetails"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Tech Tree Details"
        CType(Me.grdAllows, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpGeneralOptions.ResumeLayout(False)
        Me.grpGeneralOptions.PerformLayout()
        Me.grpAllows.ResumeLayout(False)
        Me.grpAllows.PerformLayout()
        CType(Me.numResearchCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numLiir, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTarkas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numHiver, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numZuul, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numHuman, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSections.ResumeLayout(False)
        Me.grpSections.PerformLayout()
        Me.grpStrategy.ResumeLayout(False)
        Me.grpStrategy.PerformLayout()
        Me.grpRequires.ResumeLayout(False)
        Me.grpRequires.PerformLayout()
        CType(Me.grdStrategy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdShip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdRequires, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdAllows As System.Windows.Forms.DataGridView
    Friend WithEvents grpGeneralOptions As System.Windows.Forms.GroupBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnAddRequires As System.Windows.Forms.Button
    Friend WithEvents grdStrategy As System.Windows.Forms.DataGridView
    Friend WithEvents grdShip As System.Windows.Forms.DataGridView
    Friend WithEvents grdRequires As System.Windows.Forms.DataGridView
    Friend WithEvents btnRequiresData As System.Windows.Forms.Button
    Friend WithEvents btnStrategyData As System.Windows.Forms.Button
    Friend WithEvents btnAllowsData As System.Windows.Forms.Button
    Friend WithEvents btnShipSections As System.Windows.Forms.Button
    Friend WithEvents ShipTechID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ShipName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RequiresTechID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RequiresName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StrategyTechID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StrategyName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Modification As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtTechDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblTechDescription As System.Windows.Forms.Label
    Friend WithEvents txtTechName As System.Windows.Forms.TextBox
    Friend WithEvents lblTechName As System.Windows.Forms.Label
    Friend WithEvents cboRequires As System.Windows.Forms.ComboBox
    Friend WithEvents cboSections As System.Windows.Forms.ComboBox
    Friend WithEvents cboStrategyModification As System.Windows.Forms.ComboBox
    Friend WithEvents cboStrategy As System.Windows.Forms.ComboBox
    Friend WithEvents cboAllows As System.Windows.Forms.ComboBox
    Friend WithEvents grpRequires As System.Windows.Forms.GroupBox
    Friend WithEvents grpStrategy As System.Windows.Forms.GroupBox
    Friend WithEvents grpAllows As System.Windows.Forms.GroupBox
    Friend WithEvents btnAddStrategy As System.Windows.Forms.Button
    Friend WithEvents btnAddAllows As System.Windows.Forms.Button
    Friend WithEvents btnAddSection As System.Windows.Forms.Button
    Friend WithEvents grpSections As System.Windows.Forms.GroupBox
    Friend WithEvents numLiir As System.Windows.Forms.NumericUpDown
    Friend WithEvents numTarkas As System.Windows.Forms.NumericUpDown
    Friend WithEvents numHiver As System.Windows.Forms.NumericUpDown
    Friend WithEvents numZuul As System.Windows.Forms.NumericUpDown
    Friend WithEvents numHuman As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents numResearchCost As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents AllowsTechID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AllowsName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ResearchCost As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Human As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Zuul As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hiver As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Tarkas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Liir As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnParentTechs As System.Windows.Forms.Button
End Class
