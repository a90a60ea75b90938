''' <summary>
''' Writes a tech tree DataSet back out as MasterTechList.tech in the format TechTreeAnalyser
''' reads: one tech block per TechTreeData row, followed by its allows, requires, strategy and
''' ship rows, matched by TechID.
''' </summary>
Class TechTreeOutputFile
    Private m_objDS As DataSet
    Private m_strOutputPath As String = ""

    Public Sub New(ByVal pobjTechTreeDS As DataSet, ByVal pstrOutputPath As String)
        m_objDS = pobjTechTreeDS
        m_strOutputPath = pstrOutputPath
    End Sub

    ''' <summary>
    ''' Creates the output folder if needed, then writes the file with CRLF line endings.
    ''' </summary>
    Public Sub OutputFile()
        Dim objFile As New System.Text.StringBuilder

        For Each objTechDR As DataRow In m_objDS.Tables("TechTreeData").Rows
            AddTech(objFile, objTechDR)
        Next

        System.IO.Directory.CreateDirectory(m_strOutputPath)
        System.IO.File.WriteAllText(m_strOutputPath & "\MasterTechList.tech", objFile.ToString)
    End Sub

    Private Sub AddTech(ByVal objFile As System.Text.StringBuilder, ByVal objTechDR As DataRow)
        Dim strFilter As String = "TechID = " & objTechDR("TechID").ToString
        Dim objDR As DataRow

        objFile.Append("tech" & vbCrLf & "{" & vbCrLf)
        AddValue(objFile, "name", objTechDR("TechName"))
        AddValue(objFile, "family", objTechDR("Family"))
        AddValue(objFile, "threat", objTechDR("Threat"))
        AddValue(objFile, "type", objTechDR("Type"))
        AddValue(objFile, "OPTION_COST", objTechDR("OptionCost"))
        AddValue(objFile, "group", objTechDR("Group"))
        AddValue(objFile, "unlock_explicitly", objTechDR("UnlockExplicitly"))

        ' The reader takes the weapon file name from the line after the "weapon" keyword.
        If Not IsDBNull(objTechDR("Weapon")) Then
            objFile.Append(vbTab & "weapon" & vbCrLf)
            AddValue(objFile, vbTab & "filename", objTechDR("Weapon"))
        End If

        ' Race chances are written only where the row has them; the reader takes all five or none.
        For Each objDR In m_objDS.Tables("AllowsData").Select(strFilter)
            objFile.Append(vbTab & "allows" & vbTab & """" & objDR("AllowsName") & """" & vbTab & objDR("ResearchCost") & "RP")
            If Not IsDBNull(objDR("Human")) Then
                objFile.Append(vbTab & "Human:" & objDR("Human") & vbTab & "Zuul:" & objDR("Zuul") & vbTab & "Hiver:" & objDR("Hiver") & _
                               vbTab & "Tarkas:" & objDR("Tarkas") & vbTab & "Liir:" & objDR("Liir"))
            End If
            objFile.Append(vbCrLf)
        Next

        For Each objDR In m_objDS.Tables("RequiresData").Select(strFilter)
            AddValue(objFile, "requires", objDR("RequiresName"))
        Next

        AddSection(objFile, "strategy", m_objDS.Tables("StrategyData").Select(strFilter), "Modification", "StrategyName")
        AddSection(objFile, "ship", m_objDS.Tables("ShipData").Select(strFilter), Nothing, "ShipName")

        ' Only a "}" in the first column ends a tech block.
        objFile.Append("}" & vbCrLf)
    End Sub

    Private Sub AddValue(ByVal objFile As System.Text.StringBuilder, ByVal strKey As String, ByVal objValue As Object)
        ' A DBNull value writes no line.
        If Not IsDBNull(objValue) Then
            objFile.Append(vbTab & strKey & vbTab & """" & objValue & """" & vbCrLf)
        End If
    End Sub

    ''' <summary>
    ''' Writes a strategy or ship section with an indented closing brace. Each line starts with the
    ''' row's modification ("inc" or "dec"), or with "section" where no key column is given.
    ''' </summary>
    Private Sub AddSection(ByVal objFile As System.Text.StringBuilder, ByVal strSection As String, ByVal objRows() As DataRow, _
                           ByVal strKeyColumn As String, ByVal strNameColumn As String)
        If objRows.Length = 0 Then Exit Sub

        objFile.Append(vbTab & strSection & vbCrLf & vbTab & "{" & vbCrLf)
        For Each objDR As DataRow In objRows
            objFile.Append(vbTab & vbTab & If(strKeyColumn Is Nothing, "section", objDR(strKeyColumn)) & vbTab & objDR(strNameColumn) & vbCrLf)
        Next
        objFile.Append(vbTab & "}" & vbCrLf)
    End Sub

End Class
