''' <summary>
''' Edits the links of one tech in a tech-tree DataSet that the caller passes in and keeps: the
''' constructor fills four pick lists from a copy of that DataSet, filters the caller's AllowsData,
''' RequiresData, ShipData and StrategyData tables to the given TechID, and binds those tables to
''' four grids. The view buttons call ActivateGrid so that one grid and its matching input group are
''' live at a time. Each add button checks its inputs and appends a row stamped with the current
''' TechID to the caller's table, where the grid's filter shows it at once. The parent-techs button
''' searches AllowsData the other way round, listing the techs whose Allows rows name this one.
''' </summary>
Public Class TechTreeDetails

    ''' <summary>
    ''' Each member matches a child table of the same name and the grid that shows it.
    ''' </summary>
    Private Enum enuGrids As Integer
        AllowsData = 0
        RequiresData = 1
        ShipData = 2
        StrategyData = 3
    End Enum

    ''' <summary>
    ''' The caller's own DataSet, not a copy, so rows added here stay in it after the dialog closes.
    ''' </summary>
    Private m_objDS As DataSet
    ''' <summary>
    ''' A snapshot taken at construction that feeds only the combo lists, so rows added later do not
    ''' change what the lists offer.
    ''' </summary>
    Private m_objBindingDS As DataSet
    Private m_blnInitialised As Boolean = False
    Private m_intTechID As Integer = 0
    ''' <summary>
    ''' Records which grid ActivateGrid last showed.
    ''' </summary>
    Private m_enuCurrentGrid As enuGrids
    Private m_strTechName As String = ""

    Public Sub New(ByVal lobjDS As DataSet, ByVal intTechID As Integer, ByVal strTechName As String, ByVal strTechDescription As String)

        ' Must run before any control is touched, because the controls are created here.
        Me.InitializeComponent()

        m_objDS = lobjDS
        m_objBindingDS = lobjDS.Copy
        m_intTechID = intTechID
        m_strTechName = strTechName
        Me.txtTechName.Text = m_strTechName
        Me.txtTechDescription.Text = strTechDescription

        ' Each list shows every distinct name in the snapshot, sorted ascending. Requires and
        ' Allows both list every tech in TechTreeData.
        Me.cboRequires.DataSource = Me.SelectDistinctAndSort(Me.m_objBindingDS.Tables("TechTreeData"), "TechName").DefaultView
        Me.cboRequires.DisplayMember = "TechName"

        Me.cboSections.DataSource = Me.SelectDistinctAndSort(Me.m_objBindingDS.Tables("ShipData"), "ShipName").DefaultView
        Me.cboSections.DisplayMember = "ShipName"

        Me.cboStrategy.DataSource = Me.SelectDistinctAndSort(Me.m_objBindingDS.Tables("StrategyData"), "StrategyName").DefaultView
        Me.cboStrategy.DisplayMember = "StrategyName"

        Me.cboAllows.DataSource = Me.SelectDistinctAndSort(Me.m_objBindingDS.Tables("TechTreeData"), "TechName").DefaultView
        Me.cboAllows.DisplayMember = "TechName"

        ' The dialog always opens on the Requires grid with only its input group enabled.
        Me.ActivateGrid(enuGrids.RequiresData)

        ' Runs after the lists are bound. It applies the TechID filters before the grids are
        ' bound, so no grid ever shows unfiltered rows.
        Me.PopulateGrids()

    End Sub

    Private Sub PopulateGrids()

        ' The filter is set on each table's DefaultView, which is what a grid bound to the table
        ' displays. Because these are the caller's tables, the filter also applies to any other
        ' code bound to the same views. For example, with TechID 7 the filter text is "TechID =
        ' 7".
        Me.m_objDS.Tables("AllowsData").DefaultView.RowFilter = "TechID = " & Me.m_intTechID.ToString
        Me.m_objDS.Tables("RequiresData").DefaultView.RowFilter = "TechID = " & Me.m_intTechID.ToString
        Me.m_objDS.Tables("ShipData").DefaultView.RowFilter = "TechID = " & Me.m_intTechID.ToString
        Me.m_objDS.Tables("StrategyData").DefaultView.RowFilter = "TechID = " & Me.m_intTechID.ToString

        Me.grdAllows.DataSource = Me.m_objDS.Tables("AllowsData")
        Me.grdRequires.DataSource = Me.m_objDS.Tables("RequiresData")
        Me.grdShip.DataSource = Me.m_objDS.Tables("ShipData")
        Me.grdStrategy.DataSource = Me.m_objDS.Tables("StrategyData")

    End Sub

    ''' <summary>
    ''' Shows exactly one of the four grids and enables only the input group that adds to it. The
    ''' Sections group pairs with the ship grid. A value outside the enum changes nothing.
    ''' </summary>
    Private Sub ActivateGrid(ByVal enuSetGrid As enuGrids)

        Select Case enuSetGrid

            Case enuGrids.AllowsData

                m_enuCurrentGrid = enuGrids.AllowsData

                Me.grdAllows.Visible = True
                Me.grdRequires.Visible = False
                Me.grdShip.Visible = False
                Me.grdStrategy.Visible = False

                Me.grpAllows.Enabled = True
                Me.grpRequires.Enabled = False
                Me.grpSections.Enabled = False
                Me.grpStrategy.Enabled = False

            Case enuGrids.RequiresData

                m_enuCurrentGrid = enuGrids.RequiresData

                Me.grdAllows.Visible = False
                Me.grdRequires.Visible = True
                Me.grdShip.Visible = False
                Me.grdStrategy.Visible = False

                Me.grpAllows.Enabled = False
                Me.grpRequires.Enabled = True
                Me.grpSections.Enabled = False
                Me.grpStrategy.Enabled = False

            Case enuGrids.ShipData

                m_enuCurrentGrid = enuGrids.ShipData

                Me.grdAllows.Visible = False
                Me.grdRequires.Visible = False
                Me.grdShip.Visible = True
                Me.grdStrategy.Visible = False

                Me.grpAllows.Enabled = False
                Me.grpRequires.Enabled = False
                Me.grpSections.Enabled = True
                Me.grpStrategy.Enabled = False

            Case enuGrids.StrategyData

                m_enuCurrentGrid = enuGrids.StrategyData

                Me.grdAllows.Visible = False
                Me.grdRequires.Visible = False
                Me.grdShip.Visible = False
                Me.grdStrategy.Visible = True

                Me.grpAllows.Enabled = False
                Me.grpRequires.Enabled = False
                Me.grpSections.Enabled = False
                Me.grpStrategy.Enabled = True

        End Select

    End Sub

    ''' <summary>
    ''' Builds a one-column table holding each distinct value of the column, in first-seen order,
    ''' and sets its DefaultView to sort ascending. Callers bind to that DefaultView to get the
    ''' sorted order. The Hashtable holds the values already seen, so a repeated name such as two
    ''' "Laser" rows yields a single row. All DBNull values count as one key, so at most one blank
    ''' entry appears. The function has no declared return type, so callers reach DefaultView
    ''' through late binding.
    ''' </summary>
    Private Function SelectDistinctAndSort(ByVal objDTSource As DataTable, ByVal strColumnName As String)

        Dim objHashTable As New Hashtable
        Dim objDR As DataRow
        Dim objRow As DataRow
        Dim objDT As New DataTable

        'Create the column to filter
        objDT.Columns.Add(strColumnName, objDTSource.Columns(strColumnName).DataType)

        'Now check to see if it is already present and filter
        For Each objRow In objDTSource.Rows
            If objHashTable.ContainsKey(objRow.Item(strColumnName)) Then
                'Do nothing because it is already present
            Else
                objHashTable.Add(objRow.Item(strColumnName), 0)
                objDR = objDT.NewRow
                objDR.Item(strColumnName) = objRow.Item(strColumnName)
                objDT.Rows.Add(objDR)
            End If
        Next

        'Sort
        objDT.DefaultView.Sort = strColumnName & " ASC"

        'Return
        Return objDT

    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnAddRequires_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddRequires.Click

        ' The new row is created detached. If the check below fails, it is never added to the
        ' table.
        Dim objNewRow As DataRow = Me.m_objDS.Tables("RequiresData").NewRow

        If Me.cboRequires.Text <> "" Then

            ' Stamping the current TechID makes the row match the grid's filter, so it appears
            ' immediately.
            objNewRow("TechID") = Me.m_intTechID
            objNewRow("RequiresName") = Me.cboRequires.Text

            Me.m_objDS.Tables("RequiresData").Rows.Add(objNewRow)

        Else

            MessageBox.Show("Please select a tech item that this tech requires.", "Requires Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    Private Sub btnAddSection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddSection.Click

        Dim objNewRow As DataRow = Me.m_objDS.Tables("ShipData").NewRow

        If Me.cboSections.Text <> "" Then

            objNewRow("TechID") = Me.m_intTechID
            objNewRow("ShipName") = Me.cboSections.Text

            Me.m_objDS.Tables("ShipData").Rows.Add(objNewRow)

        Else

            MessageBox.Show("Please select a ship section that the tech unlocks.", "Ship Section Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    Private Sub btnAddAllows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAllows.Click

        Dim objNewRow As DataRow = Me.m_objDS.Tables("AllowsData").NewRow

        ' Needs both a tech name and a non-zero research cost. Either one missing leads to the
        ' same message.
        If Me.cboAllows.Text <> "" AndAlso Me.numResearchCost.Value <> 0 Then

            objNewRow("TechID") = Me.m_intTechID
            objNewRow("AllowsName") = Me.cboAllows.Text
            objNewRow("ResearchCost") = Me.numResearchCost.Value

            ' The five race values are written only when at least one is non-zero. If all five are
            ' zero, the columns stay DBNull, and the parent-techs listing shows each as 100.
            If Me.numHuman.Value <> 0 OrElse _
               Me.numZuul.Value <> 0 OrElse _
               Me.numHiver.Value <> 0 OrElse _
               Me.numTarkas.Value <> 0 OrElse _
               Me.numLiir.Value <> 0 Then

                objNewRow("Human") = Me.numHuman.Value
                objNewRow("Zuul") = Me.numZuul.Value
                objNewRow("Hiver") = Me.numHiver.Value
                objNewRow("Tarkas") = Me.numTarkas.Value
                objNewRow("Liir") = Me.numLiir.Value

            End If

            Me.m_objDS.Tables("AllowsData").Rows.Add(objNewRow)

        Else

            MessageBox.Show("Please select a tech item that this tech will allow to be researched.", "Allows Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    Private Sub btnAddStrategy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddStrategy.Click

        Dim objNewRow As DataRow = Me.m_objDS.Tables("StrategyData").NewRow

        ' Needs both a strategy and a modification. An empty modification also shows this message.
        If Me.cboStrategy.Text <> "" AndAlso Me.cboStrategyModification.Text <> "" Then

            objNewRow("TechID") = Me.m_intTechID
            objNewRow("StrategyName") = Me.cboStrategy.Text
            objNewRow("Modification") = Me.cboStrategyModification.Text

            Me.m_objDS.Tables("StrategyData").Rows.Add(objNewRow)

        Else

            MessageBox.Show("Please select a strategy item that the tech applies.", "Strategy Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    Private Sub btnShipSections_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShipSections.Click
        Me.ActivateGrid(enuGrids.ShipData)
    End Sub

    Private Sub btnRequiresData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRequiresData.Click
        Me.ActivateGrid(enuGrids.RequiresData)
    End Sub

    Private Sub btnAllowsData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAllowsData.Click
        Me.ActivateGrid(enuGrids.AllowsData)
    End Sub

    Private Sub btnStrategyData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStrategyData.Click
        Me.ActivateGrid(enuGrids.StrategyData)
    End Sub

    Private Sub btnParentTechs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnParentTechs.Click

        Dim strDisplay As String = "These are the parent techs for the tech your currently viewing:" & vbNewLine & vbNewLine
        Dim blnAtLeastOneTech As Boolean = False
        Dim objParentDR As DataRow = Nothing

        ' Allows rows name a tech by its TechName; the dialog's name may be the game name.
        Dim strTechName As String = Me.m_objDS.Tables("TechTreeData").Select("TechID = " & Me.m_intTechID.ToString)(0)("TechName")

        ' Single quotes in the name are doubled to keep the filter literal valid. For example,
        ' Kell's Drive becomes 'Kell''s Drive'. Each matching Allows row belongs to a parent tech,
        ' identified by that row's TechID.
        For Each objAllowsDR As DataRow In Me.m_objDS.Tables("AllowsData").Select("AllowsName = '" & Replace(strTechName, "'", "''") & "'")

            blnAtLeastOneTech = True
            ' Looks up the parent's display name from TechTreeData using the Allows row's TechID.
            objParentDR = Me.m_objDS.Tables("TechTreeData").Select("TechID = '" & objAllowsDR("TechID").ToString & "'")(0)
            strDisplay += "> Name: " + objParentDR("TechName") + vbTab + "Cost: " + objAllowsDR("ResearchCost") + vbNewLine
            ' A race column left DBNull is shown as "100". This is the case where all five race
            ' values were zero when the row was added.
            strDisplay += "  > Human: " + IIf(IsDBNull(objAllowsDR("Human")), "100", objAllowsDR("Human")) + " Zuul: " + IIf(IsDBNull(objAllowsDR("Zuul")), "100", objAllowsDR("Zuul")) + _
                                " Hiver: " + IIf(IsDBNull(objAllowsDR("Hiver")), "100", objAllowsDR("Hiver")) + " Tarkas: " + IIf(IsDBNull(objAllowsDR("Tarkas")), "100", objAllowsDR("Tarkas")) + _
                                " Liir: " + IIf(IsDBNull(objAllowsDR("Liir")), "100", objAllowsDR("Liir")) + vbNewLine + vbNewLine

        Next

        ' When no Allows row names this tech, the whole built-up text is replaced by this single
        ' message.
        If blnAtLeastOneTech = False Then
            strDisplay = "There are no parent techs for this tech. Therefore it is either a root tech or an non-researchable tech."
        End If

        MessageBox.Show(strDisplay, "Parent Techs", MessageBoxButtons.OK)

    End Sub


End Class
