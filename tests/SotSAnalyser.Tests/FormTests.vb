''' <summary>
''' Drives the TechTreeDetails and About dialogs through their controls. The details dialog writes
''' straight into the DataSet it is given, so the rows can be checked after the dialog is disposed.
''' </summary>
Public Class FormTests

    <Fact>
    Public Sub TechDetailsAddsRowsUnderItsOwnTechID()
        Dim objDS As DataSet = ReadTechFile(StubTechFile)
        Dim intTechID As Integer = objDS.Tables("TechTreeData").Select("TechName = 'DRV_Fusn'")(0)("TechID")

        ' Typed combo text, not a selected item, is what gets added, and each add button works on
        ' the panel opened last.
        Using objDetails As New TechTreeDetails(objDS, intTechID, "DRV_Fusn", "")
            objDetails.Show()
            objDetails.cboRequires.Text = "BIO_Cloning"
            objDetails.btnAddRequires.PerformClick()

            objDetails.btnShipSections.PerformClick()
            objDetails.cboSections.Text = "CR_Armor"
            objDetails.btnAddSection.PerformClick()

            objDetails.btnAllowsData.PerformClick()
            objDetails.cboAllows.Text = "WEP_Nukes"
            objDetails.numResearchCost.Value = 900
            objDetails.numHuman.Value = 25
            ' Only Human is set, so the other four race chances stay at 0.
            objDetails.btnAddAllows.PerformClick()

            objDetails.btnStrategyData.PerformClick()
            objDetails.cboStrategy.Text = "Planet_Growth"
            objDetails.cboStrategyModification.Text = "dec"
            objDetails.btnAddStrategy.PerformClick()
        End Using

        Dim strFilter As String = "TechID = " & intTechID
        ' DRV_Fusn already requires IND_CruisCon, and the new requirement is appended after it.
        Assert.Equal({"IND_CruisCon", "BIO_Cloning"}, objDS.Tables("RequiresData").Select(strFilter).Select(Function(r) r("RequiresName")).ToArray())
        Assert.Equal("CR_Armor", objDS.Tables("ShipData").Select(strFilter).Single()("ShipName"))
        Dim objAllows As DataRow = objDS.Tables("AllowsData").Select(strFilter).Single()
        ' Skip(1) drops the TechID column, leaving the name, the cost and the five race chances.
        Assert.Equal({"WEP_Nukes", "900", "25", "0", "0", "0", "0"}, objAllows.ItemArray.Skip(1).Select(Function(v) v.ToString).ToArray())
        Dim objStrategy As DataRow = objDS.Tables("StrategyData").Select(strFilter).Single()
        Assert.Equal("Planet_Growth", objStrategy("StrategyName"))
        Assert.Equal("dec", objStrategy("Modification"))
    End Sub

    <Fact>
    Public Sub AboutOpensAndClosesWithOK()
        Dim objAbout As New About
        objAbout.Show()
        Assert.NotEqual("", objAbout.lblTitle.Text)
        objAbout.btnOK.PerformClick()
        ' Close on a form opened with Show disposes it.
        Assert.True(objAbout.IsDisposed)
    End Sub

End Class
