''' <summary>
''' Checks the tech tree writer by round trip: the file that TechTreeOutputFile writes is read back
''' with ReadTechFile, and its rows are compared table by table. It also checks where the Output
''' dialog writes, either a folder named for the time under the EXE location or a chosen path, and
''' how its two radio buttons decide whether the mod gets its own sots.ini or the game's sots.ini is
''' rewritten to mount the mod. The mod tests start from the same loaded game folder, so they run in
''' order on one sots.ini.
''' </summary>
Public Class OutputTests

    ''' <summary>
    ''' Each table's rows as text, in a fixed order, so that two data sets can be compared.
    ''' </summary>
    Private Function Rows(ByVal objDS As DataSet, ByVal strTable As String) As List(Of String)
        ' Each row is joined into one string with "|"; a DBNull value becomes an empty field.
        Dim colRows As New List(Of String)
        For Each objDR As DataRow In objDS.Tables(strTable).Rows
            colRows.Add(String.Join("|", objDR.ItemArray))
        Next
        ' Sorting means only the set of rows is compared, so the order in which the writer and
        ' reader produce rows does not matter.
        colRows.Sort()
        Return colRows
    End Function

    <Fact>
    Public Sub WrittenTechTreeReadsBackToTheSameRows()
        Dim objDS As DataSet = ReadTechFile(StubTechFile)
        ' Values as Tech Tree Options and the details dialog leave them.
        objDS.Tables("AllowsData").Rows(1)("Human") = 77
        ' A fractional cost is written as 1237.5RP and has to read back as the same text.
        objDS.Tables("AllowsData").Rows(2)("ResearchCost") = 1237.5
        ' AddValue writes no line for DBNull, so the key is missing from the file and has to read
        ' back as DBNull.
        objDS.Tables("TechTreeData").Rows(1)("UnlockExplicitly") = DBNull.Value
        ' A second requirement for tech 0 tests repeated requires lines within one block.
        objDS.Tables("RequiresData").Rows.Add(0, "WEP_Nukes")
        objDS.Tables("StrategyData").Rows.Add(3, "Research_Speed", "inc")

        Dim strFolder As String = System.IO.Path.Combine(NewFolder(), "Out")
        Call New TechTreeOutputFile(objDS, strFolder).OutputFile()

        Dim strFile As String = System.IO.Path.Combine(strFolder, "MasterTechList.tech")
        ' A tech line that follows a line break shows that at least one block begins after the
        ' close of the one before it.
        Assert.Contains(vbCrLf & "tech" & vbCrLf, System.IO.File.ReadAllText(strFile))
        Dim objReadBack As DataSet = ReadTechFile(strFile)
        For Each strTable As String In {"TechTreeData", "AllowsData", "RequiresData", "StrategyData", "ShipData"}
            Assert.Equal(Rows(objDS, strTable), Rows(objReadBack, strTable))
        Next
    End Sub

    <Fact>
    Public Sub TechTreeOutputWritesToTheDefaultOrTheChosenFolder()
        Dim objDS As DataSet = ReadTechFile(StubTechFile)
        Dim objINI As New AnalyserINI
        ' Pointing EXELocation at an empty folder leaves the default output as the only folder
        ' there.
        objINI.EXELocation = NewFolder()

        Using objOutput As New Output(objDS, Nothing, Nothing, Nothing, objINI)
            objOutput.Show()
            ' The mod folder name plays no part in plain tech tree output.
            objOutput.txtModFolderName.Text = "Ignored"
            objOutput.btnTechTreeOutput.PerformClick()
            ' The default under the EXE location keeps the dated name it was given when opened.
            Dim strDated As String = System.IO.Directory.GetDirectories(objINI.EXELocation).Single()
            ' The name is eight digits, a dash and six digits.
            Assert.Matches("^\d{8}-\d{6}$", System.IO.Path.GetFileName(strDated))
            Assert.True(System.IO.File.Exists(System.IO.Path.Combine(strDated, "MasterTechList.tech")))
        End Using

        Dim strChosen As String = System.IO.Path.Combine(NewFolder(), "Chosen")
        Using objOutput As New Output(objDS, Nothing, Nothing, Nothing, objINI)
            objOutput.Show()
            objOutput.chkSpecifyTechTreeOutput.Checked = True
            ' The chosen folder does not exist yet; TechTreeOutputFile.OutputFile creates it
            ' before writing.
            objOutput.txtTechTreeOutputPath.Text = strChosen
            objOutput.btnTechTreeOutput.PerformClick()
        End Using
        Assert.True(System.IO.File.Exists(System.IO.Path.Combine(strChosen, "MasterTechList.tech")))
    End Sub

    <Fact>
    Public Sub ModOutputWritesTheModFolderAndMountsItAsTheRadioButtonsSay()
        Dim strGame As String = NewGameFolder()
        Dim strINI As String = System.IO.Path.Combine(strGame, "sots.ini")
        Dim strOriginal() As String = System.IO.File.ReadAllLines(strINI)

        Using objForm As Analyser = OpenAnalyser(strGame)
            objForm.btnLoadSotSFiles.PerformClick()
            ' The arguments that btnOutput_Click hands to the dialog.
            Dim objDS As DataSet = GetField(objForm, "objDSTechTreeData")
            Dim objINI As AnalyserINI = GetField(objForm, "m_objAnalyserINI")

            ' "Add to Mod Folder": the mod gets its own sots.ini, the original stays.
            Using objOutput As New Output(objDS, Nothing, Nothing, Nothing, objINI)
                objOutput.Show()
                ' The name entered is placed after the prefix SotSA- in the game folder.
                objOutput.txtModFolderName.Text = "First"
                objOutput.btnGeneralOutput.PerformClick()
            End Using
            Dim strMod As String = System.IO.Path.Combine(strGame, "SotSA-First")
            Assert.Equal(5, ReadTechFile(System.IO.Path.Combine(strMod, "TechTree", "MasterTechList.tech")).Tables("TechTreeData").Rows.Count)
            ' The mod's copy keeps the game's first four lines and mounts the mod folder ahead of
            ' the two archives.
            Assert.Equal({strOriginal(0), strOriginal(1), strOriginal(2), strOriginal(3), "Mount1=SotSA-First/", "Mount2=sots_local.gob/", "Mount3=sots.gob/"}, _
                         System.IO.File.ReadAllLines(System.IO.Path.Combine(strMod, "sots.ini")))
            Assert.Equal(strOriginal, System.IO.File.ReadAllLines(strINI))

            ' "Overwrite Original": the game's own sots.ini mounts the mod.
            Using objOutput As New Output(objDS, Nothing, Nothing, Nothing, objINI)
                objOutput.Show()
                objOutput.txtModFolderName.Text = "Second"
                ' With this radio button set, the rewritten mounts go into the game's own sots.ini
                ' and no copy is made in the mod folder.
                objOutput.radOverwriteINIConfig.Checked = True
                objOutput.btnGeneralOutput.PerformClick()
            End Using
            Assert.True(System.IO.File.Exists(System.IO.Path.Combine(strGame, "SotSA-Second", "TechTree", "MasterTechList.tech")))
            Assert.False(System.IO.File.Exists(System.IO.Path.Combine(strGame, "SotSA-Second", "sots.ini")))
            ' Index 4 is the first mount line, now pointing at the newest mod.
            Assert.Equal("Mount1=SotSA-Second/", System.IO.File.ReadAllLines(strINI)(4))

            ' With no tech tree to write, the mod folder is still made for its sots.ini.
            Using objOutput As New Output(Nothing, Nothing, Nothing, Nothing, objINI)
                objOutput.Show()
                objOutput.txtModFolderName.Text = "Third"
                objOutput.btnGeneralOutput.PerformClick()
            End Using
            Assert.True(System.IO.File.Exists(System.IO.Path.Combine(strGame, "SotSA-Third", "sots.ini")))
        End Using
    End Sub

End Class
