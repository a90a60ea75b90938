<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Analyser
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Analyser))
        Me.grpUserOptions = New System.Windows.Forms.GroupBox
        Me.btnLoadGameData = New System.Windows.Forms.Button
        Me.btnLoadShipSectionData = New System.Windows.Forms.Button
        Me.btnFindStringsFile = New System.Windows.Forms.Button
        Me.txtStringsFile = New System.Windows.Forms.TextBox
        Me.lblStringsFile = New System.Windows.Forms.Label
        Me.picWeaponRed = New System.Windows.Forms.PictureBox
        Me.picTechTreeRed = New System.Windows.Forms.PictureBox
        Me.btnLoadWeaponData = New System.Windows.Forms.Button
        Me.btnLoadTechTreeData = New System.Windows.Forms.Button
        Me.btnFindWeaponFolder = New System.Windows.Forms.Button
        Me.btnFindTechTreeFile = New System.Windows.Forms.Button
        Me.txtWeaponFolder = New System.Windows.Forms.TextBox
        Me.txtTechTreeFile = New System.Windows.Forms.TextBox
        Me.lblWeaponDataFolder = New System.Windows.Forms.Label
        Me.lblTechTreeFile = New System.Windows.Forms.Label
        Me.picStringsRed = New System.Windows.Forms.PictureBox
        Me.picTechTreeGreen = New System.Windows.Forms.PictureBox
        Me.picStringsGreen = New System.Windows.Forms.PictureBox
        Me.picWeaponGreen = New System.Windows.Forms.PictureBox
        Me.btnAbout = New System.Windows.Forms.Button
        Me.btnRemoveAllSotSAMods = New System.Windows.Forms.Button
        Me.btnLoadSotSFiles = New System.Windows.Forms.Button
        Me.btnGameOptions = New System.Windows.Forms.Button
        Me.btnShipSectionOptions = New System.Windows.Forms.Button
        Me.btnFindSotSFolder = New System.Windows.Forms.Button
        Me.btnOutput = New System.Windows.Forms.Button
        Me.btnClearData = New System.Windows.Forms.Button
        Me.btnWeaponOptions = New System.Windows.Forms.Button
        Me.btnTechTreeOptions = New System.Windows.Forms.Button
        Me.tabData = New System.Windows.Forms.TabControl
        Me.TechTreeAnalysis = New System.Windows.Forms.TabPage
        Me.grdTechTreeData = New System.Windows.Forms.DataGridView
        Me.TechID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TechName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GameName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GameDescription = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Family = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Threat = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Type = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OptionCost = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Group = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UnlockExplicitly = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.Weapon = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.WeaponAnalysis = New System.Windows.Forms.TabPage
        Me.grdWeaponData = New System.Windows.Forms.DataGridView
        Me.ShipSectionAnalysis = New System.Windows.Forms.TabPage
        Me.Label1 = New System.Windows.Forms.Label
        Me.GameAnalysis = New System.Windows.Forms.TabPage
        Me.Label2 = New System.Windows.Forms.Label
        Me.grpGeneralOptions = New System.Windows.Forms.GroupBox
        Me.grpUserOptions.SuspendLayout()
        CType(Me.picWeaponRed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTechTreeRed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStringsRed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTechTreeGreen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStringsGreen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWeaponGreen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabData.SuspendLayout()
        Me.TechTreeAnalysis.SuspendLayout()
        CType(Me.grdTechTreeData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WeaponAnalysis.SuspendLayout()
        CType(Me.grdWeaponData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ShipSectionAnalysis.SuspendLayout()
        Me.GameAnalysis.SuspendLayout()
        Me.grpGeneralOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpUserOptions
        '
        Me.grpUserOptions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpUserOptions.Controls.Add(Me.btnLoadGameData)
        Me.grpUserOptions.Controls.Add(Me.btnLoadShipSectionData)
        Me.grpUserOptions.Controls.Add(Me.btnFindStringsFile)
        Me.grpUserOptions.Controls.Add(Me.txtStringsFile)
        Me.grpUserOptions.Controls.Add(Me.lblStringsFile)
        Me.grpUserOptions.Controls.Add(Me.picWeaponRed)
        Me.grpUserOptions.Controls.Add(Me.picTechTreeRed)
        Me.grpUserOptions.Controls.Add(Me.btnLoadWeaponData)
        Me.grpUserOptions.Controls.Add(Me.btnLoadTechTreeData)
        Me.grpUserOptions.Controls.Add(Me.btnFindWeaponFolder)
        Me.grpUserOptions.Controls.Add(Me.btnFindTechTreeFile)
        Me.grpUserOptions.Controls.Add(Me.txtWeaponFolder)
        Me.grpUserOptions.Controls.Add(Me.txtTechTreeFile)
        Me.grpUserOptions.Controls.Add(Me.lblWeaponDataFolder)
        Me.grpUserOptions.Controls.Add(Me.lblTechTreeFile)
        Me.grpUserOptions.Controls.Add(Me.picStringsRed)
        Me.grpUserOptions.Controls.Add(Me.picTechTreeGreen)
        Me.grpUserOptions.Controls.Add(Me.picStringsGreen)
        Me.grpUserOptions.Controls.Add(Me.picWeaponGreen)
        Me.grpUserOptions.Location = New System.Drawing.Point(299, 12)
        Me.grpUserOptions.Name = "grpUserOptions"
        Me.grpUserOptions.Size = New System.Drawing.Size(481, 193)
        Me.grpUserOptions.TabIndex = 0
        Me.grpUserOptions.TabStop = False
        Me.grpUserOptions.Text = "User Options"
        '
        'btnLoadGameData
        '
        Me.btnLoadGameData.Location = New System.Drawing.Point(360, 163)
        Me.btnLoadGameData.Name = "btnLoadGameData"
        Me.btnLoadGameData.Size = New System.Drawing.Size(113, 23)
        Me.btnLoadGameData.TabIndex = 29
        Me.btnLoadGameData.Text = "Load Game Data"
        Me.btnLoadGameData.UseVisualStyleBackColor = True
        '
        'btnLoadShipSectionData
        '
        Me.btnLoadShipSectionData.Location = New System.Drawing.Point(242, 163)
        Me.btnLoadShipSectionData.Name = "btnLoadShipSectionData"
        Me.btnLoadShipSectionData.Size = New System.Drawing.Size(113, 23)
        Me.btnLoadShipSectionData.TabIndex = 27
        Me.btnLoadShipSectionData.Text = "Load Ship Sections"
        Me.btnLoadShipSectionData.UseVisualStyleBackColor = True
        '
        'btnFindStringsFile
        '
        Me.btnFindStringsFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindStringsFile.Location = New System.Drawing.Point(421, 50)
        Me.btnFindStringsFile.Name = "btnFindStringsFile"
        Me.btnFindStringsFile.Size = New System.Drawing.Size(27, 21)
        Me.btnFindStringsFile.TabIndex = 21
        Me.btnFindStringsFile.Text = "..."
        Me.btnFindStringsFile.UseVisualStyleBackColor = True
        '
        'txtStringsFile
        '
        Me.txtStringsFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtStringsFile.Location = New System.Drawing.Point(118, 50)
        Me.txtStringsFile.Name = "txtStringsFile"
        Me.txtStringsFile.Size = New System.Drawing.Size(297, 21)
        Me.txtStringsFile.TabIndex = 20
        '
        'lblStringsFile
        '
        Me.lblStringsFile.AutoSize = True
        Me.lblStringsFile.Location = New System.Drawing.Point(6, 53)
        Me.lblStringsFile.Name = "lblStringsFile"
        Me.lblStringsFile.Size = New System.Drawing.Size(59, 13)
        Me.lblStringsFile.TabIndex = 19
        Me.lblStringsFile.Text = "Strings File"
        '
        'picWeaponRed
        '
        Me.picWeaponRed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picWeaponRed.Image = CType(resources.GetObject("picWeaponRed.Image"), System.Drawing.Image)
        Me.picWeaponRed.Location = New System.Drawing.Point(454, 78)
        Me.picWeaponRed.Name = "picWeaponRed"
        Me.picWeaponRed.Size = New System.Drawing.Size(21, 21)
        Me.picWeaponRed.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picWeaponRed.TabIndex = 17
        Me.picWeaponRed.TabStop = False
        '
        'picTechTreeRed
        '
        Me.picTechTreeRed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picTechTreeRed.Image = CType(resources.GetObject("picTechTreeRed.Image"), System.Drawing.Image)
        Me.picTechTreeRed.Location = New System.Drawing.Point(454, 23)
        Me.picTechTreeRed.Name = "picTechTreeRed"
        Me.picTechTreeRed.Size = New System.Drawing.Size(21, 21)
        Me.picTechTreeRed.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picTechTreeRed.TabIndex = 15
        Me.picTechTreeRed.TabStop = False
        '
        'btnLoadWeaponData
        '
        Me.btnLoadWeaponData.Location = New System.Drawing.Point(124, 163)
        Me.btnLoadWeaponData.Name = "btnLoadWeaponData"
        Me.btnLoadWeaponData.Size = New System.Drawing.Size(113, 23)
        Me.btnLoadWeaponData.TabIndex = 11
        Me.btnLoadWeaponData.Text = "Load Weapon Data"
        Me.btnLoadWeaponData.UseVisualStyleBackColor = True
        '
        'btnLoadTechTreeData
        '
        Me.btnLoadTechTreeData.Location = New System.Drawing.Point(6, 163)
        Me.btnLoadTechTreeData.Name = "btnLoadTechTreeData"
        Me.btnLoadTechTreeData.Size = New System.Drawing.Size(113, 23)
        Me.btnLoadTechTreeData.TabIndex = 10
        Me.btnLoadTechTreeData.Text = "Load Tech Tree"
        Me.btnLoadTechTreeData.UseVisualStyleBackColor = True
        '
        'btnFindWeaponFolder
        '
        Me.btnFindWeaponFolder.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindWeaponFolder.Location = New System.Drawing.Point(421, 78)
        Me.btnFindWeaponFolder.Name = "btnFindWeaponFolder"
        Me.btnFindWeaponFolder.Size = New System.Drawing.Size(27, 21)
        Me.btnFindWeaponFolder.TabIndex = 5
        Me.btnFindWeaponFolder.Text = "..."
        Me.btnFindWeaponFolder.UseVisualStyleBackColor = True
        '
        'btnFindTechTreeFile
        '
        Me.btnFindTechTreeFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindTechTreeFile.Location = New System.Drawing.Point(421, 23)
        Me.btnFindTechTreeFile.Name = "btnFindTechTreeFile"
        Me.btnFindTechTreeFile.Size = New System.Drawing.Size(27, 21)
        Me.btnFindTechTreeFile.TabIndex = 4
        Me.btnFindTechTreeFile.Text = "..."
        Me.btnFindTechTreeFile.UseVisualStyleBackColor = True
        '
        'txtWeaponFolder
        '
        Me.txtWeaponFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWeaponFolder.Location = New System.Drawing.Point(118, 78)
        Me.txtWeaponFolder.Name = "txtWeaponFolder"
        Me.txtWeaponFolder.Size = New System.Drawing.Size(297, 21)
        Me.txtWeaponFolder.TabIndex = 3
        '
        'txtTechTreeFile
        '
        Me.txtTechTreeFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTechTreeFile.Location = New System.Drawing.Point(118, 23)
        Me.txtTechTreeFile.Name = "txtTechTreeFile"
        Me.txtTechTreeFile.Size = New System.Drawing.Size(297, 21)
        Me.txtTechTreeFile.TabIndex = 2
        '
        'lblWeaponDataFolder
        '
        Me.lblWeaponDataFolder.AutoSize = True
        Me.lblWeaponDataFolder.Location = New System.Drawing.Point(6, 81)
        Me.lblWeaponDataFolder.Name = "lblWeaponDataFolder"
        Me.lblWeaponDataFolder.Size = New System.Drawing.Size(106, 13)
        Me.lblWeaponDataFolder.TabIndex = 1
        Me.lblWeaponDataFolder.Text = "Weapon Data Folder"
        '
        'lblTechTreeFile
        '
        Me.lblTechTreeFile.AutoSize = True
        Me.lblTechTreeFile.Location = New System.Drawing.Point(6, 26)
        Me.lblTechTreeFile.Name = "lblTechTreeFile"
        Me.lblTechTreeFile.Size = New System.Drawing.Size(74, 13)
        Me.lblTechTreeFile.TabIndex = 0
        Me.lblTechTreeFile.Text = "Tech Tree File"
        '
        'picStringsRed
        '
        Me.picStringsRed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picStringsRed.Image = CType(resources.GetObject("picStringsRed.Image"), System.Drawing.Image)
        Me.picStringsRed.Location = New System.Drawing.Point(454, 50)
        Me.picStringsRed.Name = "picStringsRed"
        Me.picStringsRed.Size = New System.Drawing.Size(21, 21)
        Me.picStringsRed.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picStringsRed.TabIndex = 22
        Me.picStringsRed.TabStop = False
        '
        'picTechTreeGreen
        '
        Me.picTechTreeGreen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picTechTreeGreen.Image = CType(resources.GetObject("picTechTreeGreen.Image"), System.Drawing.Image)
        Me.picTechTreeGreen.Location = New System.Drawing.Point(454, 23)
        Me.picTechTreeGreen.Name = "picTechTreeGreen"
        Me.picTechTreeGreen.Size = New System.Drawing.Size(21, 21)
        Me.picTechTreeGreen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picTechTreeGreen.TabIndex = 16
        Me.picTechTreeGreen.TabStop = False
        '
        'picStringsGreen
        '
        Me.picStringsGreen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picStringsGreen.Image = CType(resources.GetObject("picStringsGreen.Image"), System.Drawing.Image)
        Me.picStringsGreen.Location = New System.Drawing.Point(454, 50)
        Me.picStringsGreen.Name = "picStringsGreen"
        Me.picStringsGreen.Size = New System.Drawing.Size(21, 21)
        Me.picStringsGreen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picStringsGreen.TabIndex = 23
        Me.picStringsGreen.TabStop = False
        '
        'picWeaponGreen
        '
        Me.picWeaponGreen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picWeaponGreen.Image = CType(resources.GetObject("picWeaponGreen.Image"), System.Drawing.Image)
        Me.picWeaponGreen.Location = New System.Drawing.Point(454, 78)
        Me.picWeaponGreen.Name = "picWeaponGreen"
        Me.picWeaponGreen.Size = New System.Drawing.Size(21, 21)
        Me.picWeaponGreen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picWeaponGreen.TabIndex = 18
        Me.picWeaponGreen.TabStop = False
        '
        'btnAbout
        '
        Me.btnAbout.Location = New System.Drawing.Point(10, 163)
        Me.btnAbout.Name = "btnAbout"
        Me.btnAbout.Size = New System.Drawing.Size(129, 23)
        Me.btnAbout.TabIndex = 33
        Me.btnAbout.Text = "About"
        Me.btnAbout.UseVisualStyleBackColor = True
        '
        'btnRemoveAllSotSAMods
        '
        Me.btnRemoveAllSotSAMods.Location = New System.Drawing.Point(10, 134)
        Me.btnRemoveAllSotSAMods.Name = "btnRemoveAllSotSAMods"
        Me.btnRemoveAllSotSAMods.Size = New System.Drawing.Size(129, 23)
        Me.btnRemoveAllSotSAMods.TabIndex = 32
        Me.btnRemoveAllSotSAMods.Text = "Remove All SotSA Mods"
        Me.btnRemoveAllSotSAMods.UseVisualStyleBackColor = True
        '
        'btnLoadSotSFiles
        '
        Me.btnLoadSotSFiles.Location = New System.Drawing.Point(10, 76)
        Me.btnLoadSotSFiles.Name = "btnLoadSotSFiles"
        Me.btnLoadSotSFiles.Size = New System.Drawing.Size(129, 23)
        Me.btnLoadSotSFiles.TabIndex = 31
        Me.btnLoadSotSFiles.Text = "Load SotS Files"
        Me.btnLoadSotSFiles.UseVisualStyleBackColor = True
        '
        'btnGameOptions
        '
        Me.btnGameOptions.Enabled = False
        Me.btnGameOptions.Location = New System.Drawing.Point(145, 105)
        Me.btnGameOptions.Name = "btnGameOptions"
        Me.btnGameOptions.Size = New System.Drawing.Size(126, 23)
        Me.btnGameOptions.TabIndex = 30
        Me.btnGameOptions.Text = "Game Options"
        Me.btnGameOptions.UseVisualStyleBackColor = True
        '
        'btnShipSectionOptions
        '
        Me.btnShipSectionOptions.Enabled = False
        Me.btnShipSectionOptions.Location = New System.Drawing.Point(145, 76)
        Me.btnShipSectionOptions.Name = "btnShipSectionOptions"
        Me.btnShipSectionOptions.Size = New System.Drawing.Size(126, 23)
        Me.btnShipSectionOptions.TabIndex = 28
        Me.btnShipSectionOptions.Text = "Ship Section Options"
        Me.btnShipSectionOptions.UseVisualStyleBackColor = True
        '
        'btnFindSotSFolder
        '
        Me.btnFindSotSFolder.Location = New System.Drawing.Point(10, 18)
        Me.btnFindSotSFolder.Name = "btnFindSotSFolder"
        Me.btnFindSotSFolder.Size = New System.Drawing.Size(129, 23)
        Me.btnFindSotSFolder.TabIndex = 26
        Me.btnFindSotSFolder.Text = "Find SotS Folder"
        Me.btnFindSotSFolder.UseVisualStyleBackColor = True
        '
        'btnOutput
        '
        Me.btnOutput.Location = New System.Drawing.Point(10, 47)
        Me.btnOutput.Name = "btnOutput"
        Me.btnOutput.Size = New System.Drawing.Size(129, 23)
        Me.btnOutput.TabIndex = 24
        Me.btnOutput.Text = "Output"
        Me.btnOutput.UseVisualStyleBackColor = True
        '
        'btnClearData
        '
        Me.btnClearData.Location = New System.Drawing.Point(10, 105)
        Me.btnClearData.Name = "btnClearData"
        Me.btnClearData.Size = New System.Drawing.Size(129, 23)
        Me.btnClearData.TabIndex = 14
        Me.btnClearData.Text = "Clear All Data"
        Me.btnClearData.UseVisualStyleBackColor = True
        '
        'btnWeaponOptions
        '
        Me.btnWeaponOptions.Enabled = False
        Me.btnWeaponOptions.Location = New System.Drawing.Point(145, 47)
        Me.btnWeaponOptions.Name = "btnWeaponOptions"
        Me.btnWeaponOptions.Size = New System.Drawing.Size(126, 23)
        Me.btnWeaponOptions.TabIndex = 13
        Me.btnWeaponOptions.Text = "Weapon Options"
        Me.btnWeaponOptions.UseVisualStyleBackColor = True
        '
        'btnTechTreeOptions
        '
        Me.btnTechTreeOptions.Location = New System.Drawing.Point(145, 18)
        Me.btnTechTreeOptions.Name = "btnTechTreeOptions"
        Me.btnTechTreeOptions.Size = New System.Drawing.Size(126, 23)
        Me.btnTechTreeOptions.TabIndex = 12
        Me.btnTechTreeOptions.Text = "Tech Tree Options"
        Me.btnTechTreeOptions.UseVisualStyleBackColor = True
        '
        'tabData
        '
        Me.tabData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabData.Controls.Add(Me.TechTreeAnalysis)
        Me.tabData.Controls.Add(Me.WeaponAnalysis)
        Me.tabData.Controls.Add(Me.ShipSectionAnalysis)
        Me.tabData.Controls.Add(Me.GameAnalysis)
        Me.tabData.Location = New System.Drawing.Point(12, 211)
        Me.tabData.Name = "tabData"
        Me.tabData.SelectedIndex = 0
        Me.tabData.Size = New System.Drawing.Size(768, 343)
        Me.tabData.TabIndex = 1
        '
        'TechTreeAnalysis
        '
        Me.TechTreeAnalysis.Controls.Add(Me.grdTechTreeData)
        Me.TechTreeAnalysis.Location = New System.Drawing.Point(4, 22)
        Me.TechTreeAnalysis.Name = "TechTreeAnalysis"
        Me.TechTreeAnalysis.Padding = New System.Windows.Forms.Padding(3)
        Me.TechTreeAnalysis.Size = New System.Drawing.Size(760, 317)
        Me.TechTreeAnalysis.TabIndex = 0
        Me.TechTreeAnalysis.Text = "Tech Tree Analysis"
        Me.TechTreeAnalysis.UseVisualStyleBackColor = True
        '
        'grdTechTreeData
        '
        Me.grdTechTreeData.AllowUserToAddRows = False
        Me.grdTechTreeData.AllowUserToDeleteRows = False
        Me.grdTechTreeData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdTechTreeData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdTechTreeData.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TechID, Me.TechName, Me.GameName, Me.GameDescription, Me.Family, Me.Threat, Me.Type, Me.OptionCost, Me.Group, Me.UnlockExplicitly, Me.Weapon})
        Me.grdTechTreeData.Location = New System.Drawing.Point(6, 6)
        Me.grdTechTreeData.MultiSelect = False
        Me.grdTechTreeData.Name = "grdTechTreeData"
        Me.grdTechTreeData.Size = New System.Drawing.Size(748, 305)
        Me.grdTechTreeData.TabIndex = 0
        '
        'TechID
        '
        Me.TechID.DataPropertyName = "TechID"
        Me.TechID.HeaderText = "TechID"
        Me.TechID.Name = "TechID"
        Me.TechID.ReadOnly = True
        Me.TechID.Visible = False
        '
        'TechName
        '
        Me.TechName.DataPropertyName = "TechName"
        Me.TechName.HeaderText = "Name"
        Me.TechName.Name = "TechName"
        Me.TechName.ReadOnly = True
        Me.TechName.Visible = False
        '
        'GameName
        '
        Me.GameName.DataPropertyName = "GameName"
        Me.GameName.HeaderText = "Name"
        Me.GameName.Name = "GameName"
        Me.GameName.ReadOnly = True
        '
        'GameDescription
        '
        Me.GameDescription.DataPropertyName = "GameDescription"
        Me.GameDescription.HeaderText = "Description"
        Me.GameDescription.Name = "GameDescription"
        Me.GameDescription.ReadOnly = True
        '
        'Family
        '
        Me.Family.DataPropertyName = "Family"
        Me.Family.HeaderText = "Family"
        Me.Family.Name = "Family"
        Me.Family.ReadOnly = True
        '
        'Threat
        '
        Me.Threat.DataPropertyName = "Threat"
        Me.Threat.HeaderText = "Threat"
        Me.Threat.Name = "Threat"
        '
        'Type
        '
        Me.Type.DataPropertyName = "Type"
        Me.Type.HeaderText = "Type"
        Me.Type.Name = "Type"
        Me.Type.ReadOnly = True
        '
        'OptionCost
        '
        Me.OptionCost.DataPropertyName = "OptionCost"
        Me.OptionCost.HeaderText = "Option Cost"
        Me.OptionCost.Name = "OptionCost"
        '
        'Group
        '
        Me.Group.DataPropertyName = "Group"
        Me.Group.HeaderText = "Group"
        Me.Group.Name = "Group"
        Me.Group.ReadOnly = True
        '
        'UnlockExplicitly
        '
        Me.UnlockExplicitly.DataPropertyName = "UnlockExplicitly"
        Me.UnlockExplicitly.HeaderText = "Unlock Explicitly"
        Me.UnlockExplicitly.Name = "UnlockExplicitly"
        Me.UnlockExplicitly.ReadOnly = True
        '
        'Weapon
        '
        Me.Weapon.DataPropertyName = "Weapon"
        Me.Weapon.HeaderText = "Weapon"
        Me.Weapon.Name = "Weapon"
        '
        'WeaponAnalysis
        '
        Me.WeaponAnalysis.Controls.Add(Me.grdWeaponData)
        Me.WeaponAnalysis.Location = New System.Drawing.Point(4, 22)
        Me.WeaponAnalysis.Name = "WeaponAnalysis"
        Me.WeaponAnalysis.Padding = New System.Windows.Forms.Padding(3)
        Me.WeaponAnalysis.Size = New System.Drawing.Size(760, 317)
        Me.WeaponAnalysis.TabIndex = 1
        Me.WeaponAnalysis.Text = "Weapon Analysis"
        Me.WeaponAnalysis.UseVisualStyleBackColor = True
        '
        'grdWeaponData
        '
        Me.grdWeaponData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdWeaponData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdWeaponData.Location = New System.Drawing.Point(6, 6)
        Me.grdWeaponData.Name = "grdWeaponData"
        Me.grdWeaponData.ReadOnly = True
        Me.grdWeaponData.Size = New System.Drawing.Size(748, 305)
        Me.grdWeaponData.TabIndex = 1
        '
        'ShipSectionAnalysis
        '
        Me.ShipSectionAnalysis.Controls.Add(Me.Label1)
        Me.ShipSectionAnalysis.Location = New System.Drawing.Point(4, 22)
        Me.ShipSectionAnalysis.Name = "ShipSectionAnalysis"
        Me.ShipSectionAnalysis.Size = New System.Drawing.Size(760, 317)
        Me.ShipSectionAnalysis.TabIndex = 2
        Me.ShipSectionAnalysis.Text = "Ship Section Analysis"
        Me.ShipSectionAnalysis.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(70, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(133, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Nothing to see here yet!!!"
        '
        'GameAnalysis
        '
        Me.GameAnalysis.Controls.Add(Me.Label2)
        Me.GameAnalysis.Location = New System.Drawing.Point(4, 22)
        Me.GameAnalysis.Name = "GameAnalysis"
        Me.GameAnalysis.Size = New System.Drawing.Size(760, 317)
        Me.GameAnalysis.TabIndex = 3
        Me.GameAnalysis.Text = "Game Analysis"
        Me.GameAnalysis.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(59, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(133, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Nothing to see here yet!!!"
        '
        'grpGeneralOptions
        '
        Me.grpGeneralOptions.Controls.Add(Me.btnGameOptions)
        Me.grpGeneralOptions.Controls.Add(Me.btnShipSectionOptions)
        Me.grpGeneralOptions.Controls.Add(Me.btnAbout)
        Me.grpGeneralOptions.Controls.Add(Me.btnFindSotSFolder)
        Me.grpGeneralOptions.Controls.Add(Me.btnRemoveAllSotSAMods)
        Me.grpGeneralOptions.Controls.Add(Me.btnClearData)
        Me.grpGeneralOptions.Controls.Add(Me.btnLoadSotSFiles)
        Me.grpGeneralOptions.Controls.Add(Me.btnOutput)
        Me.grpGeneralOptions.Controls.Add(Me.btnTechTreeOptions)
        Me.grpGeneralOptions.Controls.Add(Me.btnWeaponOptions)
        Me.grpGeneralOptions.Location = New System.Drawing.Point(12, 12)
        Me.grpGeneralOptions.Name = "grpGeneralOptions"
        Me.grpGeneralOptions.Size = New System.Drawing.Size(281, 193)
        Me.grpGeneralOptions.TabIndex = 2
        Me.grpGeneralOptions.TabStop = False
        Me.grpGeneralOptions.Text = "General Options"
        '
        'Analyser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.grpGeneralOptions)
        Me.Controls.Add(Me.tabData)
        Me.Controls.Add(Me.grpUserOptions)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(800, 600)
        Me.Name = "Analyser"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SotS Analyser"
        Me.grpUserOptions.ResumeLayout(False)
        Me.grpUserOptions.PerformLayout()
        CType(Me.picWeaponRed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTechTreeRed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStringsRed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTechTreeGreen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStringsGreen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWeaponGreen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabData.ResumeLayout(False)
        Me.TechTreeAnalysis.ResumeLayout(False)
        CType(Me.grdTechTreeData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WeaponAnalysis.ResumeLayout(False)
        CType(Me.grdWeaponData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ShipSectionAnalysis.ResumeLayout(False)
        Me.ShipSectionAnalysis.PerformLayout()
        Me.GameAnalysis.ResumeLayout(False)
        Me.GameAnalysis.PerformLayout()
        Me.grpGeneralOptions.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpUserOptions As System.Windows.Forms.GroupBox
    Friend WithEvents lblWeaponDataFolder As System.Windows.Forms.Label
    Friend WithEvents lblTechTreeFile As System.Windows.Forms.Label
    Friend WithEvents btnFindWeaponFolder As System.Windows.Forms.Button
    Friend WithEvents btnFindTechTreeFile As System.Windows.Forms.Button
    Friend WithEvents txtWeaponFolder As System.Windows.Forms.TextBox
    Friend WithEvents txtTechTreeFile As System.Windows.Forms.TextBox
    Friend WithEvents btnClearData As System.Windows.Forms.Button
    Friend WithEvents btnWeaponOptions As System.Windows.Forms.Button
    Friend WithEvents btnTechTreeOptions As System.Windows.Forms.Button
    Friend WithEvents btnLoadWeaponData As System.Windows.Forms.Button
    Friend WithEvents btnLoadTechTreeData As System.Windows.Forms.Button
    Friend WithEvents tabData As System.Windows.Forms.TabControl
    Friend WithEvents TechTreeAnalysis As System.Windows.Forms.TabPage
    Friend WithEvents grdTechTreeData As System.Windows.Forms.DataGridView
    Friend WithEvents WeaponAnalysis As System.Windows.Forms.TabPage
    Friend WithEvents grdWeaponData As System.Windows.Forms.DataGridView
    Friend WithEvents picTechTreeRed As System.Windows.Forms.PictureBox
    Friend WithEvents picWeaponGreen As System.Windows.Forms.PictureBox
    Friend WithEvents picWeaponRed As System.Windows.Forms.PictureBox
    Friend WithEvents picTechTreeGreen As System.Windows.Forms.PictureBox
    Friend WithEvents btnFindStringsFile As System.Windows.Forms.Button
    Friend WithEvents txtStringsFile As System.Windows.Forms.TextBox
    Friend WithEvents lblStringsFile As System.Windows.Forms.Label
    Friend WithEvents picStringsGreen As System.Windows.Forms.PictureBox
    Friend WithEvents picStringsRed As System.Windows.Forms.PictureBox
    Friend WithEvents btnOutput As System.Windows.Forms.Button
    Friend WithEvents TechID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TechName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GameName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GameDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Family As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Threat As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents [Type] As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OptionCost As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Group As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnlockExplicitly As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Weapon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ShipSectionAnalysis As System.Windows.Forms.TabPage
    Friend WithEvents GameAnalysis As System.Windows.Forms.TabPage
    Friend WithEvents btnFindSotSFolder As System.Windows.Forms.Button
    Friend WithEvents btnGameOptions As System.Windows.Forms.Button
    Friend WithEvents btnLoadGameData As System.Windows.Forms.Button
    Friend WithEvents btnShipSectionOptions As System.Windows.Forms.Button
    Friend WithEvents btnLoadShipSectionData As System.Windows.Forms.Button
    Friend WithEvents btnLoadSotSFiles As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnRemoveAllSotSAMods As System.Windows.Forms.Button
    Friend WithEvents btnAbout As System.Windows.Forms.Button
    Friend WithEvents grpGeneralOptions As System.Windows.Forms.GroupBox

End Class
