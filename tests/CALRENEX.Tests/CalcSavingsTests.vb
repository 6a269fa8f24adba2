Imports Xunit
Imports CALRENEX

Public Class CalcSavingsTests
    <Fact>
    Public Sub BuildingListHoldsTheBuildingsOfTheMeasureType()
        Dim iMeas As Short = ResultSheetTests.NewMeasure("CS Buildings", "", GlobalVars.MeasureType.TYPE_HVAC, GlobalVars.CalcMethod.METHOD_CALC_SAVINGS)
        DatabaseFuncs.CreateCSEntry(iMeas)
        Dim f As frmCalcSavings1 = frmCalcSavings1.DefInstance
        f.Show() ' as the measure list shows it before DoFormDisplay
        f.DoFormDisplay(1, 1, 1, iMeas)
        f.Close()
        Assert.Equal({"Office", "Retail", "Warehouse"}, f.cmbBldgType.Items.Cast(Of String).ToArray())
    End Sub
End Class
