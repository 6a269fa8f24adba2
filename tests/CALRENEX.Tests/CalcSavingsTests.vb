Imports Xunit
Imports CALRENEX

Public Class CalcSavingsTests
    <Fact>
    Public Sub BuildingListHoldsTheBuildingsOfTheMeasureType()
        ' The measure gets the HVAC type and the calc-savings method, and CreateCSEntry adds its
        ' calc-savings entry before the form is asked to display it.
        Dim iMeas As Short = ResultSheetTests.NewMeasure("CS Buildings", "", GlobalVars.MeasureType.TYPE_HVAC, GlobalVars.CalcMethod.METHOD_CALC_SAVINGS)
        DatabaseFuncs.CreateCSEntry(iMeas)
        Dim f As frmCalcSavings1 = frmCalcSavings1.DefInstance
        f.Show() ' as the measure list shows it before DoFormDisplay
        f.DoFormDisplay(1, 1, 1, iMeas)
        f.Close()
        ' The combo's items are read after Close and still hold what DoFormDisplay filled in: the
        ' three building types, in this order.
        Assert.Equal({"Office", "Retail", "Warehouse"}, f.cmbBldgType.Items.Cast(Of String).ToArray())
    End Sub

    <Fact>
    Public Sub SavedWorksheetHeaderLoadsBack()
        Dim iMeas As Short = ResultSheetTests.NewMeasure("CS Header", "", GlobalVars.MeasureType.TYPE_HVAC, GlobalVars.CalcMethod.METHOD_CALC_SAVINGS)
        Dim data As CalcSavingsFuncs.CalcSavingsMeasure
        data.MeasType = GlobalVars.MeasureType.TYPE_HVAC
        ' MeasType is set before ClearCalcSavingsMeasure, and again on the fresh structure before
        ' LoadCSMeasure, so both calls see the HVAC type the measure was created with.
        CalcSavingsFuncs.ClearCalcSavingsMeasure(data)
        data.BldgType = 2
        data.City = 3
        CalcSavingsFuncs.SaveCSMeasure(iMeas, data)
        Dim loaded As CalcSavingsFuncs.CalcSavingsMeasure
        loaded.MeasType = GlobalVars.MeasureType.TYPE_HVAC
        CalcSavingsFuncs.LoadCSMeasure(iMeas, loaded)
        ' The round trip is checked on the two fields set after clearing: 2 and 3 are saved, and
        ' the same values are expected back as Short.
        Assert.Equal(2S, loaded.BldgType)
        Assert.Equal(3S, loaded.City)
    End Sub
End Class
