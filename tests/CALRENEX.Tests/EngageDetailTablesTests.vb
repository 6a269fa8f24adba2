Imports Xunit
Imports CALRENEX
Imports CALRENEX.GlobalVars
Imports CALRENEX.DatabaseFuncs

Public Class EngageDetailTablesTests
    ' A building-simulation measure walked from its building page to its measure page, where the inputs are
    ' entered as HvacAndEngineTests.Fill enters them; Next stores the measure's rows.
    Private Shared Function Entered(ByVal iType As MeasureType, ByVal ParamArray Inputs() As String) As Short
        Dim iMeas As Short
        Dim frm As frmEngageMeasureContainer = HvacAndEngineTests.Opened(iType, iMeas)
        For i As Integer = 1 To 3
            frm.SpcNavBar1.cmdNext.PerformClick()
        Next
        HvacAndEngineTests.Fill(frm, Inputs)
        frm.SpcNavBar1.cmdNext.PerformClick()
        frm.Close()
        Return iMeas
    End Function

    ' Building-simulation chillers: the measure chiller's kW/ton, typed with decimals, is stored with them.
    <Fact>
    Public Sub ChillerEfficiencyKeepsItsDecimals()
        Dim iMeas As Short = Entered(MeasureType.TYPE_HVAC_ENGAGE, "tbBaseChlr_ManufacYr", "1990", "cbMsrChillerType", "1", "tbMsrChillerEff", "0.45")
        Assert.Equal(0.45, LookupFloatField("Efficiency", "EngageHVACProperties", "Condition=1 AND ID=" & iMeas, 0, Working2012), 6)
    End Sub

    ' Building-simulation split units: an existing unit's EER and fan static pressure, typed with decimals, are stored with them.
    <Fact>
    Public Sub SplitUnitEfficiencyAndStaticKeepTheirDecimals()
        Dim sUnit As String = "Condition=0 AND ID=" & Entered(MeasureType.TYPE_HVAC_SPLIT_AC_ENGAGE, "txtIntPkg_MeasureArea", "20000",
            "grdExisting", "txtFltXUnit_ClSize|5|txtIntXUnit_Count|4|cmbLstXUnit_Type|2|txtFltXUnit_ClEff|8.5|txtFltXUnit_FanStatic|0.8",
            "grdReplacement", "txtFltRUnit_ClSize|70|txtIntRUnit_Count|2|cmbLstRUnit_Type|2|txtFltRUnit_ClEff|11")
        Assert.Equal(8.5, LookupFloatField("CoolEff", "EngageSplitPackageProperties", sUnit, 0, Working2012), 6)
        Assert.Equal(0.8, LookupFloatField("StaticPressure", "EngageSplitPackageProperties", sUnit, 0, Working2012))
    End Sub
End Class
