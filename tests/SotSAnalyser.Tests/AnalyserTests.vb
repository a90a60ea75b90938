''' <summary>
''' Drives the main Analyser form by clicking its buttons with PerformClick, then checks the
''' DataTables bound to its grids, the state of its buttons and markers, and the files it leaves on
''' disk. The private fields that the find handlers would fill from their dialogs are set directly,
''' so no dialog opens. Several tests build a game folder with its own sots.gob archive and
''' sots.ini. The close test relies on the form writing Analyser.ini to the same place that a new
''' AnalyserINI reads it from, the current directory.
''' </summary>
Public Class AnalyserTests

    ''' <summary>
    ''' Select returns an empty array when no row has that name, so indexing it with 0 throws and a
    ''' missing tech fails the test with an exception rather than an assertion.
    ''' </summary>
    Private Function TechRow(ByVal objTable As DataTable, ByVal strTechName As String) As DataRow
        Return objTable.Select("TechName = '" & strTechName & "'")(0)
    End Function

    <Fact>
    Public Sub MainWindowOpensWithItsMarkersAndIcon()
        ' With no game folder the form opens in its not-ready state: red markers shown, green ones
        ' hidden, and nothing to load.
        Using objForm As Analyser = OpenAnalyser(Nothing)
            Assert.True(objForm.picTechTreeRed.Visible)
            Assert.False(objForm.picTechTreeGreen.Visible)
            Assert.NotNull(objForm.picTechTreeRed.Image)
            Assert.NotNull(objForm.picStringsGreen.Image)
            Assert.NotNull(objForm.Icon)
            Assert.Equal(Color.Red, objForm.btnFindSotSFolder.BackColor)
            Assert.False(objForm.btnLoadSotSFiles.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub GameFolderIsWrittenOnCloseAndReadAtTheNextStart()
        Dim strGame As String = NewGameFolder()
        Dim objForm As Analyser = OpenAnalyser(strGame)
        Assert.True(objForm.btnLoadSotSFiles.Enabled)
        Assert.True(objForm.btnRemoveAllSotSAMods.Enabled)

        ' Removing any Analyser.ini left by an earlier run means the next read can only see what
        ' the form's close writes.
        System.IO.File.Delete("Analyser.ini")
        objForm.Close()
        ' AnalyserINI reads Analyser.ini from the current directory, so this passes only if
        ' closing the form wrote the chosen folder there.
        Assert.Equal(strGame, New AnalyserINI().SotSFolder)

        ' A folder that has gone since does not count as chosen.
        System.IO.Directory.Delete(strGame, True)
        ' SotSFolderLoaded checks Directory.Exists, so a stored path whose folder was deleted
        ' leaves loading disabled and the find button red.
        Using objNextStart As Analyser = OpenAnalyser(strGame)
            Assert.False(objNextStart.btnLoadSotSFiles.Enabled)
            Assert.Equal(Color.Red, objNextStart.btnFindSotSFolder.BackColor)
        End Using
    End Sub

    <Fact>
    Public Sub LoadSotSFilesReadsTheTechTreeStringsAndWeaponsFromTheArchives()
        Using objForm As Analyser = OpenAnalyser(NewGameFolder())
            objForm.btnLoadSotSFiles.PerformClick()

            Dim objTechs As DataTable = objForm.grdTechTreeData.DataSource
            ' Five techs come from the archive's tech list.
            Assert.Equal(5, objTechs.Rows.Count)
            ' GameName and GameDescription come from the strings where the tech has an entry.
            Assert.Equal("Cruiser Construction", TechRow(objTechs, "IND_CruisCon")("GameName"))
            Assert.Equal("Shipyards can lay down cruiser hulls.", TechRow(objTechs, "IND_CruisCon")("GameDescription"))
            ' DRV_Fusn has no string entry, so its GameName falls back to its TechName.
            Assert.Equal("DRV_Fusn", TechRow(objTechs, "DRV_Fusn")("GameName"))
            ' The tech row keeps the weapon path with a backslash, while the weapon row stores the
            ' archive entry name with a forward slash.
            Assert.Equal("Weapons\RedLaser.weapon", TechRow(objTechs, "IND_CruisCon")("Weapon"))
            Assert.Equal(4, objTechs.DataSet.Tables("AllowsData").Rows.Count)
            ' Ship rows are linked to their tech only through TechID, the same column that
            ' TechTreeOutputFile filters on.
            Assert.Equal(2, objTechs.DataSet.Tables("ShipData").Select("TechID = " & TechRow(objTechs, "IND_CruisCon")("TechID")).Length)

            Dim objWeapons As DataTable = objForm.grdWeaponData.DataSource
            Assert.Equal(2, objWeapons.Rows.Count)
            Dim objLaser As DataRow = objWeapons.Select("WeaponName = 'Red Laser'")(0)
            Assert.Equal("Weapons/RedLaser.weapon", objLaser("££££FileName"))
            ' The weapon columns are typed: a Double for Recharge_Time, a Boolean for
            ' FC_Requires_LOS and an Integer for Rating_Dam.
            Assert.Equal(1.5, objLaser("Recharge_Time"))
            Assert.Equal(True, objLaser("FC_Requires_LOS"))
            Assert.Equal(40, objLaser("Rating_Dam"))
            Assert.Same(objForm.TechTreeAnalysis, objForm.tabData.SelectedTab)

            ' Again after a tech file and a weapon folder were picked.
            SetField(objForm, "m_blnTechTreeFileLocationLoaded", True)
            SetField(objForm, "m_blnWeaponFolderLocationLoaded", True)
            objForm.btnLoadSotSFiles.PerformClick()
            ' objTechs and objWeapons still refer to the tables bound before the second click, so
            ' these checks show those tables were not appended to.
            Assert.Equal(5, objTechs.Rows.Count)
            Assert.Equal(2, objWeapons.Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub LoadSotSFilesReadsEachArchiveEntryWholeFromItsFirstLine()
        Dim strGame As String = NewGameFolder()
        ' A tech list past 1,000,000 bytes that starts at its first block, and a weapon that starts
        ' at its name.
        Dim strTech As String = System.IO.File.ReadAllText(StubTechFile)
        ' Drops everything before the first tech block, then adds 25,000 filler lines of 44 bytes
        ' each (42 characters plus CRLF), about 1,100,000 bytes. The last block, which uses a
        ' capitalised Allows keyword, therefore sits past the first megabyte.
        strTech = strTech.Substring(strTech.IndexOf("tech" & vbCrLf)) & _
                  String.Concat(Enumerable.Repeat("// filler to take the list past a megabyte" & vbCrLf, 25000)) & _
                  "tech" & vbCrLf & "{" & vbCrLf & vbTab & "name" & vbTab & """IND_Last""" & vbCrLf & _
                  vbTab & "Allows" & vbTab & """IND_Waldo""" & vbTab & "900RP" & vbCrLf & "}" & vbCrLf
        ' The weapon entry has no line before its name and uses the key TT/L.
        Dim strWeapon As String = "name" & vbTab & "Plain Gun" & vbCrLf & "Rating_Dam" & vbTab & "4" & vbCrLf & "TT/L" & vbTab & "2.5" & vbCrLf
        Using objZip As New ICSharpCode.SharpZipLib.Zip.ZipOutputStream(System.IO.File.Create(System.IO.Path.Combine(strGame, "sots.gob")))
            For Each objEntry As KeyValuePair(Of String, String) In {New KeyValuePair(Of String, String)("TechTree/MasterTechList.tech", strTech), _
                                                                     New KeyValuePair(Of String, String)("Weapons/Plain.weapon", strWeapon)}
                objZip.PutNextEntry(New ICSharpCode.SharpZipLib.Zip.ZipEntry(objEntry.Key))
                Dim abEntry() As Byte = System.Text.Encoding.ASCII.GetBytes(objEntry.Value)
                objZip.Write(abEntry, 0, abEntry.Length)
            Next
        End Using

        Using objForm As Analyser = OpenAnalyser(strGame)
            objForm.btnLoadSotSFiles.PerformClick()

            Dim objTechs As DataTable = objForm.grdTechTreeData.DataSource
            ' The five techs already in the list plus IND_Last give six rows, so the block after
            ' the filler was read.
            Assert.Equal(6, objTechs.Rows.Count)
            ' The strings still apply to a tech that is named only in an allows line.
            Assert.Equal("Waldos", TechRow(objTechs, "IND_Waldo")("GameName"))
            Dim objAllows() As DataRow = objTechs.DataSet.Tables("AllowsData").Select("TechID = " & TechRow(objTechs, "IND_Last")("TechID"))
            ' The capitalised Allows keyword is still recognised, and exactly one row links to
            ' IND_Last.
            Assert.Equal("IND_Waldo", objAllows.Single()("AllowsName"))
            ' ResearchCost is kept as text with its RP suffix removed, so 900RP becomes "900".
            Assert.Equal("900", objAllows.Single()("ResearchCost"))

            Dim objWeapon As DataRow = CType(objForm.grdWeaponData.DataSource, DataTable).Rows(0)
            Assert.Equal("Plain Gun", objWeapon("WeaponName"))
            ' The entry's line reads 4, yet the row holds 40, so this value is not stored exactly
            ' as written.
            Assert.Equal(40, objWeapon("Rating_Dam"))
            ' The key TT/L ends up in a column named TTL.
            Assert.Equal(2.5, objWeapon("TTL"))
        End Using
    End Sub

    <Fact>
    Public Sub LoadTechTreeReadsThePickedFileWithOrWithoutStrings()
        Using objForm As Analyser = OpenAnalyser(NewGameFolder())
            ' What btnFindTechTreeFile_Click keeps from its file dialog.
            SetField(objForm, "m_strTechTreeFileLocation", StubTechFile)
            SetField(objForm, "m_blnTechTreeFileLocationLoaded", True)
            ' The button is enabled by hand, since the find handler that would normally enable it
            ' is not run.
            objForm.btnLoadTechTreeData.Enabled = True

            objForm.btnLoadTechTreeData.PerformClick()
            Dim objTechs As DataTable = objForm.grdTechTreeData.DataSource
            Assert.Equal(5, objTechs.Rows.Count)
            ' Without a strings file, GameName is just the TechName.
            Assert.Equal("IND_CruisCon", TechRow(objTechs, "IND_CruisCon")("GameName"))
            ' A successful load turns on output and the options dialog.
            Assert.True(objForm.btnOutput.Enabled)
            Assert.True(objForm.btnTechTreeOptions.Enabled)

            ' And with the Strings.csv that btnFindStringsFile_Click keeps.
            SetField(objForm, "m_strStringsFileLocation", System.IO.Path.Combine(StubFolder, "Strings.csv"))
            SetField(objForm, "m_blnStringsFileLocationLoaded", True)
            ' The second load replaces the data, and the names now come from Strings.csv.
            objForm.btnLoadTechTreeData.PerformClick()
            objTechs = objForm.grdTechTreeData.DataSource
            Assert.Equal(5, objTechs.Rows.Count)
            Assert.Equal("Cloning", TechRow(objTechs, "BIO_Cloning")("GameName"))
            Assert.Equal("Remote hands for the first factories.", TechRow(objTechs, "IND_Waldo")("GameDescription"))
        End Using
    End Sub

    <Fact>
    Public Sub LoadWeaponDataReadsEveryWeaponFileOfTheFolder()
        Using objForm As Analyser = OpenAnalyser(NewGameFolder())
            ' What btnFindWeaponFolder_Click keeps from its folder dialog.
            SetField(objForm, "m_strWeaponFolderLocation", System.IO.Path.Combine(StubFolder, "Weapons"))
            SetField(objForm, "m_blnWeaponFolderLocationLoaded", True)
            objForm.btnLoadWeaponData.Enabled = True

            objForm.btnLoadWeaponData.PerformClick()
            Dim objWeapons As DataTable = objForm.grdWeaponData.DataSource
            Assert.Equal(2, objWeapons.Rows.Count)
            Dim objNuke As DataRow = objWeapons.Select("WeaponName = 'Nuke'")(0)
            ' For files read from a folder, ££££FileName holds the full path on disk rather than
            ' an archive entry name.
            Assert.Equal(System.IO.Path.Combine(StubFolder, "Weapons", "Nuke.weapon"), objNuke("££££FileName"))
            Assert.Equal(120, objNuke("Cost"))
            Assert.Equal(8.25, objNuke("Recharge_Time"))
            Assert.Equal(True, objNuke("Tracking"))
            ' Each row holds only its own file's values.
            Assert.Equal(False, objWeapons.Select("WeaponName = 'Red Laser'")(0)("Tracking"))
            Assert.Same(objForm.WeaponAnalysis, objForm.tabData.SelectedTab)
        End Using
    End Sub

    <Fact>
    Public Sub RemoveAllSotSAModsDeletesTheModFoldersAndRestoresTheMounts()
        ' A game folder whose own path holds the marker: only the mod folders inside it go.
        Dim strGame As String = System.IO.Path.Combine(NewFolder(), "SotSA Games")
        System.IO.Directory.Move(NewGameFolder(), strGame)
        Dim strINI As String = System.IO.Path.Combine(strGame, "sots.ini")
        Dim strOriginal() As String = System.IO.File.ReadAllLines(strINI)
        ' The mod folder has a subfolder, so the delete has to be recursive.
        System.IO.Directory.CreateDirectory(System.IO.Path.Combine(strGame, "SotSA-Old", "TechTree"))
        System.IO.Directory.CreateDirectory(System.IO.Path.Combine(strGame, "Other"))
        ' Keeps the first four original lines and puts the mod at the front of the mount list, as
        ' a mod output would.
        System.IO.File.WriteAllLines(strINI, {strOriginal(0), strOriginal(1), strOriginal(2), strOriginal(3), _
                                              "Mount1=SotSA-Old/", "Mount2=sots_local.gob/", "Mount3=sots.gob/"})

        Using objForm As Analyser = OpenAnalyser(strGame)
            objForm.btnRemoveAllSotSAMods.PerformClick()
        End Using

        Assert.False(System.IO.Directory.Exists(System.IO.Path.Combine(strGame, "SotSA-Old")))
        Assert.True(System.IO.Directory.Exists(System.IO.Path.Combine(strGame, "Other")))
        ' Removal has to restore the mount lines to exactly the game's starting file.
        Assert.Equal(strOriginal, System.IO.File.ReadAllLines(strINI))
    End Sub

    <Fact>
    Public Sub ClearAllDataEmptiesTheGridsAndDisablesTheButtons()
        Using objForm As Analyser = OpenAnalyser(NewGameFolder())
            objForm.btnLoadSotSFiles.PerformClick()
            objForm.btnClearData.PerformClick()

            ' Clearing unbinds both grids rather than emptying them, and it resets the loaded
            ' flag, so a later load needs a new pick.
            Assert.Null(objForm.grdTechTreeData.DataSource)
            Assert.Null(objForm.grdWeaponData.DataSource)
            Assert.False(objForm.btnOutput.Enabled)
            Assert.False(objForm.btnTechTreeOptions.Enabled)
            Assert.False(objForm.btnLoadTechTreeData.Enabled)
            Assert.True(objForm.picTechTreeRed.Visible)
            Assert.False(CBool(GetField(objForm, "m_blnTechTreeFileLocationLoaded")))
        End Using
    End Sub

End Class
