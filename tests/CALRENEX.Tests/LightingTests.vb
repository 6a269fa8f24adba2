Imports Xunit
Imports CALRENEX

Public Class LightingTests
    ' A measure of type iType in the working database with line items in sTable: each line gives the values of sFields.
    Private Shared Function NewMeasure(ByVal iType As Short, ByVal sTable As String, ByVal sFields As String, ByVal ParamArray Lines()() As Object) As Short
        TestDatabases.Start()
        ' The new ID is one above the largest ID already in Measure, so each call adds a measure
        ' that no earlier test has used.
        Dim id As Short = CShort(DatabaseFuncs.LookupIntegerField("MAX(ID)", "Measure", "ID>=0", 0, GlobalVars.WorkingDatabase) + 1)
        Dim rs As New ADODB.Recordset
        ' The query matches no row yet; it only opens an updatable dynamic cursor on Measure so
        ' that AddNew can append the row.
        rs.Open("SELECT * FROM Measure WHERE ID=" & id, GlobalVars.WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rs.AddNew() : rs.Fields("ID").Value = id : rs.Fields("Name").Value = "Ltg " & id
        rs.Fields("MeasureTypeID").Value = iType : rs.Update() : rs.Close()
        ' Each element of Lines becomes one detail row of the same measure, in the order given.
        For i As Integer = 0 To Lines.Length - 1
            rs.Open("SELECT * FROM " & sTable & " WHERE ID=" & id, GlobalVars.WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rs.AddNew()
            ' Every column starts at 0, so any column that sFields does not name still holds a
            ' number when the savings code reads it.
            For Each f As ADODB.Field In rs.Fields : f.Value = 0 : Next
            ' LineItem counts from 1: the first array is item 1, the second is item 2.
            rs.Fields("ID").Value = id : rs.Fields("LineItem").Value = i + 1
            Dim names() As String = sFields.Split(" "c)
            ' Field names pair with values by position, so each line needs at least as many values
            ' as sFields has names, or the index runs past the line's end.
            For j As Integer = 0 To names.Length - 1 : rs.Fields(names(j)).Value = Lines(i)(j) : Next
            rs.Update() : rs.Close()
        Next
        Return id
    End Function

    ''' <summary>
    ''' Each line item for these tests lists values in this order: the measure type code, a
    ''' description, then fixture count, watts per fixture and hours for the existing (E) and
    ''' proposed (P) cases.
    ''' </summary>
    Private Const LIGHTING As String = "MeasureType AreaDescription NumFixturesE WattsPerFixE OpHoursE NumFixturesP WattsPerFixP OpHoursP"

    <Fact>
    Public Sub Lighting1SummaryGridShowsItsLineItems()
        ' One item: 20 fixtures of 100 W become 20 fixtures of 60 W, both for 3000 h.
        Dim id As Short = NewMeasure(GlobalVars.MeasureType.TYPE_LIGHTING, "LightingDetail", LIGHTING, New Object() {1, "Area 1", 20, 100, 3000, 20, 60, 3000})
        Dim f As frmLighting1 = frmLighting1.DefInstance
        f.Show() ' as frmMeasureData1 shows it before DoFormDisplay
        f.DoFormDisplay(0, 0, 0, id)
        ' The stored item fills row 2; typing a description for item 2 fills row 3.
        f.cmbLineItem.SelectedIndex = 1
        f.txtDescription.Text = "Warehouse"
        ' Column 2 holds the description and column 4 the existing fixture count; the get_
        ' accessor and the property are both read to check that they show the same cell.
        Assert.Equal("Area 1", f.gridSummary.get_TextMatrix(2, 2))
        Assert.Equal("20", f.gridSummary.TextMatrix(2, 4))
        Assert.Equal("Warehouse", f.gridSummary.TextMatrix(3, 2))
        Assert.Equal("Warehouse", f.gridSummary.get_TextMatrix(3, 2))
        f.Close()
    End Sub

    <Fact>
    Public Sub Lighting3ComputesTwoFixturesKWAndKWh()
        ' Item A: 20 × 100 W = 2 kW falls to 20 × 60 W = 1.2 kW, a 0.8 kW cut over 3000 h = 2400
        ' kWh. Item B: 10 × 200 W = 2 kW falls to 1 kW, a 1 kW cut over 2000 h = 2000 kWh.
        Dim id As Short = NewMeasure(GlobalVars.MeasureType.TYPE_LIGHTING, "LightingDetail", LIGHTING, New Object() {1, "A", 20, 100, 3000, 20, 60, 3000}, New Object() {1, "B", 10, 200, 2000, 10, 100, 2000})
        Dim f As frmLighting3 = frmLighting3.DefInstance
        f.RecalcSavings(0, 0, 0, id, False)
        ' The last grid row holds the totals: 0.8 + 1 = 1.8 kW in column 7, and 2400 + 2000 = 4400
        ' kWh in column 8, shown with a thousands separator.
        Dim last As Integer = f.gridSummary.Rows - 1
        Assert.Equal("1.8", f.gridSummary.TextMatrix(last, 7))
        Assert.Equal("4,400", f.gridSummary.get_TextMatrix(last, 8))
        Assert.Equal(4400.0, Stored("BaselineKWh - ProposedKWh", id))
        f.Close()
    End Sub

    ' Lighting controls: a timed control (type 2) cuts each line's hours from OpHoursE to OpHoursP.
    <Fact>
    Public Sub LightingControl3SavesTheHoursTheControlsCut()
        Dim id As Short = NewMeasure(GlobalVars.MeasureType.TYPE_LIGHTING_CONTROL, "LightingControlDetail", "ControlType NumFixtures WattsPerFix OpHoursE OpHoursP", New Object() {2, 10, 100, 4000, 3000}, New Object() {2, 5, 200, 2000, 1000})
        Dim f As frmLightingControl3 = frmLightingControl3.DefInstance
        f.RecalcSavings(0, 0, 0, id, False)
        Assert.Equal("2,000", f.gridSummary.TextMatrix(f.gridSummary.Rows - 1, 7))
        Assert.Equal(6000.0, Stored("BaselineKWh", id))
        Assert.Equal(2000.0, Stored("BaselineKWh - ProposedKWh", id))
        f.Close()
    End Sub
    ' Interactive effects weigh each line's own change once: with weights of 1, two timed lines that cut 0.25 and
    ' 0.5 kW (1,000 kWh each) give 0.75 kW and 2,000 kWh, not the running totals again for every line.
    <Fact>
    Public Sub LightingControl3WeighsEachLinesChangeOnce()
        Dim id As Short = NewMeasure(GlobalVars.MeasureType.TYPE_LIGHTING_CONTROL, "LightingControlDetail", "ControlType NumFixtures WattsPerFix OpHoursE OpHoursP", New Object() {2, 10, 100, 4000, 3000}, New Object() {2, 5, 200, 2000, 1000})
        ' The lamp category of lamp type 0, or -1 if there is none, is the category that the
        ' inserted weight row must match.
        Dim iLampCat As Integer = DatabaseFuncs.LookupIntegerField("LampCategory", "LampType", "ID=0", -1, GlobalVars.WorkingDatabase)
        Dim sWhere As String = " WHERE UtilityID=0 AND LampCategoryID=" & iLampCat & " AND BuildingTypeCodeID=-1"
        ' Adds a weight row for utility 0 with building type -1: kW and kWh weights of 1 and a
        ' therm weight of 0. The Finally block deletes it again, so later tests see the table as
        ' it was.
        GlobalVars.WorkingDatabase.Execute("INSERT INTO InteractiveEffects (UtilityID, LampCategoryID, BuildingTypeCodeID, IntActKwWeight, IntActKWhWeight, IntActThermWeight) VALUES (0, " & iLampCat & ", -1, 1, 1, 0)")
        Try
            Dim f As frmLightingControl3 = frmLightingControl3.DefInstance
            f.RecalcSavings(0, 0, 0, id, False)
            ' Compared to 2 decimal places, because the kW sum is a floating-point result.
            Assert.Equal(0.75, Stored("InteractiveKw", id), 2)
            Assert.Equal(2000.0, Stored("InteractiveKwh", id))
            f.Close()
        Finally
            GlobalVars.WorkingDatabase.Execute("DELETE FROM InteractiveEffects" & sWhere)
        End Try
    End Sub
    ' Summer peak lighting takes each line's kW before and after over the existing hours.
    <Fact>
    Public Sub PeakLighting3ComputesTwoFixturesKWh()
        ' Baseline is 20 × 100 W × 3000 h = 6000 kWh plus 10 × 200 W × 2000 h = 4000 kWh. Savings
        ' are 2400 + 2000 kWh, as in the general lighting case.
        Dim id As Short = NewMeasure(GlobalVars.MeasureType.TYPE_BELRAVEL_PEAK_LIGHTING, "PeakLightingDetail", LIGHTING, New Object() {1, "A", 20, 100, 3000, 20, 60, 3000}, New Object() {1, "B", 10, 200, 2000, 10, 100, 2000})
        Dim f As frmPeakLighting3 = frmPeakLighting3.DefInstance
        f.RecalcSavings(0, 0, 0, id, False)
        Assert.Equal(10000.0, Stored("BaselineKWh", id))
        Assert.Equal(4400.0, Stored("BaselineKWh - ProposedKWh", id))
        f.Close()
    End Sub

    ' Line item 1 removed: items 2 and 3 fill grid rows 2 and 3, and each stores its own control savings.
    <Fact>
    Public Sub PeakLighting3StoresEachItemsControlSavingsAfterARemovedItem()
        ' Only item B cuts hours (3000 to 2000 h at 10 × 100 W = 1 kW, so 1000 kWh). Items A and C
        ' keep their hours. All three set HasOtherControl to 1.
        Dim id As Short = NewMeasure(GlobalVars.MeasureType.TYPE_BELRAVEL_PEAK_LIGHTING, "PeakLightingDetail", LIGHTING & " HasOtherControl", New Object() {1, "A", 10, 100, 3000, 10, 100, 3000, 1}, New Object() {1, "B", 10, 100, 3000, 10, 100, 2000, 1}, New Object() {1, "C", 10, 100, 3000, 10, 100, 3000, 1})
        ' Removing item 1 leaves items 2 and 3, so the stored line numbers no longer match the
        ' grid's row order.
        GlobalVars.WorkingDatabase.Execute("DELETE FROM PeakLightingDetail WHERE ID=" & id & " AND LineItem=1")
        Dim f As frmPeakLighting3 = frmPeakLighting3.DefInstance
        f.RecalcSavings(0, 0, 0, id, False)
        f.Close()
        ' Each item's control savings are read from its own row: 1000 kWh for item 2 and 0 for
        ' item 3.
        Assert.Equal(1000S, DatabaseFuncs.LookupIntegerField("ControlSavedkWh", "PeakLightingDetail", "ID=" & id & " AND LineItem=2", -1, GlobalVars.WorkingDatabase))
        Assert.Equal(0S, DatabaseFuncs.LookupIntegerField("ControlSavedkWh", "PeakLightingDetail", "ID=" & id & " AND LineItem=3", -1, GlobalVars.WorkingDatabase))
    End Sub
End Class
