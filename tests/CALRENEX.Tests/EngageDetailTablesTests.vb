Imports Xunit
Imports CALRENEX
Imports CALRENEX.GlobalVars
Imports CALRENEX.DatabaseFuncs

Public Class EngageDetailTablesTests
    ' Sets a list by index or a box by text on the page shown, as a user picks and types.
    Private Shared Sub Enter(ByVal frm As Form, ByVal ParamArray Inp() As String)
        For i As Integer = 0 To Inp.Length - 1 Step 2
            Dim c As Control = frm.Controls.Find(Inp(i), True)(0)
            If TypeOf c Is ComboBox Then
                CType(c, ComboBox).SelectedIndex = CInt(Inp(i + 1))
            Else
                c.Text = Inp(i + 1)
                c.DataBindings("Text").WriteValue()
            End If
        Next
    End Sub

    ' Building-simulation chillers: the measure chiller's kW/ton, typed with decimals, is stored with them.
    <Fact>
    Public Sub ChillerEfficiencyKeepsItsDecimals()
        TestDatabases.Start()
        Dim iMeas As Short = CreateNewEmptyMeasure(0)
        CreateMeasureEntry(iMeas, "EngageMeasure", MeasureType.TYPE_HVAC_ENGAGE, CalcMethod.METHOD_MEASURED_SAVINGS)
        SetMeasureType(iMeas, MeasureType.TYPE_HVAC_ENGAGE)
        Dim frm As New frmEngageMeasureContainer
        frm.DoFormDisplay(0, 0, 0, iMeas)
        Enter(frm, "cmbBuildingType", "1", "cmbVintage", "1", "cmbHVACSystem", "1", "txtPrimaryBuildingSize", "60000")
        For i As Integer = 1 To 3
            frm.SpcNavBar1.cmdNext.PerformClick()
        Next
        Enter(frm, "tbBaseChlr_ManufacYr", "1990", "cbMsrChillerType", "1", "tbMsrChillerEff", "0.45")
        frm.SpcNavBar1.cmdNext.PerformClick()
        frm.Close()
        Assert.Equal(0.45, LookupFloatField("Efficiency", "EngageHVACProperties", "Condition=1 AND ID=" & iMeas, 0, Working2012), 6)
    End Sub
End Class
