''' <summary>
''' Each option is set on the dialog's controls as a user sets them, then its option_ routine is
''' run as ApplyOptions would after the user confirms the summary (which is a MessageBox).
''' Allows rows of the stand-in tech file, in order: IND_CruisCon (no race chances), BIO_Cloning
''' (50/0/30/20/10), DRV_Fusn (50/40/30/20/10), WEP_Nukes (100/100/0/100/100).
''' </summary>
Public Class TechTreeOptionsTests

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts from a fresh read of the
    ''' file, while Apply calls within one test build on each other.
    ''' </summary>
    Private ReadOnly m_objDS As DataSet = ReadTechFile(StubTechFile)
    Private ReadOnly m_strRaces() As String = {"Human", "Zuul", "Hiver", "Tarkas", "Liir"}

    ''' <summary>
    ''' Sets the dialog's controls, then runs the named private routine. Because the dialog edits
    ''' m_objDS directly, the changes outlive its disposal.
    ''' </summary>
    Private Function Apply(ByVal strOption As String, ByVal objSetControls As Action(Of TechTreeOptions)) As DataTable
        Using objOptions As New TechTreeOptions(m_objDS)
            objSetControls(objOptions)
            CallPrivate(objOptions, strOption)
        End Using
        Return m_objDS.Tables("AllowsData")
    End Function

    ''' <summary>
    ''' DBNull becomes an empty string, so a row without race chances reads as five empty strings.
    ''' </summary>
    Private Function Chances(ByVal intRow As Integer) As String()
        Return m_strRaces.Select(Function(r) m_objDS.Tables("AllowsData").Rows(intRow)(r).ToString).ToArray()
    End Function

    Private Function Costs() As String()
        Return m_objDS.Tables("AllowsData").Rows.Cast(Of DataRow).Select(Function(r) r("ResearchCost").ToString).ToArray()
    End Function

    <Fact>
    Public Sub UnlockAllSetsEveryChanceAbove0To100()
        ' Row 1 goes from 50/0/30/20/10 to 100/0/100/100/100, while row 0, with no chances, is
        ' left empty.
        Apply("option_UnlockAllTechs", Sub(f) f.chkUnlockAllTechs.Checked = True)
        Assert.Equal({"", "", "", "", ""}, Chances(0))
        Assert.Equal({"100", "0", "100", "100", "100"}, Chances(1))
    End Sub

    <Fact>
    Public Sub SetAllSetsEveryChanceAbove0()
        Apply("option_SetAllPercentages", Sub(f)
                                               f.chkSetAllPercentages.Checked = True
                                               f.numSetAllPercentages.Value = 60
                                           End Sub)
        Assert.Equal({"", "", "", "", ""}, Chances(0))
        Assert.Equal({"60", "0", "60", "60", "60"}, Chances(1))
    End Sub

    <Fact>
    Public Sub AlterAllAddsToEveryChanceAbove0Within0And100()
        Apply("option_AlterAllPercentages", Sub(f)
                                                 f.chkAlterAllPercentages.Checked = True
                                                 f.numAlterAllPercentages.Value = 55
                                             End Sub)
        ' Adding 55 to 50/0/30/20/10 gives 105, capped at 100, then 0 left as is, 85, 75 and 65.
        Assert.Equal({"100", "0", "85", "75", "65"}, Chances(1))
        Apply("option_AlterAllPercentages", Sub(f)
                                                 f.chkAlterAllPercentages.Checked = True
                                                 f.numAlterAllPercentages.Value = -70
                                             End Sub)
        ' Adding -70 to 100/0/85/75/65 gives 30, 0, 15, 5 and -5, floored at 0.
        Assert.Equal({"30", "0", "15", "5", "0"}, Chances(1))
    End Sub

    <Fact>
    Public Sub DoubleAllDoublesUpTo100()
        Apply("option_DoubleAllPercentages", Sub(f) f.chkDoubleAllPercentages.Checked = True)
        ' Row 1 doubles to 100/0/60/40/20, while row 3's 100s stay at the cap and its 0 stays 0.
        Assert.Equal({"100", "0", "60", "40", "20"}, Chances(1))
        Assert.Equal({"100", "100", "0", "100", "100"}, Chances(3))
    End Sub

    <Fact>
    Public Sub SetAndAlterRacialChangeOnlyTheChosenRace()
        Apply("option_SetRacialPercentages", Sub(f)
                                                  f.chkSetRacialPercentages.Checked = True
                                                  f.cboSetRacialPercentages.SelectedItem = "Zuul"
                                                  f.numSetRacialPercentages.Value = 70
                                              End Sub)
        ' BIO_Cloning's Zuul chance is 0 and stays 0, so setting a race also skips zero chances.
        Assert.Equal({"50", "0", "30", "20", "10"}, Chances(1))
        Assert.Equal({"50", "70", "30", "20", "10"}, Chances(2))

        Apply("option_AlterRacialPercentages", Sub(f)
                                                    f.chkAlterRacialPercentages.Checked = True
                                                    f.cboAlterRacialPercentages.SelectedItem = "Hiver"
                                                    f.numAlterRacialPercentages.Value = -25
                                                End Sub)
        Assert.Equal({"50", "70", "5", "20", "10"}, Chances(2))
        ' Row 3's Zuul chance went from 100 to 70 in the set step, and its Hiver 0 is left alone
        ' by the -25.
        Assert.Equal({"100", "70", "0", "100", "100"}, Chances(3))
    End Sub

    <Fact>
    Public Sub RandomiseNonCoreLeavesCoreTechsAndZeroChancesAlone()
        Apply("option_RandomiseNonCorePercentages", Sub(f)
                                                         f.chkRandomiseNonCorePercentages.Checked = True
                                                         f.trkPercentageSkew.Value = 5
                                                     End Sub)
        ' Rows 2 and 3 are untouched here, so the routine treats them as core, while row 1 is
        ' randomised.
        Assert.Equal({"", "", "", "", ""}, Chances(0))
        Assert.Equal("0", Chances(1)(1))
        ' With a skew of 5, every randomised chance lands between 50 and 100.
        Assert.All({0, 2, 3, 4}, Sub(i) Assert.InRange(CInt(Chances(1)(i)), 50, 100))
        Assert.Equal({"50", "40", "30", "20", "10"}, Chances(2))
        Assert.Equal({"100", "100", "0", "100", "100"}, Chances(3))
    End Sub

    <Fact>
    Public Sub RandomiseAllLeaves0At0AndExtremeChangesItToo()
        Apply("option_RandomiseAllPercentages", Sub(f)
                                                     f.chkRandomiseAllPercentages.Checked = True
                                                     f.trkPercentageSkew.Value = 5
                                                 End Sub)
        ' Unlike the non-core option, this one gives row 0's empty chances values too.
        Assert.All(Chances(0), Sub(c) Assert.InRange(CInt(c), 50, 100))
        Assert.Equal("0", Chances(1)(1))
        Assert.Equal("0", Chances(3)(2))

        Apply("option_ExtremeRandomise", Sub(f)
                                              f.chkExtremeRandomise.Checked = True
                                              f.trkPercentageSkew.Value = 5
                                          End Sub)
        For intRow As Integer = 0 To 3
            ' Extreme randomising also replaces the zeros, so every race in every row ends up
            ' between 50 and 100.
            Assert.All(Chances(intRow), Sub(c) Assert.InRange(CInt(c), 50, 100))
        Next
    End Sub

    <Fact>
    Public Sub OneTurnAndAlterAllSetEveryResearchCost()
        Apply("option_EnableOneTurnTech", Sub(f) f.chkEnableOneTurnTech.Checked = True)
        Assert.Equal({"10", "10", "10", "10"}, Costs())

        Apply("option_AlterAllResearchCosts", Sub(f)
                                                   f.chkAlterAllResearchCosts.Checked = True
                                                   f.numAlterAllResearchCosts.Value = 50
                                               End Sub)
        ' Adding 50 percent to a cost of 10 gives 15.
        Assert.Equal({"15", "15", "15", "15"}, Costs())
        ' A cost that would reach 0 or less becomes 10.
        Apply("option_AlterAllResearchCosts", Sub(f)
                                                   f.chkAlterAllResearchCosts.Checked = True
                                                   f.numAlterAllResearchCosts.Value = -100
                                               End Sub)
        ' Taking 100 percent off 15 gives 0, which is replaced by 10.
        Assert.Equal({"10", "10", "10", "10"}, Costs())
    End Sub

    <Fact>
    Public Sub AlterCoreChangesOnlyTheCoreTechsCosts()
        Apply("option_AlterCoreResearchCosts", Sub(f)
                                                    f.chkAlterCoreResearchCosts.Checked = True
                                                    f.numAlterCoreResearchCosts.Value = 20
                                                End Sub)
        Assert.Equal({"600", "800", "1800", "700"}, Costs())
    End Sub

    <Fact>
    Public Sub RandomiseResearchStaysBetweenTheMinimumAndMaximum()
        Apply("option_RandomiseResearch", Sub(f)
                                               f.chkIncludeResearchRandomise.Checked = True
                                               f.numMinResearchCost.Value = 5000
                                               f.numMaxResearchCost.Value = 10000
                                               f.trkResearchSkew.Value = 5
                                           End Sub)
        ' A minimum of 5000 and a maximum of 10000 with a skew of 5 keep each cost between the
        ' midpoint, 7500, and one below the maximum.
        Assert.All(Costs(), Sub(c) Assert.InRange(CInt(c), 7500, 9999))
    End Sub

    <Fact>
    Public Sub RemoveExplicitLocksClearsEveryUnlockExplicitly()
        Assert.Equal(2, m_objDS.Tables("TechTreeData").Select("UnlockExplicitly = 'true'").Length)
        Using objOptions As New TechTreeOptions(m_objDS)
            objOptions.chkRemoveExplicitLocks.Checked = True
            CallPrivate(objOptions, "option_RemoveExplicitLocks")
        End Using
        ' Every value is set to DBNull rather than to false, so the output writes no
        ' unlock_explicitly line for any tech.
        Assert.Equal(0, m_objDS.Tables("TechTreeData").Select("UnlockExplicitly IS NOT NULL").Length)
    End Sub

End Class
