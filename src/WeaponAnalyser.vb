''' <summary>
''' Fills one weapon row from a file of tab-separated key and value lines.
''' </summary>
Class WeaponAnalyser
    Dim m_objDR As DataRow = Nothing
    Dim p_objDataTables As New DataObjects
    Dim p_objDT As New DataTable
    Private p_strFileName As String = ""

    Sub New()
        p_objDT = p_objDataTables.GetWeaponDataTable()
    End Sub

    ''' <summary>
    ''' Process a single weapons directory or entry file.
    ''' </summary>
    ''' <param name="colFile">The list of lines to process</param>
    ''' <param name="objDR">The Datarow in which to store the data</param>
    ''' <param name="strFileName">The name of the file being processed</param>
    ''' <returns>The updated Datarow</returns>
    Friend Function ProcessFile(ByVal colFile As List(Of String), ByVal objDR As DataRow, _
                                ByVal strFileName As String) As DataRow
        ' The caller's row is filled in place. Its table must have the same column names as the
        ' weapon table, including "££££FileName".
        m_objDR = objDR
        p_strFileName = strFileName
        AnalyseFile(colFile)
        Return objDR
    End Function

    ''' <summary>
    ''' Analyse the give file
    ''' </summary>
    ''' <param name="colfile">A list of the lines in the file to analyse.</param>
    Private Sub AnalyseFile(ByVal colfile As List(Of String))
        Dim strLine() As String

        For Each strCurrLine In colfile
            strLine = PrepareString(strCurrLine)
            ' Only lines with exactly one tab-separated key and value are used.
            If strLine.Length = 2 Then
                GetWeaponData(strLine(0), strLine(1))
            End If

        Next

        m_objDR("££££FileName") = p_strFileName

    End Sub

    Private Sub GetWeaponData(ByVal strItemName As String, ByVal strItemValue As String)

        If strItemName.ToLower = "name" Then strItemName = "weaponname"

        strItemName = strItemName.Replace("/", "")
        If RequiredString(strItemName) Then
            ' Rating values must be integers and are scaled by ten, so "7" becomes "70".
            If strItemName.ToLower().IndexOf("rating_") > -1 Then
                strItemValue = (CType(strItemValue, Integer) * 10).ToString
            End If
            strItemValue = strItemValue.Replace("""", "").Replace("@", "").Replace(";", "").Replace("'", "")
            m_objDR(strItemName) = strItemValue.Trim
        End If

    End Sub

    Private Function PrepareString(ByVal strLine As String) As String()
        Dim strReturn() As String

        strLine = strLine.Trim

        ' Runs of up to four tabs give one separator. Spaces inside a value are kept.
        strLine = strLine.Replace(vbTab & vbTab & vbTab & vbTab, "£")
        strLine = strLine.Replace(vbTab & vbTab & vbTab, "£")
        strLine = strLine.Replace(vbTab & vbTab, "£")
        strLine = strLine.Replace(vbTab, "£")

        strReturn = strLine.Split("£")

        Return strReturn

    End Function

    ''' <summary>
    ''' If the string isn't part of the data, e.g. {, then ignore.
    ''' </summary>
    Private Function RequiredString(ByVal strItemName As String) As Boolean
        ' Keys are matched against the weapon table's column names, ignoring case.
        Dim blnFlag As Boolean = False

        For Each objColumn As DataColumn In p_objDT.Columns
            If strItemName.ToLower = objColumn.ColumnName.ToLower Then
                blnFlag = True
            End If
        Next

        Return blnFlag

    End Function


End Class
