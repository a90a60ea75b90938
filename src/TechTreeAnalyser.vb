''' <summary>
''' Turns a tech-tree text file, plus optional name and description strings, into rows in the
''' TechTreeData, AllowsData, RequiresData, ShipData and StrategyData tables. ProcessFile swaps in
''' the caller's dataset, so that dataset must hold tables with those names. It then loads the
''' strings into an instance table, and AnalyseFile cuts the file into one block per tech.
''' AnalyseTechData parses each block, filling one tech row and buffering child rows through the
''' Get*Data helpers. The tech count supplies each TechID and persists, like the strings table,
''' across calls on the same instance.
''' </summary>
Class TechTreeAnalyser
    Dim m_objDR As DataRow = Nothing
    Dim p_objDataTables As New DataObjects
    Dim p_objDS As New DataSet
    Private p_objStringsDT As New DataTable
    Private p_strFileName As String = ""
    ''' <summary>
    ''' Zero-based ID of the tech being parsed; it is bumped only after a block is analysed, so the
    ''' first tech gets 0.
    ''' </summary>
    Private m_intTechCount As Integer = 0
    ''' <summary>
    ''' These four lists buffer one tech's child rows; AnalyseTechData clears them first and commits
    ''' them last.
    ''' </summary>
    Private m_colAllowsDR As New List(Of DataRow)
    Private m_colRequiresDR As New List(Of DataRow)
    Private m_colShipDR As New List(Of DataRow)
    Private m_colStrategyDR As New List(Of DataRow)


    Sub New()
        p_objDS.Tables.Add(p_objDataTables.GetTechTreeDataTable)
        p_objDS.Tables.Add(p_objDataTables.GetAllowsDataTable)
        p_objDS.Tables.Add(p_objDataTables.GetStrategyDataTable)
        p_objDS.Tables.Add(p_objDataTables.GetShipDataTable)
        p_objDS.Tables.Add(p_objDataTables.GetRequiresDataTable)
        ' The strings table stays with this instance, so rows from every ProcessFile call
        ' accumulate in it.
        p_objStringsDT = p_objDataTables.GetStringsDataTable()

    End Sub

    ''' <summary>
    ''' Start the line by line process of this techtree file and any associated strings.
    ''' </summary>
    ''' <param name="colStrings">The lines of any master strings file. Can be nothing.</param>
    ''' <param name="colFile">A list of every line in a file.</param>
    ''' <param name="objDS">Dataset used to store the gathered data.</param>
    Friend Function ProcessFile(ByVal colFile As List(Of String), ByVal objDS As DataSet, _
                                Optional ByVal colStrings As List(Of String) = Nothing) As DataSet

        ' Later lookups use table names such as "TechTreeData", so the passed dataset must already
        ' contain those tables.
        p_objDS = objDS

        ' Strings load before the file, because AnalyseTechData looks up each tech's name and
        ' description as soon as its block closes.
        If Not colStrings Is Nothing Then AnalyseStrings(colStrings)
        AnalyseFile(colFile)

        Return p_objDS

    End Function

    ''' <summary>
    ''' Process the strings to be used for the description.
    ''' </summary>
    Private Sub AnalyseStrings(ByVal colStrings As List(Of String))
        Dim objDR As DataRow = p_objStringsDT.NewRow
        Dim strArray() As String
        For Each strLine In colStrings
            ' Splitting on commas keeps only the text before any second comma as the description.
            ' A matching line with no comma fails on strArray(1).
            strArray = strLine.Split(",")
            ' For example, "TECHNAME_ABC, Foo" gives Type 1, StringName "ABC", Description "Foo";
            ' a TECHDESC_ line gives Type 2 with quotes stripped.
            If strArray(0).IndexOf("TECHNAME_") > -1 Then
                objDR("Type") = 1
                objDR("StringName") = strArray(0).Replace("TECHNAME_", "").Trim
                objDR("Description") = strArray(1).Trim
                p_objStringsDT.Rows.Add(objDR)
            ElseIf strArray(0).IndexOf("TECHDESC_") > -1 Then
                objDR("Type") = 2
                objDR("StringName") = strArray(0).Replace("TECHDESC_", "").Trim
                objDR("Description") = strArray(1).Replace("""", "").Trim
                p_objStringsDT.Rows.Add(objDR)
            End If
            ' A fresh row is needed each pass, since a row already added to a table cannot be
            ' added again.
            objDR = p_objStringsDT.NewRow
        Next
    End Sub

    Private Sub AnalyseFile(ByVal colFile As List(Of String))
        Dim i As Integer = 0
        Dim blnInTech As Boolean = False
        Dim colTech As New List(Of String)

        For i = 0 To colFile.Count - 1
            ' Only a line that is exactly "tech" after trimming opens a block; lines before it are
            ' ignored.
            If colFile(i).Trim = "tech" Then blnInTech = True

            If blnInTech Then colTech.Add(colFile(i))

            If colFile(i).Length > 0 Then
                ' Only a "}" in the first column closes a block, so indented braces of nested
                ' sections stay inside it. Any such line triggers analysis and a count increase,
                ' even with no open block.
                If colFile(i).Substring(0, 1) = "}" Then
                    blnInTech = False
                    AnalyseTechData(colTech)
                    Me.m_intTechCount += 1
                    colTech.Clear()
                End If
            End If

        Next

    End Sub

    Private Sub AnalyseTechData(ByVal colTech As List(Of String))
        Dim intCount As Integer = 0
        Dim objDR As DataRow = p_objDS.Tables("TechTreeData").NewRow
        Dim blnStrategy As Boolean = False
        Dim blnShip As Boolean = False
        Dim colResearch As New List(Of String)
        Dim strLine() As String
        Dim strTechName As String = ""
        Dim strTechGameName As String = ""
        Dim strTechDesc As String = ""


        ' The buffers hold the previous tech's rows, which are already committed, so they are
        ' emptied here.
        m_colAllowsDR.Clear()
        m_colRequiresDR.Clear()
        m_colShipDR.Clear()
        m_colStrategyDR.Clear()


        objDR("TechID") = m_intTechCount

        For intCount = 0 To colTech.Count - 1

            ' The first token of the line picks the field; the value is the rest of the trimmed
            ' line after that token, with quotes removed.
            strLine = PrepareString(colTech(intCount))
            Select Case strLine(0).ToLower

                Case "name"
                    ' For example, `name "X1"` becomes ` "X1"` after the keyword, then X1 once
                    ' quotes are dropped and the text is trimmed.
                    objDR("TechName") = colTech(intCount).Trim.Substring(strLine(0).Length).Replace("""", "").Trim()
                    strTechName = objDR("TechName")
                Case "family"
                    objDR("Family") = colTech(intCount).Trim.Substring(strLine(0).Length).Replace("""", "").Trim()
                Case "threat"
                    objDR("Threat") = colTech(intCount).Trim.Substring(strLine(0).Length).Replace("""", "").Trim()
                Case "type"
                    objDR("Type") = colTech(intCount).Trim.Substring(strLine(0).Length).Replace("""", "").Trim()
                Case "option_cost"
                    objDR("OptionCost") = colTech(intCount).Trim.Substring(strLine(0).Length).Replace("""", "").Trim()
                Case "group"
                    objDR("Group") = colTech(intCount).Trim.Substring(strLine(0).Length).Replace("""", "").Trim()
                Case "unlock_explicitly"
                    objDR("UnlockExplicitly") = colTech(intCount).Trim.Substring(strLine(0).Length).Replace("""", "").Trim()
                Case "weapon"
                    ' The weapon value comes from the following line with "filename" and quotes
                    ' removed; a "weapon" line at the end of the block would index past it.
                    objDR("Weapon") = colTech(intCount + 1).Replace("filename", "").Replace("""", "").Trim
            End Select

            ' These keyword checks are case-insensitive substring matches anywhere in the line, so
            ' a name containing "ship" also opens a ship section.
            If colTech(intCount).ToLower.IndexOf("allows") > -1 Then
                GetAllowsData(colTech(intCount))
            End If

            If colTech(intCount).ToLower.IndexOf("strategy") > -1 Then
                blnStrategy = True
            End If

            If colTech(intCount).ToLower.IndexOf("ship") > -1 Then
                blnShip = True
            End If

            If colTech(intCount).ToLower.IndexOf("requires") > -1 Then
                GetRequiresData(colTech(intCount))
            End If

            ' Once a section is open, every line is gathered, including the opening line and the
            ' closing brace line.
            If blnStrategy Or blnShip Then
                colResearch.Add(colTech(intCount))
            End If

            If colTech(intCount).Length > 0 Then
                If colTech(intCount).IndexOf("}") > -1 Then
                    If blnStrategy Or blnShip Then
                        ' If both flags are set, the lines are parsed only as strategy data, and
                        ' the ship flag stays on for the next "}".
                        If blnStrategy Then
                            GetStrategyData(colResearch)
                            blnStrategy = False
                        ElseIf blnShip Then
                            GetShipData(colResearch)
                            blnShip = False
                        End If
                        colResearch.Clear()
                    End If
                End If
            End If

        Next

        Dim objDRStrings As DataRow
        For Each objDRStrings In p_objStringsDT.Rows
            ' When several string rows match, the last one of each type wins; Type 1 is the
            ' display name, and any other type is the description.
            If strTechName = objDRStrings("StringName") Then
                If objDRStrings("Type") = 1 Then
                    strTechGameName = objDRStrings("Description")
                Else
                    strTechDesc = objDRStrings("Description")
                End If
            End If
        Next

        ' If no display name was found, the raw tech name is shown instead.
        If strTechGameName <> "" Then
            objDR("GameName") = strTechGameName
        Else
            objDR("GameName") = objDR("TechName")
        End If
        objDR("GameDescription") = strTechDesc

        ' The tech row is added before its buffered child rows, so a block's rows reach the
        ' dataset together.
        p_objDS.Tables("TechTreeData").Rows.Add(objDR)

        Dim objAllowDR As DataRow
        For Each objAllowDR In m_colAllowsDR
            p_objDS.Tables("AllowsData").Rows.Add(objAllowDR)
        Next

        Dim objRequiresDR As DataRow
        For Each objRequiresDR In m_colRequiresDR
            p_objDS.Tables("RequiresData").Rows.Add(objRequiresDR)
        Next

        Dim objShipDR As DataRow
        For Each objShipDR In m_colShipDR
            p_objDS.Tables("ShipData").Rows.Add(objShipDR)
        Next

        Dim objStrategyDR As DataRow
        For Each objStrategyDR In m_colStrategyDR
            p_objDS.Tables("StrategyData").Rows.Add(objStrategyDR)
        Next

    End Sub

    Private Sub GetAllowsData(ByVal strAllowsLine As String)
        Dim objDR As DataRow = p_objDS.Tables("AllowsData").NewRow
        ' "allows" is removed in any letter case, along with quotes and colons. For example,
        ' `allows "Foo": 100RP 1Human 2Zuul 3Hiver 4Tarkas 5Liir` splits into Foo, 100RP, 1Human
        ' and so on.
        Dim strLine() As String = PrepareString(Replace(strAllowsLine, "allows", "", Compare:=CompareMethod.Text).Replace("""", "").Replace(":", ""))

        objDR("TechID") = Me.m_intTechCount
        objDR("AllowsName") = strLine(0)
        ' From 100RP this keeps 100; a name containing spaces shifts every later token.
        objDR("ResearchCost") = strLine(1).Replace("RP", "")

        ' The five race values are read by fixed position, so a line with between three and six
        ' tokens fails at the missing index.
        If strLine.Length > 2 Then

            objDR("Human") = strLine(2).Replace("Human", "")
            objDR("Zuul") = strLine(3).Replace("Zuul", "")
            objDR("Hiver") = strLine(4).Replace("Hiver", "")
            objDR("Tarkas") = strLine(5).Replace("Tarkas", "")
            objDR("Liir") = strLine(6).Replace("Liir", "")

        End If

        Me.m_colAllowsDR.Add(objDR)

    End Sub

    Private Sub GetStrategyData(ByVal colStrategy As List(Of String))
        Dim objDR As DataRow

        For Each strLine In colStrategy
            objDR = p_objDS.Tables("StrategyData").NewRow
            ' The match is case-sensitive and can fall anywhere in the line. A line that merely
            ' contains "inc" still loses its first three characters and gets no Modification.
            If strLine.IndexOf("inc") > -1 Or strLine.IndexOf("dec") > -1 Then

                objDR("TechID") = Me.m_intTechCount
                ' Only the leading "inc" or "dec" keyword is removed from the name.
                objDR("StrategyName") = strLine.Trim.Substring(3).Trim

                If strLine.Trim.StartsWith("inc") Then
                    objDR("Modification") = "inc"
                ElseIf strLine.Trim.StartsWith("dec") Then
                    objDR("Modification") = "dec"
                End If
                Me.m_colStrategyDR.Add(objDR)

            End If
        Next

    End Sub

    Private Sub GetShipData(ByVal colShip As List(Of String))
        Dim objDR As DataRow

        For Each strLine In colShip
            objDR = p_objDS.Tables("ShipData").NewRow
            ' Every occurrence of "section" is removed, and the rest of the line becomes the ship
            ' name.
            If strLine.IndexOf("section") > -1 Then
                objDR("TechID") = Me.m_intTechCount
                objDR("ShipName") = strLine.Replace("section", "").Trim
                Me.m_colShipDR.Add(objDR)
            End If
        Next

    End Sub

    Private Sub GetRequiresData(ByVal strRequiresLine As String)
        Dim objDR As DataRow = p_objDS.Tables("RequiresData").NewRow

        objDR("TechID") = Me.m_intTechCount
        ' Only "requires" and "Requires" are removed, but detection is case-insensitive, so other
        ' casings keep the keyword in the name.
        objDR("RequiresName") = strRequiresLine.Replace("requires", "").Replace("Requires", "").Replace("""", "").Trim
        Me.m_colRequiresDR.Add(objDR)
    End Sub

    Private Function PrepareString(ByVal strLine As String) As String()
        Dim strReturn() As String

        strLine = strLine.Trim

        ' Tab runs are shrunk longest first and then turned into spaces, before any spaces are
        ' turned into separators.
        strLine = strLine.Replace(vbTab & vbTab & vbTab & vbTab, " ")
        strLine = strLine.Replace(vbTab & vbTab & vbTab, " ")
        strLine = strLine.Replace(vbTab & vbTab, " ")
        strLine = strLine.Replace(vbTab, " ")
        ' Runs of one to four spaces each become one "£", while a run of five gives "££" and so an
        ' empty token. A literal "£" in the input also splits the line.
        strLine = strLine.Replace("    ", "£")
        strLine = strLine.Replace("   ", "£")
        strLine = strLine.Replace("  ", "£")
        strLine = strLine.Replace(" ", "£")

        strReturn = strLine.Split("£")

        Return strReturn

    End Function

End Class
