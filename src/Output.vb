''' <summary>
''' A dialog that writes the loaded data sets out as mod files and rewrites the sots.ini mount list
''' so that it points at a new, timestamp-named mod folder. The constructor takes the data sets and
''' the AnalyserINI settings, fills the path boxes with defaults under the EXE location, and
''' disables the option group of any data set passed as Nothing. Before any output path is used,
''' SetFolderLocations must run to copy the current text box values into the path fields. General
''' output writes each loaded set under the game folder and then calls GenerateSotSINI. The
''' per-section buttons write only their own set, to a typed path or to the EXE default.
''' </summary>
Public Class Output

#Region "Private Variables"

    ''' <summary>
    ''' Only the tech tree browse button uses this dialog; the other browse buttons just copy a
    ''' stored path into their text box.
    ''' </summary>
    Private TechTreeFolderDialog As New FolderBrowserDialog

    ''' <summary>
    ''' Each section keeps three paths: the user's path from the text box, a default under
    ''' SotSFolder\SotSA-&lt;mod folder&gt; filled in by SetFolderLocations, and a default under the
    ''' EXE location filled in by the constructor.
    ''' </summary>
    Private m_strTechTreeOutputPath As String = ""
    Private m_strTechTreeDefaultOutputPath As String = ""
    Private m_strTechTreeDefaultEXEOutputPath As String = ""

    Private m_strWeaponOutputPath As String = ""
    Private m_strWeaponDefaultOutputPath As String = ""
    Private m_strWeaponDefaultEXEOutputPath As String = ""

    Private m_strShipSectionOutputPath As String = ""
    Private m_strShipSectionDefaultOutputPath As String = ""
    Private m_strShipSectionDefaultEXEOutputPath As String = ""

    Private m_strGameOutputPath As String = ""
    Private m_strGameDefaultOutputPath As String = ""
    Private m_strGameDefaultEXEOutputPath As String = ""

    ''' <summary>
    ''' The constructor sets this to a timestamp, and SetFolderLocations replaces it with the text
    ''' box value, so an edited name applies from the next output on.
    ''' </summary>
    Private m_strModFolderName As String = ""

    Private m_objTechTreeDS As New DataSet
    Private m_objWeaponDS As New DataSet
    Private m_objShipSectionDS As New DataSet
    Private m_objGameDS As New DataSet

    Private m_objAnalyserINI As New AnalyserINI

#End Region

#Region "Public Functions and Subs"
    'Gets the required data from the main form so that the various processes

    Public Sub New(ByVal pobjTechTreeDS As DataSet, ByVal pobjWeaponDS As DataSet, ByVal pobjShipSectionDS As DataSet, _
                   ByVal pobjGameDS As DataSet, ByVal pobjAnalyserINI As AnalyserINI)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        m_objTechTreeDS = pobjTechTreeDS
        ' These are the caller's DataSet objects, assigned by reference, so the New DataSet
        ' instances given in the field initialisers are dropped.
        m_objWeaponDS = pobjWeaponDS
        m_objShipSectionDS = pobjShipSectionDS
        m_objGameDS = pobjGameDS
        m_objAnalyserINI = pobjAnalyserINI

        ' A Nothing data set disables its option group, and btnGeneralOutput_Click also skips it.
        If m_objTechTreeDS Is Nothing Then grpTechTreeOutputOptions.Enabled = False
        If m_objWeaponDS Is Nothing Then grpWeaponOutputOptions.Enabled = False
        If m_objShipSectionDS Is Nothing Then grpShipSectionOutputOptions.Enabled = False
        If m_objGameDS Is Nothing Then grpGameOutputOptions.Enabled = False

        ' The EXE defaults below are built once from this first name. Renaming the folder later
        ' does not change them, although the text boxes still hold these values.
        m_strModFolderName = GetDateFolderName()
        txtModFolderName.Text = m_strModFolderName
        m_strTechTreeDefaultEXEOutputPath = m_objAnalyserINI.EXELocation & "\" & m_strModFolderName
        m_strWeaponDefaultEXEOutputPath = m_objAnalyserINI.EXELocation & "\" & m_strModFolderName
        m_strShipSectionDefaultEXEOutputPath = m_objAnalyserINI.EXELocation & "\" & m_strModFolderName
        m_strGameDefaultEXEOutputPath = m_objAnalyserINI.EXELocation & "\" & m_strModFolderName

        txtTechTreeOutputPath.Text = m_strTechTreeDefaultEXEOutputPath
        txtWeaponOutputPath.Text = m_strWeaponDefaultEXEOutputPath
        txtShipSectionOutputPath.Text = m_strShipSectionDefaultEXEOutputPath
        txtGameOutputPath.Text = m_strGameDefaultEXEOutputPath

        ' Checking one radio button clears the other through the CheckedChanged handlers, so this
        ' line alone leaves only the add-to-folder option checked.
        radAddSotSINIToFolder.Checked = True
        radOverwriteINIConfig.Checked = False

    End Sub

#End Region

#Region "Private Subs"

    ''' <summary>
    ''' When pblnGeneralOutput is True, the path fields must already be set, because this method
    ''' uses the game-folder TechTree default and skips SetFolderLocations. btnGeneralOutput_Click
    ''' calls SetFolderLocations first.
    ''' </summary>
    Private Sub TechTreeOutput(Optional ByVal pblnGeneralOutput As Boolean = False)

        Dim strTechTreeOutputPath As String = ""

        If Not pblnGeneralOutput Then
            SetFolderLocations()
            ' The checkbox chooses between the user's typed or browsed path and the default built
            ' from the EXE location.
            If chkSpecifyTechTreeOutput.Checked = True Then
                strTechTreeOutputPath = m_strTechTreeOutputPath
            Else
                strTechTreeOutputPath = m_strTechTreeDefaultEXEOutputPath
            End If
        Else
            strTechTreeOutputPath = m_strTechTreeDefaultOutputPath
        End If

        Dim objTechTreeData As New TechTreeOutputFile(m_objTechTreeDS, strTechTreeOutputPath)
        objTechTreeData.OutputFile()

        ' The form is closed after every tech tree write, including during general output, where
        ' the remaining calls in btnGeneralOutput_Click still run after this.
        Me.Close()

    End Sub

    Private Sub WeaponOutput(Optional ByVal pblnGeneralOutput As Boolean = False)

        If Not pblnGeneralOutput Then
            SetFolderLocations()
        End If


    End Sub

    Private Sub ShipSectionOutput(Optional ByVal pblnGeneralOutput As Boolean = False)

        If Not pblnGeneralOutput Then
            SetFolderLocations()
        End If


    End Sub

    Private Sub GameOutput(Optional ByVal pblnGeneralOutput As Boolean = False)

        If Not pblnGeneralOutput Then
            SetFolderLocations()
        End If


    End Sub

    ''' <summary>
    ''' The first four lines of sots.ini are copied as they are, so the file needs at least four
    ''' lines or the indexing throws. The rest of the file is rebuilt as Mount entries.
    ''' </summary>
    Friend Sub GenerateSotSINI(Optional ByVal blnRecreateOriginal As Boolean = False)

        Dim strSotSINIArray() As String = ReadSotSINI()
        If strSotSINIArray Is Nothing Then Return

        'If we want to create a copy in the folder
        '-----------------------------------------
        If Not blnRecreateOriginal Then

            Dim lstSotSINI As New List(Of String)
            lstSotSINI.Add(strSotSINIArray(0))
            lstSotSINI.Add(strSotSINIArray(1))
            lstSotSINI.Add(strSotSINIArray(2))
            lstSotSINI.Add(strSotSINIArray(3))
            ' The new mod folder takes the first mount slot, and the existing mounts found below
            ' move down to slots 2 and 3.
            lstSotSINI.Add("Mount1=SotSA-" & m_strModFolderName & "/")

            For Each strEachLine As String In strSotSINIArray

                ' Every line is scanned, including the four already copied. A line containing both
                ' markers gives two entries. Substring(7) drops the first seven characters, for
                ' example "Mount1=sots_local/" becomes "Mount2=sots_local/".
                If strEachLine.IndexOf("sots_local") > -1 Then
                    lstSotSINI.Add("Mount2=" & strEachLine.Substring(7))
                End If
                If strEachLine.IndexOf("sots.gob") > -1 Then
                    lstSotSINI.Add("Mount3=" & strEachLine.Substring(7))
                End If

            Next strEachLine

            ' Exactly one radio button is checked at a time, so the file goes either into the mod
            ' folder as a copy or over the game's own sots.ini.
            If radAddSotSINIToFolder.Checked Then
                ' WriteAllLines does not create folders, so the SotSA mod folder is created first
                ' for when no tech tree output has made it.
                System.IO.Directory.CreateDirectory(m_objAnalyserINI.SotSFolder & "\SotSA-" & m_strModFolderName)
                System.IO.File.WriteAllLines(m_objAnalyserINI.SotSFolder & "\SotSA-" & m_strModFolderName & "\sots.ini", lstSotSINI.ToArray())
            ElseIf radOverwriteINIConfig.Checked Then
                System.IO.File.WriteAllLines(m_objAnalyserINI.SotSFolder & "\sots.ini", lstSotSINI.ToArray())
            End If

            'If we want to "un-add the mod" from the original
            '------------------------------------------------
        Else

            ' This branch restores the list without the mod mount, moving the sots_local and
            ' sots.gob lines back to slots 1 and 2.
            Dim lstSotSINI As New List(Of String)
            lstSotSINI.Add(strSotSINIArray(0))
            lstSotSINI.Add(strSotSINIArray(1))
            lstSotSINI.Add(strSotSINIArray(2))
            lstSotSINI.Add(strSotSINIArray(3))

            For Each strEachLine As String In strSotSINIArray

                If strEachLine.IndexOf("sots_local") > -1 Then
                    lstSotSINI.Add("Mount1=" & strEachLine.Substring(7))
                End If
                If strEachLine.IndexOf("sots.gob") > -1 Then
                    lstSotSINI.Add("Mount2=" & strEachLine.Substring(7))
                End If

            Next strEachLine

            System.IO.File.WriteAllLines(m_objAnalyserINI.SotSFolder & "\sots.ini", lstSotSINI.ToArray())

        End If


    End Sub

    ''' <summary>
    ''' The result is Nothing, after a warning, when the file is missing, and GenerateSotSINI stops
    ''' on that. Otherwise it holds every line of the file.
    ''' </summary>
    Private Function ReadSotSINI() As String()

        Dim strSotSINIText() As String = Nothing

        If Not System.IO.File.Exists(m_objAnalyserINI.SotSFolder & "\sots.ini") Then

            'Show the error message
            MessageBox.Show("The 'sots.ini' file was not found in this location, a new sots.ini will not be created", "File not found", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return strSotSINIText

        End If

        'Read the file
        strSotSINIText = System.IO.File.ReadAllLines(m_objAnalyserINI.SotSFolder & "\sots.ini")
        Return strSotSINIText

    End Function

    ''' <summary>
    ''' The name is the year, then two-digit month and day, a hyphen, then two-digit hour, minute
    ''' and second. For a four-digit year that gives 15 characters.
    ''' </summary>
    Private Function GetDateFolderName() As String

        Dim arrDate(6) As String
        arrDate(0) = System.DateTime.Now.Year.ToString
        arrDate(1) = System.DateTime.Now.Month.ToString("00")
        arrDate(2) = System.DateTime.Now.Day.ToString("00")
        arrDate(3) = "-"
        arrDate(4) = System.DateTime.Now.Hour.ToString("00")
        arrDate(5) = System.DateTime.Now.Minute.ToString("00")
        arrDate(6) = System.DateTime.Now.Second.ToString("00")

        Return String.Concat(arrDate)

    End Function

    ''' <summary>
    ''' This must run before any of the path fields are read. The output methods call it themselves
    ''' unless the caller has already done so.
    ''' </summary>
    Private Sub SetFolderLocations()

        m_strModFolderName = txtModFolderName.Text

        ' The section subfolders are TechTree, Weapons, Species and Data, all under
        ' SotSFolder\SotSA-<mod folder name>.
        m_strTechTreeDefaultOutputPath = m_objAnalyserINI.SotSFolder & "\SotSA-" & m_strModFolderName & "\TechTree"
        m_strWeaponDefaultOutputPath = m_objAnalyserINI.SotSFolder & "\SotSA-" & m_strModFolderName & "\Weapons"
        m_strShipSectionDefaultOutputPath = m_objAnalyserINI.SotSFolder & "\SotSA-" & m_strModFolderName & "\Species"
        m_strGameDefaultOutputPath = m_objAnalyserINI.SotSFolder & "\SotSA-" & m_strModFolderName & "\Data"

        m_strTechTreeOutputPath = txtTechTreeOutputPath.Text
        m_strWeaponOutputPath = txtWeaponOutputPath.Text
        m_strShipSectionOutputPath = txtShipSectionOutputPath.Text
        m_strGameOutputPath = txtGameOutputPath.Text

    End Sub

#End Region

#Region "Controls"

    ''' <summary>
    ''' Folder locations are set once here, and each output method is then called with True so that
    ''' it uses these game-folder defaults and does not re-read the boxes.
    ''' </summary>
    Private Sub btnGeneralOutput_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGeneralOutput.Click

        SetFolderLocations()

        If Not m_objTechTreeDS Is Nothing Then TechTreeOutput(True)
        If Not m_objWeaponDS Is Nothing Then WeaponOutput(True)
        If Not m_objShipSectionDS Is Nothing Then ShipSectionOutput(True)
        If Not m_objGameDS Is Nothing Then GameOutput(True)

        ' The sots.ini step runs even when every data set was Nothing, using the radio button
        ' choice.
        GenerateSotSINI()

    End Sub

    ''' <summary>
    ''' Setting the partner to its opposite value stops the two handlers from calling each other
    ''' endlessly, because a CheckedChanged event only fires when the value actually changes.
    ''' </summary>
    Private Sub radOverwriteINIConfig_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radOverwriteINIConfig.CheckedChanged
        radAddSotSINIToFolder.Checked = Not radOverwriteINIConfig.Checked
    End Sub

    Private Sub radAddSotSINIToFolder_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radAddSotSINIToFolder.CheckedChanged
        radOverwriteINIConfig.Checked = Not radAddSotSINIToFolder.Checked
    End Sub

    Private Sub btnTechTreeOutput_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTechTreeOutput.Click
        TechTreeOutput()
    End Sub

    Private Sub btnFindTechTreeOutputPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindTechTreeOutputPath.Click
        ' When the dialog is cancelled, both the field and the text box keep their previous path.
        Dim dr As DialogResult = TechTreeFolderDialog.ShowDialog()
        If dr = Windows.Forms.DialogResult.Cancel Then Return
        m_strTechTreeOutputPath = TechTreeFolderDialog.SelectedPath
        txtTechTreeOutputPath.Text = m_strTechTreeOutputPath
    End Sub

    Private Sub chkSpecifyTechTreeOutput_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSpecifyTechTreeOutput.CheckedChanged
        ' Toggling Enabled, instead of setting it from Checked, keeps the box and button in step
        ' with the checkbox only if they start out disabled while it is unchecked.
        txtTechTreeOutputPath.Enabled = Not txtTechTreeOutputPath.Enabled
        btnFindTechTreeOutputPath.Enabled = Not btnFindTechTreeOutputPath.Enabled
    End Sub

    Private Sub btnWeaponOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWeaponOutput.Click
        WeaponOutput()
    End Sub

    Private Sub btnFindWeaponOutputPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindWeaponOutputPath.Click
        ' This puts back the path captured by the last SetFolderLocations call, or an empty string
        ' if that has not run yet.
        txtWeaponOutputPath.Text = m_strWeaponOutputPath
    End Sub

    Private Sub chkSpecifyWeaponOutput_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSpecifyWeaponOutput.CheckedChanged
        txtWeaponOutputPath.Enabled = Not txtWeaponOutputPath.Enabled
        btnFindWeaponOutputPath.Enabled = Not btnFindWeaponOutputPath.Enabled
    End Sub

    Private Sub btnShipSectionOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShipSectionOutput.Click
        ShipSectionOutput()
    End Sub

    Private Sub btnFindShipSectionOutputPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindShipSectionOutputPath.Click
        ' Like the weapon button, this only copies m_strShipSectionOutputPath into the box and
        ' opens no dialog.
        txtShipSectionOutputPath.Text = m_strShipSectionOutputPath
    End Sub

    Private Sub chkSpecifyShipSectionOutput_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSpecifyShipSectionOutput.CheckedChanged
        txtShipSectionOutputPath.Enabled = Not txtShipSectionOutputPath.Enabled
        btnFindShipSectionOutputPath.Enabled = Not btnFindShipSectionOutputPath.Enabled
    End Sub

    Private Sub btnGameOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGameOutput.Click
        GameOutput()
    End Sub

    Private Sub btnFindGameOutputPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindGameOutputPath.Click
        ' Like the weapon button, this only copies m_strGameOutputPath into the box and opens no
        ' dialog.
        txtGameOutputPath.Text = m_strGameOutputPath
    End Sub

    Private Sub chkSpecifyGameOutput_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSpecifyGameOutput.CheckedChanged
        ' The same toggle rule applies here: the box and button must start disabled to match an
        ' unchecked checkbox.
        txtGameOutputPath.Enabled = Not txtGameOutputPath.Enabled
        btnFindGameOutputPath.Enabled = Not btnFindGameOutputPath.Enabled
    End Sub

#End Region

End Class
