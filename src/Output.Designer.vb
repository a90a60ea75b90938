<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Output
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
        Me.grpTechTreeOutputOptions = New System.Windows.Forms.GroupBox
        Me.chkSpecifyTechTreeOutput = New System.Windows.Forms.CheckBox
        Me.btnFindTechTreeOutputPath = New System.Windows.Forms.Button
        Me.txtTechTreeOutputPath = New System.Windows.Forms.TextBox
        Me.lblTechTreeOutputPath = New System.Windows.Forms.Label
        Me.btnTechTreeOutput = New System.Windows.Forms.Button
        Me.grpGeneralOutputOptions = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.radAddSotSINIToFolder = New System.Windows.Forms.RadioButton
        Me.radOverwriteINIConfig = New System.Windows.Forms.RadioButton
        Me.txtModFolderName = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnGeneralOutput = New System.Windows.Forms.Button
        Me.grpWeaponOutputOptions = New System.Windows.Forms.GroupBox
        Me.chkSpecifyWeaponOutput = New System.Windows.Forms.CheckBox
        Me.btnFindWeaponOutputPath = New System.Windows.Forms.Button
        Me.txtWeaponOutputPath = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnWeaponOutput = New System.Windows.Forms.Button
        Me.grpShipSectionOutputOptions = New System.Windows.Forms.GroupBox
        Me.chkSpecifyShipSectionOutput = New System.Windows.Forms.CheckBox
        Me.btnFindShipSectionOutputPath = New System.Windows.Forms.Button
        Me.txtShipSectionOutputPath = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnShipSectionOutput = New System.Windows.Forms.Button
        Me.grpGameOutputOptions = New System.Windows.Forms.GroupBox
        Me.chkSpecifyGameOutput = New System.Windows.Forms.CheckBox
        Me.btnFindGameOutputPath = New System.Windows.Forms.Button
        Me.txtGameOutputPath = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnGameOutput = New System.Windows.Forms.Button
        Me.grpTechTreeOutputOptions.SuspendLayout()
        Me.grpGeneralOutputOptions.SuspendLayout()
        Me.grpWeaponOutputOptions.SuspendLayout()
        Me.grpShipSectionOutputOptions.SuspendLayout()
        Me.grpGameOutputOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpTechTreeOutputOptions
        '
        Me.grpTechTreeOutputOptions.Controls.Add(Me.chkSpecifyTechTreeOutput)
        Me.grpTechTreeOutputOptions.Controls.Add(Me.btnFindTechTreeOutputPath)
        Me.grpTechTreeOutputOptions.Controls.Add(Me.txtTechTreeOutputPath)
        Me.grpTechTreeOutputOptions.Controls.Add(Me.lblTechTreeOutputPath)
        Me.grpTechTreeOutputOptions.Controls.Add(Me.btnTechTreeOutput)
        Me.grpTechTreeOutputOptions.Location = New System.Drawing.Point(13, 82)
        Me.grpTechTreeOutputOptions.Name = "grpTechTreeOutputOptions"
        Me.grpTechTreeOutputOptions.Size = New System.Drawing.Size(428, 69)
        Me.grpTechTreeOutputOptions.TabIndex = 2
        Me.grpTechTreeOutputOptions.TabStop = False
        Me.grpTechTreeOutputOptions.Text = "Tech Tree Output Options"
        '
        'chkSpecifyTechTreeOutput
        '
        Me.chkSpecifyTechTreeOutput.AutoSize = True
        Me.chkSpecifyTechTreeOutput.Location = New System.Drawing.Point(9, 18)
        Me.chkSpecifyTechTreeOutput.Name = "chkSpecifyTechTreeOutput"
        Me.chkSpecifyTechTreeOutput.Size = New System.Drawing.Size(98, 17)
        Me.chkSpecifyTechTreeOutput.TabIndex = 8
        Me.chkSpecifyTechTreeOutput.Text = "Specify Output"
        Me.chkSpecifyTechTreeOutput.UseVisualStyleBackColor = True
        '
        'btnFindTechTreeOutputPath
        '
        Me.btnFindTechTreeOutputPath.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindTechTreeOutputPath.Enabled = False
        Me.btnFindTechTreeOutputPath.Location = New System.Drawing.Point(393, 42)
        Me.btnFindTechTreeOutputPath.Name = "btnFindTechTreeOutputPath"
        Me.btnFindTechTreeOutputPath.Size = New System.Drawing.Size(27, 21)
        Me.btnFindTechTreeOutputPath.TabIndex = 7
        Me.btnFindTechTreeOutputPath.Text = "..."
        Me.btnFindTechTreeOutputPath.UseVisualStyleBackColor = True
        '
        'txtTechTreeOutputPath
        '
        Me.txtTechTreeOutputPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTechTreeOutputPath.Enabled = False
        Me.txtTechTreeOutputPath.Location = New System.Drawing.Point(129, 42)
        Me.txtTechTreeOutputPath.Name = "txtTechTreeOutputPath"
        Me.txtTechTreeOutputPath.Size = New System.Drawing.Size(258, 21)
        Me.txtTechTreeOutputPath.TabIndex = 6
        '
        'lblTechTreeOutputPath
        '
        Me.lblTechTreeOutputPath.AutoSize = True
        Me.lblTechTreeOutputPath.Location = New System.Drawing.Point(6, 45)
        Me.lblTechTreeOutputPath.Name = "lblTechTreeOutputPath"
        Me.lblTechTreeOutputPath.Size = New System.Drawing.Size(117, 13)
        Me.lblTechTreeOutputPath.TabIndex = 5
        Me.lblTechTreeOutputPath.Text = "Tech Tree Output Path"
        '
        'btnTechTreeOutput
        '
        Me.btnTechTreeOutput.Location = New System.Drawing.Point(345, 12)
        Me.btnTechTreeOutput.Name = "btnTechTreeOutput"
        Me.btnTechTreeOutput.Size = New System.Drawing.Size(75, 23)
        Me.btnTechTreeOutput.TabIndex = 0
        Me.btnTechTreeOutput.Text = "Output"
        Me.btnTechTreeOutput.UseVisualStyleBackColor = True
        '
        'grpGeneralOutputOptions
        '
        Me.grpGeneralOutputOptions.Controls.Add(Me.Label5)
        Me.grpGeneralOutputOptions.Controls.Add(Me.radAddSotSINIToFolder)
        Me.grpGeneralOutputOptions.Controls.Add(Me.radOverwriteINIConfig)
        Me.grpGeneralOutputOptions.Controls.Add(Me.txtModFolderName)
        Me.grpGeneralOutputOptions.Controls.Add(Me.Label1)
        Me.grpGeneralOutputOptions.Controls.Add(Me.btnGeneralOutput)
        Me.grpGeneralOutputOptions.Location = New System.Drawing.Point(12, 12)
        Me.grpGeneralOutputOptions.Name = "grpGeneralOutputOptions"
        Me.grpGeneralOutputOptions.Size = New System.Drawing.Size(428, 64)
        Me.grpGeneralOutputOptions.TabIndex = 9
        Me.grpGeneralOutputOptions.TabStop = False
        Me.grpGeneralOutputOptions.Text = "Mod Output Options"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 41)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "SotS INI File"
        '
        'radAddSotSINIToFolder
        '
        Me.radAddSotSINIToFolder.AutoSize = True
        Me.radAddSotSINIToFolder.Location = New System.Drawing.Point(129, 39)
        Me.radAddSotSINIToFolder.Name = "radAddSotSINIToFolder"
        Me.radAddSotSINIToFolder.Size = New System.Drawing.Size(113, 17)
        Me.radAddSotSINIToFolder.TabIndex = 10
        Me.radAddSotSINIToFolder.TabStop = True
        Me.radAddSotSINIToFolder.Text = "Add to Mod Folder"
        Me.radAddSotSINIToFolder.UseVisualStyleBackColor = True
        '
        'radOverwriteINIConfig
        '
        Me.radOverwriteINIConfig.AutoSize = True
        Me.radOverwriteINIConfig.Location = New System.Drawing.Point(248, 39)
        Me.radOverwriteINIConfig.Name = "radOverwriteINIConfig"
        Me.radOverwriteINIConfig.Size = New System.Drawing.Size(112, 17)
        Me.radOverwriteINIConfig.TabIndex = 9
        Me.radOverwriteINIConfig.TabStop = True
        Me.radOverwriteINIConfig.Text = "Overwrite Original"
        Me.radOverwriteINIConfig.UseVisualStyleBackColor = True
        '
        'txtModFolderName
        '
        Me.txtModFolderName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtModFolderName.Location = New System.Drawing.Point(129, 13)
        Me.txtModFolderName.Name = "txtModFolderName"
        Me.txtModFolderName.Size = New System.Drawing.Size(210, 21)
        Me.txtModFolderName.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Mod Folder Name"
        '
        'btnGeneralOutput
        '
        Me.btnGeneralOutput.Location = New System.Drawing.Point(345, 12)
        Me.btnGeneralOutput.Name = "btnGeneralOutput"
        Me.btnGeneralOutput.Size = New System.Drawing.Size(75, 23)
        Me.btnGeneralOutput.TabIndex = 0
        Me.btnGeneralOutput.Text = "Output"
        Me.btnGeneralOutput.UseVisualStyleBackColor = True
        '
        'grpWeaponOutputOptions
        '
        Me.grpWeaponOutputOptions.Controls.Add(Me.chkSpecifyWeaponOutput)
        Me.grpWeaponOutputOptions.Controls.Add(Me.btnFindWeaponOutputPath)
        Me.grpWeaponOutputOptions.Controls.Add(Me.txtWeaponOutputPath)
        Me.grpWeaponOutputOptions.Controls.Add(Me.Label2)
        Me.grpWeaponOutputOptions.Controls.Add(Me.btnWeaponOutput)
        Me.grpWeaponOutputOptions.Location = New System.Drawing.Point(13, 157)
        Me.grpWeaponOutputOptions.Name = "grpWeaponOutputOptions"
        Me.grpWeaponOutputOptions.Size = New System.Drawing.Size(428, 69)
        Me.grpWeaponOutputOptions.TabIndex = 10
        Me.grpWeaponOutputOptions.TabStop = False
        Me.grpWeaponOutputOptions.Text = "Weapon Output Options"
        '
        'chkSpecifyWeaponOutput
        '
        Me.chkSpecifyWeaponOutput.AutoSize = True
        Me.chkSpecifyWeaponOutput.Location = New System.Drawing.Point(9, 18)
        Me.chkSpecifyWeaponOutput.Name = "chkSpecifyWeaponOutput"
        Me.chkSpecifyWeaponOutput.Size = New System.Drawing.Size(98, 17)
        Me.chkSpecifyWeaponOutput.TabIndex = 8
        Me.chkSpecifyWeaponOutput.Text = "Specify Output"
        Me.chkSpecifyWeaponOutput.UseVisualStyleBackColor = True
        '
        'btnFindWeaponOutputPath
        '
        Me.btnFindWeaponOutputPath.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindWeaponOutputPath.Enabled = False
        Me.btnFindWeaponOutputPath.Location = New System.Drawing.Point(393, 42)
        Me.btnFindWeaponOutputPath.Name = "btnFindWeaponOutputPath"
        Me.btnFindWeaponOutputPath.Size = New System.Drawing.Size(27, 21)
        Me.btnFindWeaponOutputPath.TabIndex = 7
        Me.btnFindWeaponOutputPath.Text = "..."
        Me.btnFindWeaponOutputPath.UseVisualStyleBackColor = True
        '
        'txtWeaponOutputPath
        '
        Me.txtWeaponOutputPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWeaponOutputPath.Enabled = False
        Me.txtWeaponOutputPath.Location = New System.Drawing.Point(129, 42)
        Me.txtWeaponOutputPath.Name = "txtWeaponOutputPath"
        Me.txtWeaponOutputPath.Size = New System.Drawing.Size(258, 21)
        Me.txtWeaponOutputPath.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(109, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Weapon Output Path"
        '
        'btnWeaponOutput
        '
        Me.btnWeaponOutput.Location = New System.Drawing.Point(345, 12)
        Me.btnWeaponOutput.Name = "btnWeaponOutput"
        Me.btnWeaponOutput.Size = New System.Drawing.Size(75, 23)
        Me.btnWeaponOutput.TabIndex = 0
        Me.btnWeaponOutput.Text = "Output"
        Me.btnWeaponOutput.UseVisualStyleBackColor = True
        '
        'grpShipSectionOutputOptions
        '
        Me.grpShipSectionOutputOptions.Controls.Add(Me.chkSpecifyShipSectionOutput)
        Me.grpShipSectionOutputOptions.Controls.Add(Me.btnFindShipSectionOutputPath)
        Me.grpShipSectionOutputOptions.Controls.Add(Me.txtShipSectionOutputPath)
        Me.grpShipSectionOutputOptions.Controls.Add(Me.Label3)
        Me.grpShipSectionOutputOptions.Controls.Add(Me.btnShipSectionOutput)
        Me.grpShipSectionOutputOptions.Location = New System.Drawing.Point(13, 232)
        Me.grpShipSectionOutputOptions.Name = "grpShipSectionOutputOptions"
        Me.grpShipSectionOutputOptions.Size = New System.Drawing.Size(428, 69)
        Me.grpShipSectionOutputOptions.TabIndex = 9
        Me.grpShipSectionOutputOptions.TabStop = False
        Me.grpShipSectionOutputOptions.Text = "Ship Section Output Options"
        '
        'chkSpecifyShipSectionOutput
        '
        Me.chkSpecifyShipSectionOutput.AutoSize = True
        Me.chkSpecifyShipSectionOutput.Location = New System.Drawing.Point(9, 18)
        Me.chkSpecifyShipSectionOutput.Name = "chkSpecifyShipSectionOutput"
        Me.chkSpecifyShipSectionOutput.Size = New System.Drawing.Size(98, 17)
        Me.chkSpecifyShipSectionOutput.TabIndex = 8
        Me.chkSpecifyShipSectionOutput.Text = "Specify Output"
        Me.chkSpecifyShipSectionOutput.UseVisualStyleBackColor = True
        '
        'btnFindShipSectionOutputPath
        '
        Me.btnFindShipSectionOutputPath.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindShipSectionOutputPath.Enabled = False
        Me.btnFindShipSectionOutputPath.Location = New System.Drawing.Point(393, 42)
        Me.btnFindShipSectionOutputPath.Name = "btnFindShipSectionOutputPath"
        Me.btnFindShipSectionOutputPath.Size = New System.Drawing.Size(27, 21)
        Me.btnFindShipSectionOutputPath.TabIndex = 7
        Me.btnFindShipSectionOutputPath.Text = "..."
        Me.btnFindShipSectionOutputPath.UseVisualStyleBackColor = True
        '
        'txtShipSectionOutputPath
        '
        Me.txtShipSectionOutputPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtShipSectionOutputPath.Enabled = False
        Me.txtShipSectionOutputPath.Location = New System.Drawing.Point(129, 42)
        Me.txtShipSectionOutputPath.Name = "txtShipSectionOutputPath"
        Me.txtShipSectionOutputPath.Size = New System.Drawing.Size(258, 21)
        Me.txtShipSectionOutputPath.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(127, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Ship Section Output Path"
        '
        'btnShipSectionOutput
        '
        Me.btnShipSectionOutput.Location = New System.Drawing.Point(345, 12)
        Me.btnShipSectionOutput.Name = "btnShipSectionOutput"
        Me.btnShipSectionOutput.Size = New System.Drawing.Size(75, 23)
        Me.btnShipSectionOutput.TabIndex = 0
        Me.btnShipSectionOutput.Text = "Output"
        Me.btnShipSectionOutput.UseVisualStyleBackColor = True
        '
        'grpGameOutputOptions
        '
        Me.grpGameOutputOptions.Controls.Add(Me.chkSpecifyGameOutput)
        Me.grpGameOutputOptions.Controls.Add(Me.btnFindGameOutputPath)
        Me.grpGameOutputOptions.Controls.Add(Me.txtGameOutputPath)
        Me.grpGameOutputOptions.Controls.Add(Me.Label4)
        Me.grpGameOutputOptions.Controls.Add(Me.btnGameOutput)
        Me.grpGameOutputOptions.Location = New System.Drawing.Point(13, 307)
        Me.grpGameOutputOptions.Name = "grpGameOutputOptions"
        Me.grpGameOutputOptions.Size = New System.Drawing.Size(428, 69)
        Me.grpGameOutputOptions.TabIndex = 11
        Me.grpGameOutputOptions.TabStop = False
        Me.grpGameOutputOptions.Text = "Game Output Options"
        '
        'chkSpecifyGameOutput
        '
        Me.chkSpecifyGameOutput.AutoSize = True
        Me.chkSpecifyGameOutput.Location = New System.Drawing.Point(9, 18)
        Me.chkSpecifyGameOutput.Name = "chkSpecifyGameOutput"
        Me.chkSpecifyGameOutput.Size = New System.Drawing.Size(98, 17)
        Me.chkSpecifyGameOutput.TabIndex = 8
        Me.chkSpecifyGameOutput.Text = "Specify Output"
        Me.chkSpecifyGameOutput.UseVisualStyleBackColor = True
        '
        'btnFindGameOutputPath
        '
        Me.btnFindGameOutputPath.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindGameOutputPath.Enabled = False
        Me.btnFindGameOutputPath.Location = New System.Drawing.Point(393, 42)
        Me.btnFindGameOutputPath.Name = "btnFindGameOutputPath"
        Me.btnFindGameOutputPath.Size = New System.Drawing.Size(27, 21)
        Me.btnFindGameOutputPath.TabIndex = 7
        Me.btnFindGameOutputPath.Text = "..."
        Me.btnFindGameOutputPath.UseVisualStyleBackColor = True
        '
        'txtGameOutputPath
        '
        Me.txtGameOutputPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGameOutputPath.Enabled = False
        Me.txtGameOutputPath.Location = New System.Drawing.Point(129, 42)
        Me.txtGameOutputPath.Name = "txtGameOutputPath"
        Me.txtGameOutputPath.Size = New System.Drawing.Size(258, 21)
        Me.txtGameOutputPath.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 45)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Game Output Path"
        '
        'btnGameOutput
        '
        Me.btnGameOutput.Location = New System.Drawing.Point(345, 12)
        Me.btnGameOutput.Name = "btnGameOutput"
        Me.btnGameOutput.Size = New System.Drawing.Size(75, 23)
        Me.btnGameOutput.TabIndex = 0
        Me.btnGameOutput.Text = "Output"
        Me.btnGameOutput.UseVisualStyleBackColor = True
        '
        'Output
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(455, 390)
        Me.Controls.Add(Me.grpGameOutputOptions)
        Me.Controls.Add(Me.grpShipSectionOutputOptions)
        Me.Controls.Add(Me.grpWeaponOutputOptions)
        Me.Controls.Add(Me.grpGeneralOutputOptions)
        Me.Controls.Add(Me.grpTechTreeOutputOptions)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Output"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Output"
        Me.grpTechTreeOutputOptions.ResumeLayout(False)
        Me.grpTechTreeOutputOptions.PerformLayout()
        Me.grpGeneralOutputOptions.ResumeLayout(False)
        Me.grpGeneralOutputOptions.PerformLayout()
        Me.grpWeaponOutputOptions.ResumeLayout(False)
        Me.grpWeaponOutputOptions.PerformLayout()
        Me.grpShipSectionOutputOptions.ResumeLayout(False)
        Me.grpShipSectionOutputOptions.PerformLayout()
        Me.grpGameOutputOptions.ResumeLayout(False)
        Me.grpGameOutputOptions.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpTechTreeOutputOptions As System.Windows.Forms.GroupBox
    Friend WithEvents chkSpecifyTechTreeOutput As System.Windows.Forms.CheckBox
    Friend WithEvents btnFindTechTreeOutputPath As System.Windows.Forms.Button
    Friend WithEvents txtTechTreeOutputPath As System.Windows.Forms.TextBox
    Friend WithEvents lblTechTreeOutputPath As System.Windows.Forms.Label
    Friend WithEvents btnTechTreeOutput As System.Windows.Forms.Button
    Friend WithEvents grpGeneralOutputOptions As System.Windows.Forms.GroupBox
    Friend WithEvents btnGeneralOutput As System.Windows.Forms.Button
    Friend WithEvents grpWeaponOutputOptions As System.Windows.Forms.GroupBox
    Friend WithEvents chkSpecifyWeaponOutput As System.Windows.Forms.CheckBox
    Friend WithEvents btnFindWeaponOutputPath As System.Windows.Forms.Button
    Friend WithEvents txtWeaponOutputPath As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnWeaponOutput As System.Windows.Forms.Button
    Friend WithEvents grpShipSectionOutputOptions As System.Windows.Forms.GroupBox
    Friend WithEvents chkSpecifyShipSectionOutput As System.Windows.Forms.CheckBox
    Friend WithEvents btnFindShipSectionOutputPath As System.Windows.Forms.Button
    Friend WithEvents txtShipSectionOutputPath As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnShipSectionOutput As System.Windows.Forms.Button
    Friend WithEvents grpGameOutputOptions As System.Windows.Forms.GroupBox
    Friend WithEvents chkSpecifyGameOutput As System.Windows.Forms.CheckBox
    Friend WithEvents btnFindGameOutputPath As System.Windows.Forms.Button
    Friend WithEvents txtGameOutputPath As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnGameOutput As System.Windows.Forms.Button
    Friend WithEvents txtModFolderName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents radAddSotSINIToFolder As System.Windows.Forms.RadioButton
    Friend WithEvents radOverwriteINIConfig As System.Windows.Forms.RadioButton
End Class
