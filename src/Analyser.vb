' A Windows Forms window that reads game data files and shows the parsed tech tree and weapon data
' in grids. The files come either from files and folders the user picks or straight from the
' game's zip-format archives. Paths and Boolean flags record what the user has chosen, and the
' line lists hold raw text that TechTreeAnalyser and WeaponAnalyser turn into rows of a related
' tech tree dataset and a flat weapon table. A game folder must be picked first, because the
' file-picking buttons refuse to run without it and the archive load reads from it. Archive
' loading reads the strings archive before the main archive, then calls the same load methods as
' user loads but with False.
Imports System.IO
Imports System.Text
Imports ICSharpCode.SharpZipLib.Zip

Public Class Analyser
    ''' <summary>
    ''' Parsers that turn raw text lines into table data; both are reused for every load, whether
    ''' the lines come from disk or from the archives.
    ''' </summary>
    Private m_objTechTreeAnalyser As New TechTreeAnalyser
    Private m_objWeaponAnalyser As New WeaponAnalyser

    ''' <summary>
    ''' Supplies the table schemas; Analyser_Load adds or assigns the tables it returns, so every
    ''' load method depends on Load having run first.
    ''' </summary>
    Private m_objDataTables As New DataObjects
    ''' <summary>
    ''' Holds the tech tree tables linked on TechID; reloads clear its rows, but its tables and
    ''' relations persist.
    ''' </summary>
    Private objDSTechTreeData As New DataSet
    ''' <summary>
    ''' Standalone table that is not part of the tech tree dataset; each weapon file or archive
    ''' entry adds one row.
    ''' </summary>
    Private objDTWeaponData As New DataTable
    Private objDTShipSectionData As New DataTable
    Private objDTGameData As New DataTable

    ''' <summary>
    ''' Settings object that stores the game folder and the executable location, reports whether the
    ''' folder is loaded, and is written out when the form closes.
    ''' </summary>
    Private m_objAnalyserINI As New AnalyserINI

    Private m_strTechTreeFileLocation As String = ""
    Private m_strWeaponFolderLocation As String = ""
    Private m_strShipSectionFolderLocation As String = ""
    Private m_strGameFolderLocation As String = ""
    Private m_strStringsFileLocation As String = ""

    ''' <summary>
    ''' Arrays filled by File.ReadAllLines; their contents are copied into the matching lists below,
    ''' and those lists are what the analysers receive.
    ''' </summary>
    Private m_strTechTreeFileInstance() As String
    Private m_strWeaponFileInstance() As String
    Private m_strShipSectionFileInstance() As String
    Private m_strGameFileInstance() As String
    Private m_strStringsFileInstance() As String

    ' Flags required for populating the collections
    Private m_blnTechTreeFileLocationLoaded As Boolean = False
    Private m_blnWeaponFolderLocationLoaded As Boolean = False
    Private m_blnShipSectionFolderLocationLoaded As Boolean = False
    Private m_blnGameFolderLocationLoaded As Boolean = False
    Private m_blnStringsFileLocationLoaded As Boolean = False

    ' Collectors
    Friend m_colTechTreeFile As New List(Of String)
    ''' <summary>
    ''' The weapon list only ever holds one file's lines, because it is cleared after each file or
    ''' archive entry has been turned into a row.
    ''' </summary>
    Friend m_colWeaponFile As New List(Of String)
    Friend m_colShipSectionFile As New List(Of String)
    Friend m_colGameFile As New List(Of String)
    Friend m_colStringsFile As New List(Of String)

    ' Dialogs
    Private OpenFileDialog1 As New OpenFileDialog
    ''' <summary>
    ''' FolderBrowserDialog1 picks the weapon folder and FolderBrowserDialog2 the game folder. These
    ''' dialogs live as long as the form, so OpenFileDialog1 keeps the last filter it was given
    ''' until the next button resets it.
    ''' </summary>
    Private FolderBrowserDialog1 As New FolderBrowserDialog
    Private FolderBrowserDialog2 As New FolderBrowserDialog

    ''' <summary>
    ''' Sets every indicator and button to the empty state, builds the tech tree dataset schema with
    ''' its relations, and creates the weapon table.
    ''' </summary>
    Private Sub Analyser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        picTechTreeRed.Visible = True
        picTechTreeGreen.Visible = False
        picWeaponRed.Visible = True
        picWeaponGreen.Visible = False
        picStringsRed.Visible = True
        picStringsGreen.Visible = False
        btnOutput.Enabled = False
        btnTechTreeOptions.Enabled = False
        btnWeaponOptions.Enabled = False
        btnShipSectionOptions.Enabled = False
        btnGameOptions.Enabled = False
        btnLoadTechTreeData.Enabled = False
        btnLoadWeaponData.Enabled = False
        btnLoadShipSectionData.Enabled = False
        btnLoadGameData.Enabled = False

        ' Without a stored game folder, the archive load and the folder deletion stay disabled and
        ' the folder button stays red until btnFindSotSFolder_Click succeeds.
        If Not m_objAnalyserINI.SotSFolderLoaded Then
            btnLoadSotSFiles.Enabled = False
            btnFindSotSFolder.BackColor = Color.Red
            btnRemoveAllSotSAMods.Enabled = False
        End If

        'load the tech tree data tables
        objDSTechTreeData.Tables.Add(m_objDataTables.GetTechTreeDataTable)
        objDSTechTreeData.Tables.Add(m_objDataTables.GetAllowsDataTable)
        objDSTechTreeData.Tables.Add(m_objDataTables.GetStrategyDataTable)
        objDSTechTreeData.Tables.Add(m_objDataTables.GetShipDataTable)
        objDSTechTreeData.Tables.Add(m_objDataTables.GetRequiresDataTable)

        ' Relate the tables
        Dim relAllows As New DataRelation("relAllows", objDSTechTreeData.Tables("TechTreeData").Columns("TechID"), objDSTechTreeData.Tables("AllowsData").Columns("TechID"))
        ' Adding a relation to the dataset also creates constraints by default. TechID becomes
        ' unique in TechTreeData, and every child row must carry a TechID that already exists
        ' there, so a tech's parent row has to be added before its child rows.
        objDSTechTreeData.Relations.Add(relAllows)
        Dim relStrategy As New DataRelation("relStrategy", objDSTechTreeData.Tables("TechTreeData").Columns("TechID"), objDSTechTreeData.Tables("StrategyData").Columns("TechID"))
        objDSTechTreeData.Relations.Add(relStrategy)
        Dim relShip As New DataRelation("relShip", objDSTechTreeData.Tables("TechTreeData").Columns("TechID"), objDSTechTreeData.Tables("ShipData").Columns("TechID"))
        objDSTechTreeData.Relations.Add(relShip)
        Dim relRequires As New DataRelation("relRequires", objDSTechTreeData.Tables("TechTreeData").Columns("TechID"), objDSTechTreeData.Tables("RequiresData").Columns("TechID"))
        objDSTechTreeData.Relations.Add(relRequires)

        'load the weapon data table
        objDTWeaponData = m_objDataTables.GetWeaponDataTable()

        ' Records the working directory as it is at startup, before any dialog has run.
        m_objAnalyserINI.EXELocation = Directory.GetCurrentDirectory
    End Sub

    Private Sub Analyser_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Writes the settings, including the chosen game folder, every time the form closes.
        m_objAnalyserINI.OutputFile()
    End Sub

    ''' <summary>
    ''' With True, reads the chosen tech file, and the strings file if one was picked, from disk.
    ''' With False, parses lines already placed in m_colTechTreeFile by the archive load. In both
    ''' cases the result is bound to the grid.
    ''' </summary>
    Private Sub LoadTechTreeData(ByVal blnUserSpecified As Boolean)
        ' Archive loads set this flag on temporarily, so the guard passes for them even when no
        ' file was picked.
        If m_blnTechTreeFileLocationLoaded Then
            btnOutput.Enabled = True
            btnTechTreeOptions.Enabled = True

            If blnUserSpecified Then
                Dim strCurrentString As String
                Dim strCurrentStringsFileString As String

                ' The line list and all dataset rows are emptied first, so a reload replaces the
                ' earlier data instead of adding to it.
                m_colTechTreeFile.Clear()
                objDSTechTreeData.Clear()
                m_strTechTreeFileInstance = File.ReadAllLines(m_strTechTreeFileLocation)

                For Each strCurrentString In m_strTechTreeFileInstance
                    m_colTechTreeFile.Add(strCurrentString)
                Next

                'load the strings file if it's populated
                If m_blnStringsFileLocationLoaded Then
                    ' Runs only when a strings file has been picked. Otherwise Nothing is passed,
                    ' and the existing strings list is left as it is.
                    m_colStringsFile.Clear()
                    m_strStringsFileInstance = File.ReadAllLines(m_strStringsFileLocation)

                    For Each strCurrentStringsFileString In m_strStringsFileInstance
                        m_colStringsFile.Add(strCurrentStringsFileString)
                    Next

                    ' The returned dataset replaces the field, so the grid, the options form, the
                    ' output form and the details form all use whatever ProcessFile returns.
                    objDSTechTreeData = m_objTechTreeAnalyser.ProcessFile(m_colTechTreeFile, objDSTechTreeData, m_colStringsFile)
                Else
                    objDSTechTreeData = m_objTechTreeAnalyser.ProcessFile(m_colTechTreeFile, objDSTechTreeData, Nothing)
                End If
            Else
                ' Non-user calls come after the strings archive has been read. For example, if no
                ' local archive exists, the list was cleared and still has 0 entries, so Nothing
                ' is passed.
                If m_colStringsFile.Count > 0 Then
                    objDSTechTreeData = m_objTechTreeAnalyser.ProcessFile(m_colTechTreeFile, objDSTechTreeData, m_colStringsFile)
                Else
                    objDSTechTreeData = m_objTechTreeAnalyser.ProcessFile(m_colTechTreeFile, objDSTechTreeData, Nothing)
                End If
            End If

            ' Only the parent table is bound; the child rows reached through the relations are
            ' shown by TechTreeDetails when a row is double-clicked.
            grdTechTreeData.DataSource = objDSTechTreeData.Tables("TechTreeData")

            ' Archive loads do not switch tabs here; btnLoadSotSFiles_Click selects the tab once,
            ' at the end.
            If blnUserSpecified Then
                tabData.SelectedTab = TechTreeAnalysis
            End If
        Else
            MessageBox.Show("Tech Tree file location is not valid", "Loading Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' With True, builds one row per .weapon file in the chosen folder. With False, builds one row
    ''' from the lines already in m_colWeaponFile and labels it with strFileName.
    ''' </summary>
    Private Sub LoadWeaponData(ByVal blnUserSpecified As Boolean, Optional ByVal strFileName As String = Nothing)
        If m_blnWeaponFolderLocationLoaded Then
            btnOutput.Enabled = True
            btnWeaponOptions.Enabled = True

            If blnUserSpecified Then
                ' GetFiles with only a pattern searches the top folder alone, so .weapon files in
                ' subfolders are not read.
                Dim objWeaponFileDI As New DirectoryInfo(m_strWeaponFolderLocation)
                Dim objWeaponFileFI() As FileInfo = objWeaponFileDI.GetFiles("*.weapon")
                Dim objCurrentFI As FileInfo
                Dim strCurrentString As String

                objDTWeaponData.Clear()
                m_colWeaponFile.Clear()

                For Each objCurrentFI In objWeaponFileFI
                    m_strWeaponFileInstance = File.ReadAllLines(objCurrentFI.FullName)
                    For Each strCurrentString In m_strWeaponFileInstance
                        m_colWeaponFile.Add(strCurrentString)
                    Next
                    ' NewRow gives a detached row with the weapon table's columns, ProcessFile
                    ' fills it from this file's lines and full path, and the result is added.
                    ' Clearing the list afterwards means three files give three rows, each built
                    ' from its own lines only.
                    objDTWeaponData.Rows.Add(m_objWeaponAnalyser.ProcessFile(m_colWeaponFile, objDTWeaponData.NewRow, objCurrentFI.FullName))
                    m_colWeaponFile.Clear()
                Next

            Else
                ' The table is not cleared on this path, so during an archive load the rows build
                ' up, one per weapon entry.
                objDTWeaponData.Rows.Add(m_objWeaponAnalyser.ProcessFile(m_colWeaponFile, objDTWeaponData.NewRow, strFileName))
            End If

            ' During an archive load this runs once for every weapon entry, and each time it
            ' rebinds the grid to the same table.
            grdWeaponData.DataSource = objDTWeaponData

            If blnUserSpecified Then
                tabData.SelectedTab = WeaponAnalysis
            End If
        Else
            MessageBox.Show("Weapon folder location is not valid", "Loading Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub LoadShipSectionData(ByVal blnUserSpecified As Boolean)

    End Sub

    Private Sub LoadGameData(ByVal blnUserSpecified As Boolean)

    End Sub

    ''' <summary>
    ''' Accepts a folder only if both required game files exist in it, then hands the folder to the
    ''' settings object.
    ''' </summary>
    Private Sub btnFindSotSFolder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindSotSFolder.Click
        Dim strError As String = "These files weren't found in this location, please try and search again:"
        Dim blnError As Boolean = False

        ' Cancelling leaves the stored folder and the button states unchanged.
        If FolderBrowserDialog2.ShowDialog = DialogResult.Cancel Then
            Exit Sub
        End If

        'see if the Born of Blood.exe and sots.gob files are there
        'they are two important files that we absolutely need to get our data
        If Not File.Exists(FolderBrowserDialog2.SelectedPath & "\Born of Blood.exe") Then
            strError = strError & vbCrLf & " > The 'Born of Blood' executable file."
            blnError = True
        End If

        If Not File.Exists(FolderBrowserDialog2.SelectedPath & "\sots.gob") Then
            strError = strError & vbCrLf & " > The sots.gob game file."
            blnError = True
        End If

        If blnError Then
            MessageBox.Show(strError, "File not found", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' store the location in the global variable
        m_objAnalyserINI.SotSFolder = FolderBrowserDialog2.SelectedPath

        ' The buttons are enabled only if the settings object reports the folder as loaded after
        ' receiving the path.
        If m_objAnalyserINI.SotSFolderLoaded Then

            btnLoadSotSFiles.Enabled = True
            btnFindSotSFolder.BackColor = Color.Green
            btnRemoveAllSotSAMods.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Clears earlier data, reads Strings.csv from the local archive, then parses the tech list and
    ''' every weapon entry from the main archive into the grids.
    ''' </summary>
    Private Sub btnLoadSotSFiles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLoadSotSFiles.Click
        Dim strStringsLocalFile, strSotSFile As String
        Dim strCurrentFile As String
        Dim strFile, strLine As String
        Dim objASCIIEncoding As New ASCIIEncoding
        Dim objZipEntry As ZipEntry
        Dim objInputStream As ZipInputStream

        strSotSFile = ""
        strStringsLocalFile = ""

        'load the file clears just in case the user has loaded something before this
        'the reason for loading the strings file is because of the way the weapon names are stored in the csv file
        m_colTechTreeFile.Clear()
        m_colStringsFile.Clear()
        m_colWeaponFile.Clear()
        objDSTechTreeData.Clear()
        objDTWeaponData.Clear()

        'Extract the Strings.csv file from the sots_local.gob file

        For Each strCurrentFile In Directory.GetFiles(m_objAnalyserINI.SotSFolder)
            ' The full file path is searched case-sensitively and "sots_local" is tested first. If
            ' several files match a test, the last one listed wins.
            If strCurrentFile.IndexOf("sots_local") > -1 Then
                strStringsLocalFile = strCurrentFile
            ElseIf strCurrentFile.IndexOf("sots.gob") > -1 Then
                strSotSFile = strCurrentFile
            End If
        Next

        ' A missing local archive only produces a warning; loading continues with an empty strings
        ' list.
        If strStringsLocalFile.Length > 0 Then

            ' ZipInputStream yields entries in archive order, and GetNextEntry returns Nothing
            ' after the last one.
            objInputStream = New ZipInputStream(File.OpenRead(strStringsLocalFile))

            objZipEntry = objInputStream.GetNextEntry()

            While Not IsNothing(objZipEntry)

                ' The name is matched anywhere in the entry's path, and IsFile skips directory
                ' entries. Every matching entry is appended to the same list.
                If objZipEntry.Name.IndexOf("Strings.csv") > -1 And objZipEntry.IsFile Then

                    'if we're here then we've found the file, so extract it and chuck it into a collection
                    strFile = New StreamReader(objInputStream, objASCIIEncoding, False).ReadToEnd

                    ' The StreamReader is never closed, because closing it would also close the
                    ' zip stream that later entries still need. It decodes as ASCII without
                    ' looking for a byte order mark.
                    If strFile.Length > 0 Then
                        For Each strLine In strFile.Split(vbCrLf)
                            ' Trim removes the LF left at the start of each piece, plus any other
                            ' surrounding whitespace. Tech and weapon lines below lose only the
                            ' leading LF.
                            m_colStringsFile.Add(strLine.Trim)
                        Next
                    End If

                End If

                objZipEntry = objInputStream.GetNextEntry

            End While

            objInputStream.Close()
        Else
            MessageBox.Show("SotS Local .gob file was not found. Some functions may not work correctly", "File not found", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        'extract all the .weapon and MasterTechList.tech files and load them into two collections

        If strSotSFile.Length > 0 Then
            ' This archive is required: without it the method exits before switching tabs, while
            ' the strings already extracted stay in m_colStringsFile.
            objInputStream = New ZipInputStream(File.OpenRead(strSotSFile))

            objZipEntry = objInputStream.GetNextEntry()

            While Not IsNothing(objZipEntry)

                ' The tech list name is tested before the weapon extension, so an entry whose name
                ' contains both is handled as the tech list.
                If objZipEntry.Name.IndexOf("MasterTechList.tech") > -1 Then
                    If objZipEntry.IsFile Then

                        ' The whole entry is read, however long, up to the end of this entry.
                        strFile = New StreamReader(objInputStream, objASCIIEncoding, False).ReadToEnd

                        ' An empty entry triggers no tech processing at all.
                        If strFile.Length > 0 Then
                            For Each strLine In strFile.Split(vbCrLf)
                                ' splitting on the CR of each CRLF leaves the LF at the start of every
                                ' later line, so strip it
                                If strLine.Length > 0 Then
                                    m_colTechTreeFile.Add(strLine.TrimStart(vbLf))
                                Else
                                    m_colTechTreeFile.Add(strLine)
                                End If

                            Next

                            ' bit of a hack here, but set the tech tree file location to loaded, so the LoadTechTreeData() call doesn't fail
                            If m_blnTechTreeFileLocationLoaded = False Then
                                m_blnTechTreeFileLocationLoaded = True
                                ' Parses the lines gathered above. Because the local archive was
                                ' read first, any strings lines are passed along with them.
                                LoadTechTreeData(False)
                                m_blnTechTreeFileLocationLoaded = False
                            Else
                                LoadTechTreeData(False)
                            End If
                        End If
                    End If

                ElseIf objZipEntry.Name.IndexOf(".weapon") > -1 Then
                    ' Every weapon entry with content becomes exactly one table row.
                    If objZipEntry.IsFile Then

                        strFile = New StreamReader(objInputStream, objASCIIEncoding, False).ReadToEnd

                        If strFile.Length > 0 Then
                            For Each strLine In strFile.Split(vbCrLf)
                                ' splitting on the CR of each CRLF leaves the LF at the start of every
                                ' later line, so strip it
                                If strLine.Length > 0 Then
                                    m_colWeaponFile.Add(strLine.TrimStart(vbLf))
                                Else
                                    m_colWeaponFile.Add(strLine)
                                End If
                            Next
                            ' bit of a hack here, but set the weapon file location to loaded, so the LoadWeaponData() call doesn't fail
                            If m_blnWeaponFolderLocationLoaded = False Then
                                m_blnWeaponFolderLocationLoaded = True
                                ' The row is labelled with the entry's path inside the archive,
                                ' not with a disk path.
                                LoadWeaponData(False, objZipEntry.Name)
                                m_blnWeaponFolderLocationLoaded = False
                            Else
                                LoadWeaponData(False, objZipEntry.Name)
                            End If

                        End If
                    End If
                End If
                ' The weapon list is cleared after every entry, weapon or not, so each weapon
                ' starts from an empty list; the tech list is not cleared here.
                objZipEntry = objInputStream.GetNextEntry
                m_colWeaponFile.Clear()
            End While

            objInputStream.Close()
        Else
            MessageBox.Show("SotS Main .gob file was not found. Aborting load from SotS folder", "File not found", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Runs once, after both archives have been processed.
        tabData.SelectedTab = TechTreeAnalysis

    End Sub

    ''' <summary>
    ''' The output form is given the tech tree dataset and the settings; its other three inputs are
    ''' Nothing.
    ''' </summary>
    Private Sub btnOutput_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOutput.Click
        Dim objOutput As New Output(objDSTechTreeData, Nothing, Nothing, Nothing, m_objAnalyserINI)

        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here once
        ' the call returns.
        objOutput.ShowDialog(Me.FindForm)
        objOutput.Dispose()
    End Sub

    ''' <summary>
    ''' Puts paths, flags, line lists, grid bindings, buttons, text boxes and indicators back to the
    ''' state Load leaves them in. The game folder setting is kept, so loading from the archives
    ''' stays available. Rows already in the dataset and the weapon table are also kept.
    ''' </summary>
    Private Sub btnClearData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearData.Click
        m_strTechTreeFileLocation = ""
        m_strWeaponFolderLocation = ""
        m_strShipSectionFolderLocation = ""
        m_strGameFolderLocation = ""
        m_strStringsFileLocation = ""

        m_blnTechTreeFileLocationLoaded = False
        m_blnWeaponFolderLocationLoaded = False
        m_blnShipSectionFolderLocationLoaded = False
        m_blnGameFolderLocationLoaded = False
        m_blnStringsFileLocationLoaded = False

        m_colTechTreeFile.Clear()
        m_colWeaponFile.Clear()
        m_colShipSectionFile.Clear()
        m_colGameFile.Clear()
        m_colStringsFile.Clear()

        grdTechTreeData.DataSource = Nothing
        grdWeaponData.DataSource = Nothing

        btnOutput.Enabled = False
        btnLoadTechTreeData.Enabled = False
        btnLoadWeaponData.Enabled = False
        btnLoadShipSectionData.Enabled = False
        btnLoadGameData.Enabled = False
        btnTechTreeOptions.Enabled = False
        btnWeaponOptions.Enabled = False
        btnShipSectionOptions.Enabled = False
        btnGameOptions.Enabled = False


        txtTechTreeFile.Text = ""
        txtWeaponFolder.Text = ""
        txtStringsFile.Text = ""

        picTechTreeRed.Visible = True
        picTechTreeGreen.Visible = False
        picWeaponRed.Visible = True
        picWeaponGreen.Visible = False
        picStringsRed.Visible = True
        picStringsGreen.Visible = False
    End Sub

    ''' <summary>
    ''' Picking the file only stores its path and marks it loaded; the file is read at the next user
    ''' load of the tech tree.
    ''' </summary>
    Private Sub btnFindStringsFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindStringsFile.Click

        ' check for the SotS folder to be populated before allowing the user to find/load any other files

        If m_objAnalyserINI.SotSFolderLoaded Then

            ' The filter limits the dialog to files named Strings.csv.
            OpenFileDialog1.Filter = "String Files (Strings.csv)|Strings.csv"
            OpenFileDialog1.FileName = ""

            If OpenFileDialog1.ShowDialog = DialogResult.Cancel Then
                Exit Sub
            End If

            m_strStringsFileLocation = OpenFileDialog1.FileName
            txtStringsFile.Text = m_strStringsFileLocation
            m_blnStringsFileLocationLoaded = True
            picStringsGreen.Visible = True
            picStringsRed.Visible = False

        Else

            MessageBox.Show("Please locate the SotS install folder.", "SotS Folder Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End If

    End Sub

    ''' <summary>
    ''' Deletes matching subfolders of the game folder, then rebuilds the game's ini file through an
    ''' output form.
    ''' </summary>
    Private Sub btnRemoveAllSotSAMods_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveAllSotSAMods.Click
        Dim strDir As String
        Dim objOutput As Output

        For Each strDir In Directory.GetDirectories(m_objAnalyserINI.SotSFolder)
            ' Matched case-sensitively against the folder's own name, not the game folder's path.
            ' Each matching folder is deleted recursively with all its contents.
            If Path.GetFileName(strDir).IndexOf("SotSA") > -1 Then
                Directory.Delete(strDir, True)
            End If
        Next

        ' The output form is built with only the settings object, so no tech or weapon data
        ' reaches it.
        objOutput = New Output(Nothing, Nothing, Nothing, Nothing, m_objAnalyserINI)
        objOutput.GenerateSotSINI(True)
        objOutput.Dispose()
    End Sub

    Private Sub btnAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAbout.Click
        Dim objAbout As New About

        objAbout.ShowDialog(Me.FindForm)
        objAbout.Dispose()
    End Sub

    Private Sub grdTechTreeData_CellMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdTechTreeData.CellMouseDoubleClick
        Dim objDetailsForm As TechTreeDetails

        ' RowIndex is -1 for the column header, which has no data row behind it.
        If e.RowIndex < 0 Then
            Exit Sub
        End If

        ' The cells are read by column name; these columns exist because the grid takes its
        ' columns from the bound TechTreeData table.
        objDetailsForm = New TechTreeDetails(objDSTechTreeData, CInt(grdTechTreeData.Rows(e.RowIndex).Cells("TechID").Value), CStr(grdTechTreeData.Rows(e.RowIndex).Cells("GameName").Value), CStr(grdTechTreeData.Rows(e.RowIndex).Cells("GameDescription").Value))

        objDetailsForm.ShowDialog(Me.FindForm)
        objDetailsForm.Dispose()
    End Sub

    Private Sub btnFindTechTreeFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindTechTreeFile.Click

        ' check for the SotS folder to be populated before allowing the user to find/load any other files
        If m_objAnalyserINI.SotSFolderLoaded Then

            OpenFileDialog1.Filter = "Tech Files (*.tech)|*.tech"
            OpenFileDialog1.FileName = ""

            If OpenFileDialog1.ShowDialog = DialogResult.Cancel Then
                Exit Sub
            End If

            m_strTechTreeFileLocation = OpenFileDialog1.FileName
            txtTechTreeFile.Text = m_strTechTreeFileLocation
            m_blnTechTreeFileLocationLoaded = True
            picTechTreeGreen.Visible = True
            picTechTreeRed.Visible = False
            ' Unlike the strings file, choosing a tech file also enables its load button.
            btnLoadTechTreeData.Enabled = True

        Else

            MessageBox.Show("Please locate the SotS install folder.", "SotS Folder Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End If

    End Sub

    ''' <summary>
    ''' True makes LoadTechTreeData read the chosen file from disk instead of using lines taken from
    ''' the archive.
    ''' </summary>
    Private Sub btnLoadTechTreeData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLoadTechTreeData.Click
        LoadTechTreeData(True)
    End Sub

    Private Sub btnTechTreeOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTechTreeOptions.Click
        ' The options form receives the same dataset object that the grid and the output form use.
        Dim objTechTreeOptions As New TechTreeOptions(objDSTechTreeData)

        objTechTreeOptions.ShowDialog(Me.FindForm)
        objTechTreeOptions.Dispose()
    End Sub

    ''' <summary>
    ''' Like the other pickers, this refuses to run until a game folder is stored. Picking a folder
    ''' marks it loaded and enables its load button.
    ''' </summary>
    Private Sub btnFindWeaponFolder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindWeaponFolder.Click
        If m_objAnalyserINI.SotSFolderLoaded Then

            If FolderBrowserDialog1.ShowDialog = DialogResult.Cancel Then
                Exit Sub
            End If

            m_strWeaponFolderLocation = FolderBrowserDialog1.SelectedPath
            txtWeaponFolder.Text = m_strWeaponFolderLocation
            m_blnWeaponFolderLocationLoaded = True
            picWeaponGreen.Visible = True
            picWeaponRed.Visible = False
            btnLoadWeaponData.Enabled = True

        Else

            MessageBox.Show("Please locate the SotS install folder.", "SotS Folder Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End If
    End Sub

    Private Sub btnLoadWeaponData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLoadWeaponData.Click
        ' True makes LoadWeaponData read every .weapon file in the chosen folder from disk.
        LoadWeaponData(True, Nothing)
    End Sub

    Private Sub btnWeaponOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWeaponOptions.Click

    End Sub

    Private Sub btnLoadShipSectionData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadShipSectionData.Click

    End Sub

    Private Sub btnShipSectionOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShipSectionOptions.Click

    End Sub

    Private Sub btnLoadGameData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadGameData.Click

    End Sub

    Private Sub btnGameOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGameOptions.Click

    End Sub

End Class
