''' <summary>
''' Dialog that edits a tech-tree DataSet in place: the per-race chance columns (Human, Zuul, Hiver,
''' Tarkas, Liir) and the ResearchCost column of AllowsData, and the UnlockExplicitly column of
''' TechTreeData. The checkbox handlers keep the percentage options mutually exclusive, keep the
''' research-cost options mutually exclusive, and enable only the inputs of the checked option. The
''' spinner and combo handlers copy the chosen values into fields. On accept, ApplyOptions asks for
''' confirmation with the OptionSummary text. It then runs at most one percentage option, at most
''' one research option and the optional lock removal, in that order, and closes the form.
''' </summary>
Public Class TechTreeOptions

#Region " Declarations "

    ''' <summary>
    ''' Kept in step with numSetAllPercentages by its ValueChanged handler. Only OptionSummary reads
    ''' it; option_SetAllPercentages reads the spinner itself.
    ''' </summary>
    Private m_intSetAllPercentage As Integer = 0
    ''' <summary>
    ''' Signed adjustment for all chances, copied from numAlterAllPercentages. A value of zero
    ''' produces no summary line.
    ''' </summary>
    Private m_intAlterAllPercentage As Integer = 0
    ''' <summary>
    ''' Per-race target chances for the set racial option, filled by
    ''' numSetRacialPercentages_ValueChanged for whichever race the combo has selected. A value of 0
    ''' means that race's column is left alone when the option runs.
    ''' </summary>
    Private m_intHumanSetRacialPercentage As Integer = 0
    Private m_intZuulSetRacialPercentage As Integer = 0
    Private m_intHiverSetRacialPercentage As Integer = 0
    Private m_intTarkasSetRacialPercentage As Integer = 0
    Private m_intLiirSetRacialPercentage As Integer = 0
    ''' <summary>
    ''' Per-race signed adjustments for the alter racial option, filled the same way through
    ''' numAlterRacialPercentages. A value of 0 skips that race entirely.
    ''' </summary>
    Private m_intHumanAlterRacialPercentage As Integer = 0
    Private m_intZuulAlterRacialPercentage As Integer = 0
    Private m_intHiverAlterRacialPercentage As Integer = 0
    Private m_intTarkasAlterRacialPercentage As Integer = 0
    Private m_intLiirAlterRacialPercentage As Integer = 0
    ''' <summary>
    ''' Signed percentages for the two research-cost options, copied from their spinners. They feed
    ''' the summary text, while the option routines read the spinners again at apply time.
    ''' </summary>
    Private m_intAlterAllResearchCosts As Integer = 0
    Private m_intAlterCoreResearchCosts As Integer = 0
    ''' <summary>
    ''' Race that the shared set and alter spinners currently write into. Both start at Human, so
    ''' spinner edits made before any combo selection land in the Human fields.
    ''' </summary>
    Private m_enuCurrentSetRacialPercentageRace As Races = Races.Human
    Private m_enuCurrentAlterRacialPercentageRace As Races = Races.Human
    ''' <summary>
    ''' AllowsName values whose costs option_AlterCoreResearchCosts changes. Filled once in the
    ''' constructor.
    ''' </summary>
    Private m_colCoreResearchTechs As New List(Of String)
    ''' <summary>
    ''' AllowsName values whose chances option_RandomiseNonCorePercentages leaves untouched. Filled
    ''' once in the constructor.
    ''' </summary>
    Private m_colCorePercentageTechs As New List(Of String)
    ''' <summary>
    ''' Replaced by the constructor argument. Because DataSet is a reference type, every option
    ''' routine edits the caller's DataSet object directly.
    ''' </summary>
    Private m_objDS As DataSet = New Data.DataSet
    ''' <summary>
    ''' Seeded from the millisecond part of the clock, so there are only 1000 possible seeds (0 to
    ''' 999). Two instances created in the same millisecond draw the same sequence.
    ''' </summary>
    Private m_objRandomiser As Random = New Random(DateTime.Now.Millisecond)

#End Region

#Region " Enumerations "

    ''' <summary>
    ''' Selects which race's field the shared racial spinners read and write.
    ''' </summary>
    Private Enum Races
        Human
        Zuul
        Hiver
        Tarkas
        Liir
    End Enum

#End Region

#Region " Constructor "

    ''' <summary>
    ''' Takes the DataSet to edit and builds both core lists, which the core-aware options read
    ''' later. InitializeComponent has to come first because every line after it touches designer
    ''' controls.
    ''' </summary>
    Public Sub New(ByVal pobjDS As DataSet)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Only the reference is kept, so any option that runs is immediately visible to whoever
        ' holds pobjDS.
        m_objDS = pobjDS

        ' Both AllowsName lists must be filled before any option can run, since the core options
        ' only match rows against them.
        CreateResearchCoreTechs()
        CreatePercentageCoreTechs()
        ' Add any initialization after the InitializeComponent() call    
        numSetRacialPercentages.Enabled = False
        numAlterRacialPercentages.Enabled = False
        numSetAllPercentages.Enabled = False
        numAlterAllPercentages.Enabled = False
        cboSetRacialPercentages.Enabled = False
        cboAlterRacialPercentages.Enabled = False
        numAlterAllResearchCosts.Enabled = False
        numAlterCoreResearchCosts.Enabled = False
        numMinResearchCost.Enabled = False
        numMaxResearchCost.Enabled = False

        ' The skew trackbars start disabled and are enabled only by the randomise checkboxes.
        trkPercentageSkew.Enabled = False
        trkResearchSkew.Enabled = False

    End Sub

#End Region

#Region " Public Functions "

    ''' <summary>
    ''' Runs when Accept is pressed. Nothing changes unless the user confirms the summary; after
    ''' that each group applies one option and the form closes.
    ''' </summary>
    Private Sub ApplyOptions()

        ' Button2 (Cancel) is the default button, so pressing Enter on the prompt leaves the data
        ' untouched and the form open.
        If MessageBox.Show(OptionSummary(), "Tech Tree Option Summary", MessageBoxButtons.OKCancel, _
            MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Cancel Then Exit Sub

        ' Select Case True runs only the first case whose test is true. At most one percentage
        ' option is therefore applied, in the listed priority order, even if several boxes were
        ' checked. The checkbox handlers normally allow only one anyway.
        Select Case True
            Case (chkUnlockAllTechs.Checked = True)
                option_UnlockAllTechs()
            Case (chkSetAllPercentages.Checked = True)
                option_SetAllPercentages()
            Case (chkAlterAllPercentages.Checked = True)
                option_AlterAllPercentages()
            Case (chkDoubleAllPercentages.Checked = True)
                option_DoubleAllPercentages()
            Case (chkSetRacialPercentages.Checked = True)
                option_SetRacialPercentages()
            Case (chkAlterRacialPercentages.Checked = True)
                option_AlterRacialPercentages()
            Case (chkRandomiseNonCorePercentages.Checked = True)
                option_RandomiseNonCorePercentages()
            Case (chkRandomiseAllPercentages.Checked = True)
                option_RandomiseAllPercentages()
            Case (chkExtremeRandomise.Checked = True)
                option_ExtremeRandomise()
        End Select

        ' Research options form a second, independent group. It runs after the percentage group,
        ' and again only its first checked box counts.
        Select Case True
            Case (chkEnableOneTurnTech.Checked = True)
                option_EnableOneTurnTech()
            Case (chkAlterAllResearchCosts.Checked = True)
                option_AlterAllResearchCosts()
            Case (chkAlterCoreResearchCosts.Checked = True)
                option_AlterCoreResearchCosts()
            Case (chkIncludeResearchRandomise.Checked = True)
                option_RandomiseResearch()
        End Select

        ' Lock removal is independent of both groups and works on TechTreeData rather than
        ' AllowsData, so it may combine with any of them.
        If chkRemoveExplicitLocks.Checked Then
            option_RemoveExplicitLocks()
        End If

        ' This line is reached only after a confirmed apply; a cancel at the prompt exits before
        ' it.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Builds the confirmation text from the checked boxes and the stored fields. Each checked
    ''' option adds one line starting with '&gt;', except where its stored value is zero or empty,
    ''' in which case that line is omitted.
    ''' </summary>
    Private Function OptionSummary() As String
        Dim strSummary As String = "These options will now be applied, do you want to continue?" & vbNewLine & vbNewLine
        Dim strList As String = ""

        If chkUnlockAllTechs.Checked = True Then
            strSummary &= "> All techs will be unlocked for all races to research, excluding racial techs" & vbNewLine
        End If
        If chkSetAllPercentages.Checked = True Then
            strSummary &= "> All techs percentage chances have been set to " & m_intSetAllPercentage.ToString & "%" & vbNewLine
        End If
        If chkAlterAllPercentages.Checked = True Then
            ' A value of zero matches neither case, so a checked box with a zero adjustment adds
            ' nothing. The signed number is printed as it is.
            Select Case m_intAlterAllPercentage
                Case Is > 0
                    strSummary &= "> All techs percentage chances have increased by " & m_intAlterAllPercentage.ToString & "%" & vbNewLine
                Case Is < 0
                    strSummary &= "> All techs percentage chances have decreased by " & m_intAlterAllPercentage.ToString & "%" & vbNewLine
            End Select
        End If
        If chkDoubleAllPercentages.Checked = True Then
            strSummary &= "> All techs percentage chances have doubled" & vbNewLine
        End If
        If chkSetRacialPercentages.Checked = True Then
            ' Reset per section so the set list does not carry into the alter list below.
            strList = ""
            ' Only races with a positive value are listed. For example, Human 50 and Liir 20 give
            ' one tab-separated line reading Human 50% then Liir 20%.
            If m_intHumanSetRacialPercentage > 0 Then strList &= ControlChars.Tab & "Human " & m_intHumanSetRacialPercentage.ToString & "% "
            If m_intZuulSetRacialPercentage > 0 Then strList &= ControlChars.Tab & "Zuul " & m_intZuulSetRacialPercentage.ToString & "% "
            If m_intHiverSetRacialPercentage > 0 Then strList &= ControlChars.Tab & "Hiver " & m_intHiverSetRacialPercentage.ToString & "% "
            If m_intTarkasSetRacialPercentage > 0 Then strList &= ControlChars.Tab & "Tarkas " & m_intTarkasSetRacialPercentage.ToString & "% "
            If m_intLiirSetRacialPercentage > 0 Then strList &= ControlChars.Tab & "Liir " & m_intLiirSetRacialPercentage.ToString & "% "

            ' If every race is 0, the whole section is omitted even though the box is checked,
            ' which matches option_SetRacialPercentages doing nothing in that case.
            If strList <> "" Then
                strSummary &= "> Tech chances for the following races have been set to the corresponding percentages:" & vbNewLine & strList & vbNewLine
            End If
        End If
        If chkAlterRacialPercentages.Checked = True Then
            strList = ""
            ' Both branches append the same text, so any nonzero adjustment is listed with its
            ' sign and zero is omitted.
            If m_intHumanAlterRacialPercentage > 0 Then
                strList &= ControlChars.Tab & "Human " & m_intHumanAlterRacialPercentage.ToString & "% "
            ElseIf m_intHumanAlterRacialPercentage < 0 Then
                strList &= ControlChars.Tab & "Human " & m_intHumanAlterRacialPercentage.ToString & "% "
            End If
            If m_intZuulAlterRacialPercentage > 0 Then
                strList &= ControlChars.Tab & "Zuul " & m_intZuulAlterRacialPercentage.ToString & "% "
            ElseIf m_intZuulAlterRacialPercentage < 0 Then
                strList &= ControlChars.Tab & "Zuul " & m_intZuulAlterRacialPercentage.ToString & "% "
            End If
            If m_intHiverAlterRacialPercentage > 0 Then
                strList &= ControlChars.Tab & "Hiver " & m_intHiverAlterRacialPercentage.ToString & "% "
            ElseIf m_intHiverAlterRacialPercentage < 0 Then
                strList &= ControlChars.Tab & "Hiver " & m_intHiverAlterRacialPercentage.ToString & "% "
            End If
            If m_intTarkasAlterRacialPercentage > 0 Then
                strList &= ControlChars.Tab & "Tarkas " & m_intTarkasAlterRacialPercentage.ToString & "% "
            ElseIf m_intTarkasAlterRacialPercentage < 0 Then
                strList &= ControlChars.Tab & "Tarkas " & m_intTarkasAlterRacialPercentage.ToString & "% "
            End If
            If m_intLiirAlterRacialPercentage > 0 Then
                strList &= ControlChars.Tab & "Liir " & m_intLiirAlterRacialPercentage.ToString & "% "
            ElseIf m_intLiirAlterRacialPercentage < 0 Then
                strList &= ControlChars.Tab & "Liir " & m_intLiirAlterRacialPercentage.ToString & "% "
            End If

            If strList <> "" Then
                strSummary &= "> Tech chances for the following races have been altered by the corresponding percentages:" & vbNewLine & strList & vbNewLine
            End If
        End If

        ' Tech tree options
        If chkRemoveExplicitLocks.Checked = True Then
            strSummary &= "> All techs that were explicitly unlocked will now be researchable as normal" & vbNewLine
        End If

        ' Research options
        If chkEnableOneTurnTech.Checked = True Then
            strSummary &= "> All techs will take 1 turn to research (might increase slightly if research funding is very low)" & vbNewLine
        End If

        If chkAlterAllResearchCosts.Checked = True Then
            ' A zero research-cost adjustment produces no line, as with the percentage
            ' adjustments.
            Select Case m_intAlterAllResearchCosts
                Case Is > 0
                    strSummary &= "> All techs research costs have increased by " & m_intAlterAllResearchCosts.ToString & "%" & vbNewLine
                Case Is < 0
                    strSummary &= "> All techs research costs have decreased by " & m_intAlterAllResearchCosts.ToString & "%" & vbNewLine
            End Select
        End If

        If chkAlterCoreResearchCosts.Checked = True Then
            Select Case m_intAlterCoreResearchCosts
                Case Is > 0
                    strSummary &= "> Core techs research costs have increased by " & m_intAlterCoreResearchCosts.ToString & "%" & vbNewLine
                Case Is < 0
                    strSummary &= "> Core techs research costs have decreased by " & m_intAlterCoreResearchCosts.ToString & "%" & vbNewLine
            End Select
        End If

        If chkRandomiseNonCorePercentages.Checked = True Then
            ' The skew shown is the trackbar position times ten, the same figure the randomise
            ' routines pass to RandomPercentage. Position 3 is shown as 30.
            strSummary &= "> Non core tech percentages will be randomised (Skew: " & (Me.trkPercentageSkew.Value * 10).ToString & ")" & vbNewLine
        End If

        If chkRandomiseAllPercentages.Checked = True Then
            strSummary &= "> All tech percentages will be randomised (Skew: " & (Me.trkPercentageSkew.Value * 10).ToString & ")" & vbNewLine
        End If

        If chkIncludeResearchRandomise.Checked = True Then
            ' The figure shown is the research trackbar times ten; option_RandomiseResearch scales
            ' it again by the cost range before use.
            strSummary &= "> All tech costs will be randomised (Skew: " & (Me.trkResearchSkew.Value * 10).ToString & ")" & vbNewLine
        End If

        If chkExtremeRandomise.Checked = True Then
            ' Extreme randomise shares the percentage trackbar with the other two randomise
            ' options.
            strSummary &= "> Extreme randomisation! (Skew: " & (Me.trkPercentageSkew.Value * 10).ToString & ")" & vbNewLine
        End If

        Return strSummary
    End Function

    ''' <summary>
    ''' Fourteen AllowsName keys. option_AlterCoreResearchCosts changes costs only for rows whose
    ''' AllowsName equals one of them.
    ''' </summary>
    Private Sub CreateResearchCoreTechs()
        'Create core techs
        m_colCoreResearchTechs.Add("IND_CruisCon")
        m_colCoreResearchTechs.Add("DRV_Fusn")
        m_colCoreResearchTechs.Add("DRV_AntiMat")
        m_colCoreResearchTechs.Add("IND_DreadCon")
        m_colCoreResearchTechs.Add("DRV_NodFoc")
        m_colCoreResearchTechs.Add("DRV_NodPath")
        m_colCoreResearchTechs.Add("DRV_Rend")
        m_colCoreResearchTechs.Add("DRV_Rad")
        m_colCoreResearchTechs.Add("DRV_HyprFld")
        m_colCoreResearchTechs.Add("DRV_Warp")
        m_colCoreResearchTechs.Add("DRV_ImpStWrp")
        m_colCoreResearchTechs.Add("DRV_Flicker")
        m_colCoreResearchTechs.Add("DRV_GatAmp")
        m_colCoreResearchTechs.Add("DRV_FarCast")

    End Sub

    ''' <summary>
    ''' Twenty-nine keys: the same fourteen as the research list, followed by fifteen more. Rows
    ''' named here keep their chances under option_RandomiseNonCorePercentages.
    ''' </summary>
    Private Sub CreatePercentageCoreTechs()
        'Create Percentage Core Techs
        m_colCorePercentageTechs.Add("IND_CruisCon")
        m_colCorePercentageTechs.Add("DRV_Fusn")
        m_colCorePercentageTechs.Add("DRV_AntiMat")
        m_colCorePercentageTechs.Add("IND_DreadCon")
        m_colCorePercentageTechs.Add("DRV_NodFoc")
        m_colCorePercentageTechs.Add("DRV_NodPath")
        m_colCorePercentageTechs.Add("DRV_Rend")
        m_colCorePercentageTechs.Add("DRV_Rad")
        m_colCorePercentageTechs.Add("DRV_HyprFld")
        m_colCorePercentageTechs.Add("DRV_Warp")
        m_colCorePercentageTechs.Add("DRV_ImpStWrp")
        m_colCorePercentageTechs.Add("DRV_Flicker")
        m_colCorePercentageTechs.Add("DRV_GatAmp")
        m_colCorePercentageTechs.Add("DRV_FarCast")
        m_colCorePercentageTechs.Add("IND_Waldo")
        m_colCorePercentageTechs.Add("WEP_RedLas")
        m_colCorePercentageTechs.Add("SLD_Def")
        m_colCorePercentageTechs.Add("DRV_Fissn")
        m_colCorePercentageTechs.Add("WEP_Dsrptr")
        m_colCorePercentageTechs.Add("WEP_PhotTrp")
        m_colCorePercentageTechs.Add("WEP_Nukes")
        m_colCorePercentageTechs.Add("WEP_GsDrvr")
        m_colCorePercentageTechs.Add("DRV_Node")
        m_colCorePercentageTechs.Add("DRV_Hyper")
        m_colCorePercentageTechs.Add("DRV_StrWrp")
        m_colCorePercentageTechs.Add("DRV_TpGate")
        m_colCorePercentageTechs.Add("DRV_Rip")
        m_colCorePercentageTechs.Add("BIO_GnMod")
        m_colCorePercentageTechs.Add("CCC_FTLCom")
    End Sub

    ''' <summary>
    ''' Returns a whole number from 0 to 100 inclusive, narrowed by the skew. A positive skew raises
    ''' the floor and a negative skew lowers the ceiling, so the value leans high or low.
    ''' </summary>
    Public Function RandomPercentage(ByVal intSkew As Integer) As Integer
        Dim intMinNumber As Integer = 0
        Dim intMaxNumber As Integer = 100

        ' Skew 30 gives Next(30, 101), a value in 30..100. Skew -30 gives Next(0, 71), a value in
        ' 0..70. Skew 0 leaves the full 0..100. Random.Next requires the lower bound not to exceed
        ' the upper one, which holds for any skew from -100 to 100.
        Select Case intSkew
            Case Is > 0
                intMinNumber += intSkew
            Case Is < 0
                intMaxNumber += intSkew
        End Select

        ' The +1 is needed because Random.Next excludes its upper bound; without it, 100 could
        ' never be drawn.
        Return m_objRandomiser.Next(intMinNumber, intMaxNumber + 1)
    End Function

    ''' <summary>
    ''' Like RandomPercentage but over a caller-supplied range, and the upper bound stays exclusive.
    ''' For example, min 100, max 1100 and skew 200 give Next(300, 1100), a value in 300..1099.
    ''' </summary>
    Public Function RandomResearch(ByVal intSkew As Integer, ByVal intMinNumber As Integer, ByVal intMaxNumber As Integer) As Integer
        ' A positive skew moves the floor up and a negative skew pulls the ceiling down.
        ' Random.Next requires the shifted floor not to pass the shifted ceiling.
        Select Case intSkew
            Case Is > 0
                intMinNumber += intSkew
            Case Is < 0
                intMaxNumber += intSkew
        End Select

        Return m_objRandomiser.Next(intMinNumber, intMaxNumber)
    End Function

#End Region

#Region " Private Subs/Functions "

#Region " Percentage Options "

    ''' <summary>
    ''' Raises every positive race chance in AllowsData to 100. Cells that are DBNull or 0 stay as
    ''' they are, so a race that cannot get a tech still cannot afterwards.
    ''' </summary>
    Private Sub option_UnlockAllTechs()
        Dim drwCurrent As DataRow

        With m_objDS.Tables("AllowsData")
            For Each drwCurrent In .Rows
                ' The nested If makes sure the numeric comparison only ever sees non-null cells.
                ' The same guard appears for each of the five race columns.
                If Not IsDBNull(drwCurrent.Item("Human")) Then
                    If drwCurrent.Item("Human") > 0 Then
                        drwCurrent.Item("Human") = 100
                    End If
                End If
                If Not IsDBNull(drwCurrent.Item("Zuul")) Then
                    If drwCurrent.Item("Zuul") > 0 Then
                        drwCurrent.Item("Zuul") = 100
                    End If
                End If
                If Not IsDBNull(drwCurrent.Item("Hiver")) Then
                    If drwCurrent.Item("Hiver") > 0 Then
                        drwCurrent.Item("Hiver") = 100
                    End If
                End If
                If Not IsDBNull(drwCurrent.Item("Tarkas")) Then
                    If drwCurrent.Item("Tarkas") > 0 Then
                        drwCurrent.Item("Tarkas") = 100
                    End If
                End If
                If Not IsDBNull(drwCurrent.Item("Liir")) Then
                    If drwCurrent.Item("Liir") > 0 Then
                        drwCurrent.Item("Liir") = 100
                    End If
                End If
            Next
        End With

    End Sub

    ''' <summary>
    ''' Replaces every positive race chance with the numSetAllPercentages value; 0 and DBNull cells
    ''' stay. With a value of 40, chances of 10, 75 and 100 all become 40.
    ''' </summary>
    Private Sub option_SetAllPercentages()
        Dim drwCurrent As DataRow

        With m_objDS.Tables("AllowsData")
            For Each drwCurrent In .Rows
                If Not IsDBNull(drwCurrent.Item("Human")) Then
                    If drwCurrent.Item("Human") > 0 Then
                        drwCurrent.Item("Human") = numSetAllPercentages.Value
                    End If
                End If
                If Not IsDBNull(drwCurrent.Item("Zuul")) Then
                    If drwCurrent.Item("Zuul") > 0 Then
                        drwCurrent.Item("Zuul") = numSetAllPercentages.Value
                    End If
                End If
                If Not IsDBNull(drwCurrent.Item("Hiver")) Then
                    If drwCurrent.Item("Hiver") > 0 Then
                        drwCurrent.Item("Hiver") = numSetAllPercentages.Value
                    End If
                End If
                If Not IsDBNull(drwCurrent.Item("Tarkas")) Then
                    If drwCurrent.Item("Tarkas") > 0 Then
                        drwCurrent.Item("Tarkas") = numSetAllPercentages.Value
                    End If
                End If
                If Not IsDBNull(drwCurrent.Item("Liir")) Then
                    If drwCurrent.Item("Liir") > 0 Then
                        drwCurrent.Item("Liir") = numSetAllPercentages.Value
                    End If
                End If
            Next
        End With

    End Sub

    ''' <summary>
    ''' Adds the signed numAlterAllPercentages value to each positive race chance and clamps the
    ''' result to 0..100.
    ''' </summary>
    Private Sub option_AlterAllPercentages()
        Dim drwCurrent As DataRow

        With m_objDS.Tables("AllowsData")
            For Each drwCurrent In .Rows
                ' AndAlso short-circuits, so the numeric test only runs on non-null cells. Cells
                ' holding 0 are skipped, so exclusions never become available through this option.
                If Not IsDBNull(drwCurrent.Item("Human")) AndAlso drwCurrent.Item("Human") > 0 Then
                    ' Worked cases for +30: 50 becomes 80, and 80 gives 110, which is set to 100.
                    ' For -30: 20 gives -10, which is set to 0. A sum of exactly 100 takes the
                    ' second branch and a sum of exactly 0 falls to the last, so both limits are
                    ' reached exactly.
                    If (drwCurrent.Item("Human") + numAlterAllPercentages.Value) < 100 AndAlso _
                    (drwCurrent.Item("Human") + numAlterAllPercentages.Value) > 0 Then
                        drwCurrent.Item("Human") += numAlterAllPercentages.Value
                    ElseIf (drwCurrent.Item("Human") + numAlterAllPercentages.Value) >= 100 Then
                        drwCurrent.Item("Human") = 100
                    Else
                        drwCurrent.Item("Human") = 0
                    End If
                End If
                If Not IsDBNull(drwCurrent.Item("Zuul")) AndAlso drwCurrent.Item("Zuul") > 0 Then
                    If (drwCurrent.Item("Zuul") + numAlterAllPercentages.Value) < 100 AndAlso _
                    (drwCurrent.Item("Zuul") + numAlterAllPercentages.Value) > 0 Then
                        drwCurrent.Item("Zuul") += numAlterAllPercentages.Value
                    ElseIf (drwCurrent.Item("Zuul") + numAlterAllPercentages.Value) >= 100 Then
                        drwCurrent.Item("Zuul") = 100
                    Else
                        drwCurrent.Item("Zuul") = 0
                    End If
                End If
                If Not IsDBNull(drwCurrent.Item("Hiver")) AndAlso drwCurrent.Item("Hiver") > 0 Then
                    If (drwCurrent.Item("Hiver") + numAlterAllPercentages.Value) < 100 AndAlso _
                    (drwCurrent.Item("Hiver") + numAlterAllPercentages.Value) > 0 Then
                        drwCurrent.Item("Hiver") += numAlterAllPercentages.Value
                    ElseIf (drwCurrent.Item("Hiver") + numAlterAllPercentages.Value) >= 100 Then
                        drwCurrent.Item("Hiver") = 100
                    Else
                        drwCurrent.Item("Hiver") = 0
                    End If
                End If
                If Not IsDBNull(drwCurrent.Item("Tarkas")) AndAlso drwCurrent.Item("Tarkas") > 0 Then
                    If (drwCurrent.Item("Tarkas") + numAlterAllPercentages.Value) < 100 AndAlso _
                    (drwCurrent.Item("Tarkas") + numAlterAllPercentages.Value) > 0 Then
                        drwCurrent.Item("Tarkas") += numAlterAllPercentages.Value
                    ElseIf (drwCurrent.Item("Tarkas") + numAlterAllPercentages.Value) >= 100 Then
                        drwCurrent.Item("Tarkas") = 100
                    Else
                        drwCurrent.Item("Tarkas") = 0
                    End If
                End If
                If Not IsDBNull(drwCurrent.Item("Liir")) AndAlso drwCurrent.Item("Liir") > 0 Then
                    If (drwCurrent.Item("Liir") + numAlterAllPercentages.Value) < 100 AndAlso _
                    (drwCurrent.Item("Liir") + numAlterAllPercentages.Value) > 0 Then
                        drwCurrent.Item("Liir") += numAlterAllPercentages.Value
                    ElseIf (drwCurrent.Item("Liir") + numAlterAllPercentages.Value) >= 100 Then
                        drwCurrent.Item("Liir") = 100
                    Else
                        drwCurrent.Item("Liir") = 0
                    End If
                End If
            Next
        End With

    End Sub

    ''' <summary>
    ''' Doubles each race chance and caps it at 100: 25 becomes 50, 50 becomes 100, and 60 is set
    ''' straight to 100. A 0 doubles to 0, so exclusions survive; only DBNull cells are skipped.
    ''' </summary>
    Private Sub option_DoubleAllPercentages()
        Dim drwCurrent As DataRow

        With m_objDS.Tables("AllowsData")
            For Each drwCurrent In .Rows
                If Not IsDBNull(drwCurrent.Item("Human")) Then
                    If (drwCurrent.Item("Human") <= 50) Then
                        ' CInt converts the cell before multiplying, so the stored value is an
                        ' Integer product.
                        drwCurrent.Item("Human") = (CInt(drwCurrent.Item("Human")) * 2)
                    Else
                        drwCurrent.Item("Human") = 100
                    End If
                End If
                If Not IsDBNull(drwCurrent.Item("Zuul")) Then
                    If (drwCurrent.Item("Zuul") <= 50) Then
                        drwCurrent.Item("Zuul") = (CInt(drwCurrent.Item("Zuul")) * 2)
                    Else
                        drwCurrent.Item("Zuul") = 100
                    End If
                End If
                If Not IsDBNull(drwCurrent.Item("Hiver")) Then
                    If (drwCurrent.Item("Hiver") <= 50) Then
                        drwCurrent.Item("Hiver") = (CInt(drwCurrent.Item("Hiver")) * 2)
                    Else
                        drwCurrent.Item("Hiver") = 100
                    End If
                End If
                If Not IsDBNull(drwCurrent.Item("Tarkas")) Then
                    If (drwCurrent.Item("Tarkas") <= 50) Then
                        drwCurrent.Item("Tarkas") = (CInt(drwCurrent.Item("Tarkas")) * 2)
                    Else
                        drwCurrent.Item("Tarkas") = 100
                    End If
                End If
                If Not IsDBNull(drwCurrent.Item("Liir")) Then
                    If (drwCurrent.Item("Liir") <= 50) Then
                        drwCurrent.Item("Liir") = (CInt(drwCurrent.Item("Liir")) * 2)
                    Else
                        drwCurrent.Item("Liir") = 100
                    End If
                End If
            Next
        End With

    End Sub

    ''' <summary>
    ''' Applies the per-race targets collected through the racial combo and spinner. Each race with
    ''' a nonzero target gets its own pass over AllowsData, and only that race's positive cells are
    ''' overwritten. Races left at 0 are not touched at all.
    ''' </summary>
    Private Sub option_SetRacialPercentages()

        Dim drwCurrent As DataRow
        ' For example, Human 60 with all others at 0 means a single pass that sets every positive
        ' Human chance to 60 and leaves the other four columns unchanged.
        If m_intHumanSetRacialPercentage <> 0 Then
            With m_objDS.Tables("AllowsData")
                For Each drwCurrent In .Rows
                    If Not IsDBNull(drwCurrent.Item("Human")) Then
                        If drwCurrent.Item("Human") > 0 Then
                            drwCurrent.Item("Human") = m_intHumanSetRacialPercentage
                        End If
                    End If
                Next
            End With
        End If

        If m_intZuulSetRacialPercentage <> 0 Then
            With m_objDS.Tables("AllowsData")
                For Each drwCurrent In .Rows
                    If Not IsDBNull(drwCurrent.Item("Zuul")) Then
                        If drwCurrent.Item("Zuul") > 0 Then
                            drwCurrent.Item("Zuul") = m_intZuulSetRacialPercentage
                        End If
                    End If
                Next
            End With
        End If

        If m_intHiverSetRacialPercentage <> 0 Then
            With m_objDS.Tables("AllowsData")
                For Each drwCurrent In .Rows
                    If Not IsDBNull(drwCurrent.Item("Hiver")) Then
                        If drwCurrent.Item("Hiver") > 0 Then
                            drwCurrent.Item("Hiver") = m_intHiverSetRacialPercentage
                        End If
                    End If
                Next
            End With
        End If

        If m_intTarkasSetRacialPercentage <> 0 Then
            With m_objDS.Tables("AllowsData")
                For Each drwCurrent In .Rows
                    If Not IsDBNull(drwCurrent.Item("Tarkas")) Then
                        If drwCurrent.Item("Tarkas") > 0 Then
                            drwCurrent.Item("Tarkas") = m_intTarkasSetRacialPercentage
                        End If
                    End If
                Next
            End With
        End If

        If m_intLiirSetRacialPercentage <> 0 Then
            With m_objDS.Tables("AllowsData")
                For Each drwCurrent In .Rows
                    If Not IsDBNull(drwCurrent.Item("Liir")) Then
                        If drwCurrent.Item("Liir") > 0 Then
                            drwCurrent.Item("Liir") = m_intLiirSetRacialPercentage
                        End If
                    End If
                Next
            End With
        End If

    End Sub

    ''' <summary>
    ''' Adds each race's own signed adjustment to that race's positive chances, with the same 0..100
    ''' clamping as option_AlterAllPercentages. Races whose adjustment is 0 are skipped entirely.
    ''' </summary>
    Private Sub option_AlterRacialPercentages()

        Dim drwCurrent As DataRow
        If m_intHumanAlterRacialPercentage <> 0 Then
            With m_objDS.Tables("AllowsData")
                For Each drwCurrent In .Rows
                    If Not IsDBNull(drwCurrent.Item("Human")) Then
                        If drwCurrent.Item("Human") > 0 Then
                            ' A Human adjustment of -15 on a chance of 10 gives -5, which is set
                            ' to 0. An adjustment of +15 on 90 gives 105, which is set to 100. On
                            ' 40 it gives 55, which is stored as is.
                            If (drwCurrent.Item("Human") + m_intHumanAlterRacialPercentage) < 100 AndAlso _
                            (drwCurrent.Item("Human") + m_intHumanAlterRacialPercentage) > 0 Then
                                drwCurrent.Item("Human") += m_intHumanAlterRacialPercentage
                            ElseIf (drwCurrent.Item("Human") + m_intHumanAlterRacialPercentage) >= 100 Then
                                drwCurrent.Item("Human") = 100
                            Else
                                drwCurrent.Item("Human") = 0
                            End If
                        End If
                    End If
                Next
            End With
        End If

        If m_intZuulAlterRacialPercentage <> 0 Then
            With m_objDS.Tables("AllowsData")
                For Each drwCurrent In .Rows
                    If Not IsDBNull(drwCurrent.Item("Zuul")) Then
                        If drwCurrent.Item("Zuul") > 0 Then
                            If (drwCurrent.Item("Zuul") + m_intZuulAlterRacialPercentage) < 100 AndAlso _
                            (drwCurrent.Item("Zuul") + m_intZuulAlterRacialPercentage) > 0 Then
                                drwCurrent.Item("Zuul") += m_intZuulAlterRacialPercentage
                            ElseIf (drwCurrent.Item("Zuul") + m_intZuulAlterRacialPercentage) >= 100 Then
                                drwCurrent.Item("Zuul") = 100
                            Else
                                drwCurrent.Item("Zuul") = 0
                            End If
                        End If
                    End If
                Next
            End With
        End If

        If m_intHiverAlterRacialPercentage <> 0 Then
            With m_objDS.Tables("AllowsData")
                For Each drwCurrent In .Rows
                    If Not IsDBNull(drwCurrent.Item("Hiver")) Then
                        If drwCurrent.Item("Hiver") > 0 Then
                            If (drwCurrent.Item("Hiver") + m_intHiverAlterRacialPercentage) < 100 AndAlso _
                            (drwCurrent.Item("Hiver") + m_intHiverAlterRacialPercentage) > 0 Then
                                drwCurrent.Item("Hiver") += m_intHiverAlterRacialPercentage
                            ElseIf (drwCurrent.Item("Hiver") + m_intHiverAlterRacialPercentage) >= 100 Then
                                drwCurrent.Item("Hiver") = 100
                            Else
                                drwCurrent.Item("Hiver") = 0
                            End If
                        End If
                    End If
                Next
            End With
        End If

        If m_intTarkasAlterRacialPercentage <> 0 Then
            With m_objDS.Tables("AllowsData")
                For Each drwCurrent In .Rows
                    If Not IsDBNull(drwCurrent.Item("Tarkas")) Then
                        If drwCurrent.Item("Tarkas") > 0 Then
                            If (drwCurrent.Item("Tarkas") + m_intTarkasAlterRacialPercentage) < 100 AndAlso _
                            (drwCurrent.Item("Tarkas") + m_intTarkasAlterRacialPercentage) > 0 Then
                                drwCurrent.Item("Tarkas") += m_intTarkasAlterRacialPercentage
                            ElseIf (drwCurrent.Item("Tarkas") + m_intTarkasAlterRacialPercentage) >= 100 Then
                                drwCurrent.Item("Tarkas") = 100
                            Else
                                drwCurrent.Item("Tarkas") = 0
                            End If
                        End If
                    End If
                Next
            End With
        End If

        If m_intLiirAlterRacialPercentage <> 0 Then
            With m_objDS.Tables("AllowsData")
                For Each drwCurrent In .Rows
                    If Not IsDBNull(drwCurrent.Item("Liir")) Then
                        If drwCurrent.Item("Liir") > 0 Then
                            If (drwCurrent.Item("Liir") + m_intLiirAlterRacialPercentage) < 100 AndAlso _
                            (drwCurrent.Item("Liir") + m_intLiirAlterRacialPercentage) > 0 Then
                                drwCurrent.Item("Liir") += m_intLiirAlterRacialPercentage
                            ElseIf (drwCurrent.Item("Liir") + m_intLiirAlterRacialPercentage) >= 100 Then
                                drwCurrent.Item("Liir") = 100
                            Else
                                drwCurrent.Item("Liir") = 0
                            End If
                        End If
                    End If
                Next
            End With
        End If

    End Sub

#End Region

#Region " Tech Tree Options "

    ''' <summary>
    ''' Clears UnlockExplicitly on every TechTreeData row that has a value by writing DBNull. Rows
    ''' that are already null are left alone.
    ''' </summary>
    Private Sub option_RemoveExplicitLocks()
        Dim drwCurrent As DataRow

        With m_objDS.Tables("TechTreeData")
            For Each drwCurrent In .Rows
                If Not IsDBNull(drwCurrent.Item("UnlockExplicitly")) Then
                    drwCurrent.Item("UnlockExplicitly") = DBNull.Value
                End If
            Next
        End With
    End Sub

#End Region

#Region " Research Options "

    ''' <summary>
    ''' Sets every positive ResearchCost to 10. Zero and null costs are left, so techs without a
    ''' cost still have none afterwards.
    ''' </summary>
    Private Sub option_EnableOneTurnTech()
        Dim drwCurrent As DataRow

        With m_objDS.Tables("AllowsData")
            For Each drwCurrent In .Rows
                If Not IsDBNull(drwCurrent.Item("ResearchCost")) Then
                    If drwCurrent.Item("ResearchCost") > 0 Then
                        drwCurrent.Item("ResearchCost") = 10
                    End If
                End If
            Next
        End With

    End Sub

    ''' <summary>
    ''' Scales each positive ResearchCost by the signed percentage from numAlterAllResearchCosts.
    ''' Any result that would not stay above zero is replaced by 10.
    ''' </summary>
    Private Sub option_AlterAllResearchCosts()

        Dim drwCurrent As DataRow
        ' Read from the spinner at apply time; the matching field is used only by the summary.
        ' Convert.ToInt32 rounds a Decimal half to even.
        Dim intAlterAllResearchCosts As Integer = Convert.ToInt32(Me.numAlterAllResearchCosts.Value)

        With m_objDS.Tables("AllowsData")
            For Each drwCurrent In .Rows
                If Not IsDBNull(drwCurrent.Item("ResearchCost")) Then
                    If drwCurrent.Item("ResearchCost") > 0 Then
                        ' The / operator divides as floating point, so a cost of 250 at +10% gives
                        ' 250 + 2.5 * 10 = 275. At -100% the result is 0 and at -150% it is
                        ' negative; neither passes the test, so the cost becomes 10 instead.
                        If (drwCurrent.Item("ResearchCost") + ((drwCurrent.Item("ResearchCost") / 100) * intAlterAllResearchCosts)) > 0 Then
                            drwCurrent.Item("ResearchCost") += ((drwCurrent.Item("ResearchCost") / 100) * intAlterAllResearchCosts)
                        Else
                            drwCurrent.Item("ResearchCost") = 10
                        End If
                    End If
                End If
            Next
        End With

    End Sub

    ''' <summary>
    ''' Scales ResearchCost by the signed core percentage, but only for rows whose AllowsName
    ''' appears in m_colCoreResearchTechs. Every row is compared with each of the fourteen names.
    ''' </summary>
    Private Sub option_AlterCoreResearchCosts()

        Dim drwCurrent As DataRow
        Dim intAlterCoreResearchCosts As Integer = Convert.ToInt32(Me.numAlterCoreResearchCosts.Value)
        Dim intCurrentCustCost As Integer = 0
        Dim strColEntry As String

        With m_objDS.Tables("AllowsData")
            For Each drwCurrent In .Rows()
                For Each strColEntry In m_colCoreResearchTechs
                    If drwCurrent.Item("AllowsName") = strColEntry Then
                        ' Unlike the all-techs version, there is no positive check. A core cost of
                        ' 0 stays 0 after scaling, fails the > 0 test and becomes 10.
                        If Not IsDBNull(drwCurrent.Item("ResearchCost")) Then
                            ' The cost is copied into an Integer first, so the scaling starts from
                            ' a whole-number cost. For example, 2000 at -25 gives 2000 + 20 * -25
                            ' = 1500.
                            intCurrentCustCost = drwCurrent.Item("ResearchCost")
                            If intCurrentCustCost + ((intCurrentCustCost / 100) * intAlterCoreResearchCosts) > 0 Then
                                drwCurrent.Item("ResearchCost") = intCurrentCustCost + ((intCurrentCustCost / 100) * intAlterCoreResearchCosts)
                            Else
                                drwCurrent.Item("ResearchCost") = 10
                            End If
                        End If
                    End If
                Next
            Next
        End With

    End Sub

    ''' <summary>
    ''' Redraws the race chances of every row not named in m_colCorePercentageTechs. The skew is the
    ''' percentage trackbar times ten.
    ''' </summary>
    Private Sub option_RandomiseNonCorePercentages()
        Dim intPercentageSkew As Integer = Me.trkPercentageSkew.Value * 10
        Dim blnIsCorePercentageTech As Boolean = False

        With m_objDS.Tables("AllowsData")
            Dim drwCurrent As DataRow
            Dim strColEntry As String

            For Each drwCurrent In .Rows()
                ' Reset for each row, then set once any list entry equals the row's AllowsName;
                ' the whole list is still scanned.
                blnIsCorePercentageTech = False

                For Each strColEntry In m_colCorePercentageTechs
                    If drwCurrent.Item("AllowsName") = strColEntry Then
                        If Not blnIsCorePercentageTech Then blnIsCorePercentageTech = True
                    End If
                Next

                If blnIsCorePercentageTech = False Then
                    ' The double negative means: redraw unless the cell holds exactly 0. Zero
                    ' cells keep their exclusion, while DBNull cells count as non-zero and receive
                    ' a random value.
                    If Not (Not IsDBNull(drwCurrent.Item("Human")) AndAlso drwCurrent.Item("Human") = 0) Then
                        ' Each call draws separately, so the five races in one row usually get
                        ' different values.
                        drwCurrent.Item("Human") = RandomPercentage(intPercentageSkew)
                    End If
                    If Not (Not IsDBNull(drwCurrent.Item("Zuul")) AndAlso drwCurrent.Item("Zuul") = 0) Then
                        drwCurrent.Item("Zuul") = RandomPercentage(intPercentageSkew)
                    End If
                    If Not (Not IsDBNull(drwCurrent.Item("Hiver")) AndAlso drwCurrent.Item("Hiver") = 0) Then
                        drwCurrent.Item("Hiver") = RandomPercentage(intPercentageSkew)
                    End If
                    If Not (Not IsDBNull(drwCurrent.Item("Tarkas")) AndAlso drwCurrent.Item("Tarkas") = 0) Then
                        drwCurrent.Item("Tarkas") = RandomPercentage(intPercentageSkew)
                    End If
                    If Not (Not IsDBNull(drwCurrent.Item("Liir")) AndAlso drwCurrent.Item("Liir") = 0) Then
                        drwCurrent.Item("Liir") = RandomPercentage(intPercentageSkew)
                    End If
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' Same redraw rule as the non-core version, but applied to every row, core techs included.
    ''' </summary>
    Private Sub option_RandomiseAllPercentages()
        Dim intPercentageSkew As Integer = Me.trkPercentageSkew.Value * 10

        With m_objDS.Tables("AllowsData")
            Dim drwCurrent As DataRow

            For Each drwCurrent In .Rows()
                If Not (Not IsDBNull(drwCurrent.Item("Human")) AndAlso drwCurrent.Item("Human") = 0) Then
                    drwCurrent.Item("Human") = RandomPercentage(intPercentageSkew)
                End If
                If Not (Not IsDBNull(drwCurrent.Item("Zuul")) AndAlso drwCurrent.Item("Zuul") = 0) Then
                    drwCurrent.Item("Zuul") = RandomPercentage(intPercentageSkew)
                End If
                If Not (Not IsDBNull(drwCurrent.Item("Hiver")) AndAlso drwCurrent.Item("Hiver") = 0) Then
                    drwCurrent.Item("Hiver") = RandomPercentage(intPercentageSkew)
                End If
                If Not (Not IsDBNull(drwCurrent.Item("Tarkas")) AndAlso drwCurrent.Item("Tarkas") = 0) Then
                    drwCurrent.Item("Tarkas") = RandomPercentage(intPercentageSkew)
                End If
                If Not (Not IsDBNull(drwCurrent.Item("Liir")) AndAlso drwCurrent.Item("Liir") = 0) Then
                    drwCurrent.Item("Liir") = RandomPercentage(intPercentageSkew)
                End If
            Next
        End With

    End Sub

    Private Sub option_ExtremeRandomise()
        Dim intPercentageSkew As Integer = Me.trkPercentageSkew.Value * 10

        With m_objDS.Tables("AllowsData")
            Dim drwCurrent As DataRow

            ' Unlike option_RandomiseAllPercentages, chances of 0 (racial exclusions) are randomised too.
            For Each drwCurrent In .Rows()
                ' No cell is inspected first, so DBNull cells receive values as well. Each row
                ' takes five separate draws, one per race column.
                drwCurrent.Item("Human") = RandomPercentage(intPercentageSkew)
                drwCurrent.Item("Zuul") = RandomPercentage(intPercentageSkew)
                drwCurrent.Item("Hiver") = RandomPercentage(intPercentageSkew)
                drwCurrent.Item("Tarkas") = RandomPercentage(intPercentageSkew)
                drwCurrent.Item("Liir") = RandomPercentage(intPercentageSkew)
            Next
        End With

    End Sub

    ''' <summary>
    ''' Gives every ResearchCost that is not exactly 0 a random value between the rounded minimum
    ''' and maximum spinners, narrowed by the research trackbar.
    ''' </summary>
    Private Sub option_RandomiseResearch()

        ' Decimal.Round with no mode rounds halves to even, so 100.5 becomes 100 and 101.5 becomes
        ' 102.
        Dim decMinResearchCost As Decimal = Decimal.Round(Me.numMinResearchCost.Value)
        Dim decMaxResearchCost As Decimal = Decimal.Round(Me.numMaxResearchCost.Value)
        ' The trackbar times ten is treated as a percentage of the cost range. Min 100, max 1100
        ' and trackbar 2 give (1000 / 100) * 20 = 200, so RandomResearch draws from 300..1099.
        ' Trackbar -2 gives -200 and a draw from 100..899.
        Dim intDistribution As Integer = ((decMaxResearchCost - decMinResearchCost) / 100) * (Me.trkResearchSkew.Value * 10)

        With m_objDS.Tables("AllowsData")
            Dim drwCurrent As DataRow

            For Each drwCurrent In .Rows()
                ' As with the chances, costs of exactly 0 are kept and DBNull costs are replaced.
                If Not (Not IsDBNull(drwCurrent.Item("ResearchCost")) AndAlso drwCurrent.Item("ResearchCost") = 0) Then
                    ' The Decimal bounds are converted to the Integer parameters of RandomResearch
                    ' on the way in.
                    drwCurrent.Item("ResearchCost") = RandomResearch(intDistribution, decMinResearchCost, decMaxResearchCost)
                End If
            Next

        End With

    End Sub

#End Region

#End Region

#Region " Event Handlers "

#Region " Button Click Events "

    ''' <summary>
    ''' Accept hands off to ApplyOptions, which can still stop at the confirmation prompt.
    ''' </summary>
    Private Sub btnAcceptChanges_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles btnAcceptChanges.Click

        Me.ApplyOptions()

    End Sub

    ''' <summary>
    ''' Cancel closes without touching the DataSet, since nothing is written until ApplyOptions
    ''' runs.
    ''' </summary>
    Private Sub btnCancelChanges_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles btnCancelChanges.Click

        Me.Close()

    End Sub

#End Region

#Region " Percentage Options "

    ''' <summary>
    ''' Checking unlock-all clears every other percentage option and disables all percentage inputs.
    ''' Each box cleared here raises its own CheckedChanged with Checked False, and that handler
    ''' disables its own inputs as well.
    ''' </summary>
    Private Sub chkUnlockAllTechs_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles chkUnlockAllTechs.CheckedChanged

        ' There is no Else branch because this option has no input of its own to disable.
        If Me.chkUnlockAllTechs.Checked = True Then
            Me.chkDoubleAllPercentages.Checked = False
            Me.chkAlterAllPercentages.Checked = False
            Me.chkSetAllPercentages.Checked = False
            Me.chkSetRacialPercentages.Checked = False
            Me.chkAlterRacialPercentages.Checked = False
            Me.chkRandomiseNonCorePercentages.Checked = False
            Me.chkRandomiseAllPercentages.Checked = False
            Me.chkExtremeRandomise.Checked = False

            Me.numSetRacialPercentages.Enabled = False
            Me.numAlterRacialPercentages.Enabled = False
            Me.numSetAllPercentages.Enabled = False
            Me.numAlterAllPercentages.Enabled = False
            Me.cboSetRacialPercentages.Enabled = False
            Me.cboAlterRacialPercentages.Enabled = False

            Me.trkPercentageSkew.Enabled = False
        End If

    End Sub

    Private Sub chkRemoveExplicitLocks_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles chkRemoveExplicitLocks.CheckedChanged


    End Sub

    ''' <summary>
    ''' Checking set-all clears the other percentage options and enables only its own spinner;
    ''' unchecking it disables that spinner again.
    ''' </summary>
    Private Sub chkSetAllPercentages_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles chkSetAllPercentages.CheckedChanged

        If Me.chkSetAllPercentages.Checked = True Then
            Me.chkDoubleAllPercentages.Checked = False
            Me.chkAlterAllPercentages.Checked = False
            Me.chkUnlockAllTechs.Checked = False
            Me.chkSetRacialPercentages.Checked = False
            Me.chkAlterRacialPercentages.Checked = False
            Me.chkRandomiseNonCorePercentages.Checked = False
            Me.chkRandomiseAllPercentages.Checked = False
            Me.chkExtremeRandomise.Checked = False

            Me.numSetRacialPercentages.Enabled = False
            Me.numAlterRacialPercentages.Enabled = False
            Me.numSetAllPercentages.Enabled = True
            Me.numAlterAllPercentages.Enabled = False
            Me.cboSetRacialPercentages.Enabled = False
            Me.cboAlterRacialPercentages.Enabled = False

            Me.trkPercentageSkew.Enabled = False
        Else
            Me.numSetAllPercentages.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Set racial enables its spinner and its race combo together, because the spinner edits
    ''' whichever race the combo selects.
    ''' </summary>
    Private Sub chkSetRacialPercentages_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles chkSetRacialPercentages.CheckedChanged

        If Me.chkSetRacialPercentages.Checked = True Then
            Me.chkDoubleAllPercentages.Checked = False
            Me.chkAlterAllPercentages.Checked = False
            Me.chkUnlockAllTechs.Checked = False
            Me.chkSetAllPercentages.Checked = False
            Me.chkAlterRacialPercentages.Checked = False
            Me.chkRandomiseNonCorePercentages.Checked = False
            Me.chkRandomiseAllPercentages.Checked = False
            Me.chkExtremeRandomise.Checked = False

            Me.numSetRacialPercentages.Enabled = True
            Me.numAlterRacialPercentages.Enabled = False
            Me.numSetAllPercentages.Enabled = False
            Me.numAlterAllPercentages.Enabled = False
            Me.cboSetRacialPercentages.Enabled = True
            Me.cboAlterRacialPercentages.Enabled = False

            Me.trkPercentageSkew.Enabled = False
        Else
            Me.numSetRacialPercentages.Enabled = False
            Me.cboSetRacialPercentages.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Same pattern for the alter racial spinner and combo; unchecking disables both.
    ''' </summary>
    Private Sub chkAlterRacialPercentages_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles chkAlterRacialPercentages.CheckedChanged

        If Me.chkAlterRacialPercentages.Checked = True Then
            Me.chkDoubleAllPercentages.Checked = False
            Me.chkAlterAllPercentages.Checked = False
            Me.chkUnlockAllTechs.Checked = False
            Me.chkSetAllPercentages.Checked = False
            Me.chkSetRacialPercentages.Checked = False
            Me.chkRandomiseNonCorePercentages.Checked = False
            Me.chkRandomiseAllPercentages.Checked = False
            Me.chkExtremeRandomise.Checked = False

            Me.numSetRacialPercentages.Enabled = False
            Me.numAlterRacialPercentages.Enabled = True
            Me.numSetAllPercentages.Enabled = False
            Me.numAlterAllPercentages.Enabled = False
            Me.cboSetRacialPercentages.Enabled = False
            Me.cboAlterRacialPercentages.Enabled = True

            Me.trkPercentageSkew.Enabled = False
        Else
            Me.numAlterRacialPercentages.Enabled = False
            Me.cboAlterRacialPercentages.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Alter-all clears the other percentage options and enables only its signed spinner.
    ''' </summary>
    Private Sub chkAlterAllPercentages_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles chkAlterAllPercentages.CheckedChanged

        If Me.chkAlterAllPercentages.Checked = True Then
            Me.chkDoubleAllPercentages.Checked = False
            Me.chkSetRacialPercentages.Checked = False
            Me.chkUnlockAllTechs.Checked = False
            Me.chkSetAllPercentages.Checked = False
            Me.chkAlterRacialPercentages.Checked = False
            Me.chkRandomiseNonCorePercentages.Checked = False
            Me.chkRandomiseAllPercentages.Checked = False
            Me.chkExtremeRandomise.Checked = False

            Me.numSetRacialPercentages.Enabled = False
            Me.numAlterRacialPercentages.Enabled = False
            Me.numSetAllPercentages.Enabled = False
            Me.numAlterAllPercentages.Enabled = True
            Me.cboSetRacialPercentages.Enabled = False
            Me.cboAlterRacialPercentages.Enabled = False

            Me.trkPercentageSkew.Enabled = False
        Else
            Me.numAlterAllPercentages.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Double-all has no inputs, so checking it only clears the other percentage options and
    ''' disables their inputs.
    ''' </summary>
    Private Sub chkDoubleAllPercentages_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles chkDoubleAllPercentages.CheckedChanged

        If Me.chkDoubleAllPercentages.Checked = True Then
            Me.chkAlterAllPercentages.Checked = False
            Me.chkSetRacialPercentages.Checked = False
            Me.chkUnlockAllTechs.Checked = False
            Me.chkSetAllPercentages.Checked = False
            Me.chkAlterRacialPercentages.Checked = False
            Me.chkRandomiseNonCorePercentages.Checked = False
            Me.chkRandomiseAllPercentages.Checked = False
            Me.chkExtremeRandomise.Checked = False

            Me.numSetRacialPercentages.Enabled = False
            Me.numAlterRacialPercentages.Enabled = False
            Me.numSetAllPercentages.Enabled = False
            Me.numAlterAllPercentages.Enabled = False
            Me.cboSetRacialPercentages.Enabled = False
            Me.cboAlterRacialPercentages.Enabled = False

            Me.trkPercentageSkew.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' One-turn clears the other research options and disables every research input. With no inputs
    ''' of its own, it needs no Else branch.
    ''' </summary>
    Private Sub chkEnableOneTurnTech_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles chkEnableOneTurnTech.CheckedChanged

        If Me.chkEnableOneTurnTech.Checked = True Then
            Me.chkAlterAllResearchCosts.Checked = False
            Me.chkAlterCoreResearchCosts.Checked = False
            Me.chkIncludeResearchRandomise.Checked = False

            Me.numAlterAllResearchCosts.Enabled = False
            Me.numAlterCoreResearchCosts.Enabled = False
            Me.numMinResearchCost.Enabled = False
            Me.numMaxResearchCost.Enabled = False

            Me.trkResearchSkew.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Alter-all-costs clears the other research options and enables only its own spinner.
    ''' </summary>
    Private Sub chkAlterAllResearchCosts_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles chkAlterAllResearchCosts.CheckedChanged

        If Me.chkAlterAllResearchCosts.Checked = True Then
            Me.chkEnableOneTurnTech.Checked = False
            Me.chkAlterCoreResearchCosts.Checked = False
            Me.chkIncludeResearchRandomise.Checked = False

            Me.numAlterAllResearchCosts.Enabled = True
            Me.numAlterCoreResearchCosts.Enabled = False
            Me.numMinResearchCost.Enabled = False
            Me.numMaxResearchCost.Enabled = False

            Me.trkResearchSkew.Enabled = False
        Else
            Me.numAlterAllResearchCosts.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Alter-core-costs follows the same pattern with its own spinner.
    ''' </summary>
    Private Sub chkAlterCoreResearchCosts_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles chkAlterCoreResearchCosts.CheckedChanged

        If Me.chkAlterCoreResearchCosts.Checked = True Then
            Me.chkEnableOneTurnTech.Checked = False
            Me.chkAlterAllResearchCosts.Checked = False
            Me.chkIncludeResearchRandomise.Checked = False

            Me.numAlterAllResearchCosts.Enabled = False
            Me.numAlterCoreResearchCosts.Enabled = True
            Me.numMinResearchCost.Enabled = False
            Me.numMaxResearchCost.Enabled = False

            Me.trkResearchSkew.Enabled = False
        Else
            Me.numAlterCoreResearchCosts.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Besides the usual clearing, this enables the percentage skew trackbar and the
    ''' research-randomise checkbox. Unchecking disables only the trackbar.
    ''' </summary>
    Private Sub chkRandomiseNonCorePercentages_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles chkRandomiseNonCorePercentages.CheckedChanged

        If Me.chkRandomiseNonCorePercentages.Checked = True Then
            Me.chkDoubleAllPercentages.Checked = False
            Me.chkAlterAllPercentages.Checked = False
            Me.chkUnlockAllTechs.Checked = False
            Me.chkSetAllPercentages.Checked = False
            Me.chkSetRacialPercentages.Checked = False
            Me.chkAlterRacialPercentages.Checked = False
            Me.chkRandomiseAllPercentages.Checked = False
            Me.chkExtremeRandomise.Checked = False

            Me.numSetRacialPercentages.Enabled = False
            Me.numAlterRacialPercentages.Enabled = False
            Me.numSetAllPercentages.Enabled = False
            Me.numAlterAllPercentages.Enabled = False
            Me.cboSetRacialPercentages.Enabled = False
            Me.cboAlterRacialPercentages.Enabled = False

            Me.trkPercentageSkew.Enabled = True
            Me.chkIncludeResearchRandomise.Enabled = True
        Else
            Me.trkPercentageSkew.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Same behaviour as the non-core randomise handler, for the all-rows variant.
    ''' </summary>
    Private Sub chkRandomiseAllPercentages_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles chkRandomiseAllPercentages.CheckedChanged

        If Me.chkRandomiseAllPercentages.Checked = True Then
            Me.chkDoubleAllPercentages.Checked = False
            Me.chkAlterAllPercentages.Checked = False
            Me.chkUnlockAllTechs.Checked = False
            Me.chkSetAllPercentages.Checked = False
            Me.chkSetRacialPercentages.Checked = False
            Me.chkAlterRacialPercentages.Checked = False
            Me.chkRandomiseNonCorePercentages.Checked = False
            Me.chkExtremeRandomise.Checked = False

            Me.numSetRacialPercentages.Enabled = False
            Me.numAlterRacialPercentages.Enabled = False
            Me.numSetAllPercentages.Enabled = False
            Me.numAlterAllPercentages.Enabled = False
            Me.cboSetRacialPercentages.Enabled = False
            Me.cboAlterRacialPercentages.Enabled = False

            Me.trkPercentageSkew.Enabled = True
            Me.chkIncludeResearchRandomise.Enabled = True
        Else
            Me.trkPercentageSkew.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Same behaviour again for extreme randomise, which shares the percentage skew trackbar.
    ''' </summary>
    Private Sub chkExtremeRandomise_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles chkExtremeRandomise.CheckedChanged

        If Me.chkExtremeRandomise.Checked = True Then
            Me.chkDoubleAllPercentages.Checked = False
            Me.chkAlterAllPercentages.Checked = False
            Me.chkUnlockAllTechs.Checked = False
            Me.chkSetAllPercentages.Checked = False
            Me.chkSetRacialPercentages.Checked = False
            Me.chkAlterRacialPercentages.Checked = False
            Me.chkRandomiseNonCorePercentages.Checked = False
            Me.chkRandomiseAllPercentages.Checked = False

            Me.numSetRacialPercentages.Enabled = False
            Me.numAlterRacialPercentages.Enabled = False
            Me.numSetAllPercentages.Enabled = False
            Me.numAlterAllPercentages.Enabled = False
            Me.cboSetRacialPercentages.Enabled = False
            Me.cboAlterRacialPercentages.Enabled = False

            Me.trkPercentageSkew.Enabled = True
            Me.chkIncludeResearchRandomise.Enabled = True
        Else
            Me.trkPercentageSkew.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Research randomise belongs to the research group, so it clears the other research options.
    ''' It enables the research skew trackbar and the cost range spinners that
    ''' option_RandomiseResearch reads, and unchecking disables all three.
    ''' </summary>
    Private Sub chkIncludeResearchRandomise_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles chkIncludeResearchRandomise.CheckedChanged

        If Me.chkIncludeResearchRandomise.Checked = True Then
            Me.chkEnableOneTurnTech.Checked = False
            Me.chkAlterAllResearchCosts.Checked = False
            Me.chkAlterCoreResearchCosts.Checked = False
            Me.numAlterAllResearchCosts.Enabled = False
            Me.numAlterCoreResearchCosts.Enabled = False
            Me.trkResearchSkew.Enabled = True
            Me.numMinResearchCost.Enabled = True
            Me.numMaxResearchCost.Enabled = True
        Else
            Me.trkResearchSkew.Enabled = False
            Me.numMinResearchCost.Enabled = False
            Me.numMaxResearchCost.Enabled = False
        End If

    End Sub

#End Region

#End Region

    ''' <summary>
    ''' Switches which race the shared set spinner edits and shows that race's stored value. The
    ''' race must be recorded before the spinner is updated, because setting Value raises
    ''' numSetRacialPercentages_ValueChanged, which writes into the current race's field. In this
    ''' order it simply writes the same value back to the new race.
    ''' </summary>
    Private Sub cboSetRacialPercentages_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles cboSetRacialPercentages.SelectedIndexChanged

        ' SelectedItem is an Object. A selection that is not one of the five names changes
        ' nothing.
        Dim strSelection As String = Me.cboSetRacialPercentages.SelectedItem

        If strSelection = "Human" Then
            m_enuCurrentSetRacialPercentageRace = Races.Human
            Me.numSetRacialPercentages.Value = m_intHumanSetRacialPercentage
        ElseIf strSelection = "Zuul" Then
            m_enuCurrentSetRacialPercentageRace = Races.Zuul
            Me.numSetRacialPercentages.Value = m_intZuulSetRacialPercentage
        ElseIf strSelection = "Hiver" Then
            m_enuCurrentSetRacialPercentageRace = Races.Hiver
            Me.numSetRacialPercentages.Value = m_intHiverSetRacialPercentage
        ElseIf strSelection = "Tarkas" Then
            m_enuCurrentSetRacialPercentageRace = Races.Tarkas
            Me.numSetRacialPercentages.Value = m_intTarkasSetRacialPercentage
        ElseIf strSelection = "Liir" Then
            m_enuCurrentSetRacialPercentageRace = Races.Liir
            Me.numSetRacialPercentages.Value = m_intLiirSetRacialPercentage
        End If
    End Sub

    ''' <summary>
    ''' Stores the spinner value for the race last chosen in the combo, so each race keeps its own
    ''' value while one spinner is shared. For example: choose Zuul and enter 40, then choose Liir
    ''' and enter 70; Zuul keeps 40 and Liir holds 70.
    ''' </summary>
    Private Sub numSetRacialPercentages_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles numSetRacialPercentages.ValueChanged

        Select Case m_enuCurrentSetRacialPercentageRace
            Case Races.Human
                m_intHumanSetRacialPercentage = Convert.ToInt32(Me.numSetRacialPercentages.Value)
            Case Races.Zuul
                m_intZuulSetRacialPercentage = Convert.ToInt32(Me.numSetRacialPercentages.Value)
            Case Races.Hiver
                m_intHiverSetRacialPercentage = Convert.ToInt32(Me.numSetRacialPercentages.Value)
            Case Races.Tarkas
                m_intTarkasSetRacialPercentage = Convert.ToInt32(Me.numSetRacialPercentages.Value)
            Case Races.Liir
                m_intLiirSetRacialPercentage = Convert.ToInt32(Me.numSetRacialPercentages.Value)
        End Select

    End Sub

    ''' <summary>
    ''' Mirror of the set combo handler for the alter spinner, with the same ordering rule: record
    ''' the race, then load its value.
    ''' </summary>
    Private Sub cboAlterRacialPercentages_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles cboAlterRacialPercentages.SelectedIndexChanged

        Dim strSelection As String = Me.cboAlterRacialPercentages.SelectedItem

        If strSelection = "Human" Then
            m_enuCurrentAlterRacialPercentageRace = Races.Human
            Me.numAlterRacialPercentages.Value = m_intHumanAlterRacialPercentage
        ElseIf strSelection = "Zuul" Then
            m_enuCurrentAlterRacialPercentageRace = Races.Zuul
            Me.numAlterRacialPercentages.Value = m_intZuulAlterRacialPercentage
        ElseIf strSelection = "Hiver" Then
            m_enuCurrentAlterRacialPercentageRace = Races.Hiver
            Me.numAlterRacialPercentages.Value = m_intHiverAlterRacialPercentage
        ElseIf strSelection = "Tarkas" Then
            m_enuCurrentAlterRacialPercentageRace = Races.Tarkas
            Me.numAlterRacialPercentages.Value = m_intTarkasAlterRacialPercentage
        ElseIf strSelection = "Liir" Then
            m_enuCurrentAlterRacialPercentageRace = Races.Liir
            Me.numAlterRacialPercentages.Value = m_intLiirAlterRacialPercentage
        End If
    End Sub

    ''' <summary>
    ''' Stores the signed adjustment for the race chosen in the alter combo, rounding the Decimal
    ''' spinner value half to even.
    ''' </summary>
    Private Sub numAlterRacialPercentages_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles numAlterRacialPercentages.ValueChanged

        Select Case m_enuCurrentAlterRacialPercentageRace
            Case Races.Human
                m_intHumanAlterRacialPercentage = Convert.ToInt32(Me.numAlterRacialPercentages.Value)
            Case Races.Zuul
                m_intZuulAlterRacialPercentage = Convert.ToInt32(Me.numAlterRacialPercentages.Value)
            Case Races.Hiver
                m_intHiverAlterRacialPercentage = Convert.ToInt32(Me.numAlterRacialPercentages.Value)
            Case Races.Tarkas
                m_intTarkasAlterRacialPercentage = Convert.ToInt32(Me.numAlterRacialPercentages.Value)
            Case Races.Liir
                m_intLiirAlterRacialPercentage = Convert.ToInt32(Me.numAlterRacialPercentages.Value)
        End Select

    End Sub

    ''' <summary>
    ''' Keeps m_intSetAllPercentage in step for OptionSummary.
    ''' </summary>
    Private Sub numSetAllPercentages_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles numSetAllPercentages.ValueChanged

        m_intSetAllPercentage = Convert.ToInt32(Me.numSetAllPercentages.Value)

    End Sub

    ''' <summary>
    ''' Keeps the signed alter-all value in step for OptionSummary.
    ''' </summary>
    Private Sub numAlterAllPercentages_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles numAlterAllPercentages.ValueChanged

        m_intAlterAllPercentage = Convert.ToInt32(Me.numAlterAllPercentages.Value)

    End Sub

#Region " Research Options "

    ''' <summary>
    ''' Feeds the summary only; option_AlterAllResearchCosts reads the spinner again itself.
    ''' </summary>
    Private Sub numAlterAllResearchCosts_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles numAlterAllResearchCosts.ValueChanged

        m_intAlterAllResearchCosts = Convert.ToInt32(Me.numAlterAllResearchCosts.Value)

    End Sub

    ''' <summary>
    ''' Feeds the summary only; option_AlterCoreResearchCosts reads the spinner again itself.
    ''' </summary>
    Private Sub numAlterCoreResearchCosts_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles numAlterCoreResearchCosts.ValueChanged

        m_intAlterCoreResearchCosts = Convert.ToInt32(Me.numAlterCoreResearchCosts.Value)

    End Sub

#End Region

End Class
