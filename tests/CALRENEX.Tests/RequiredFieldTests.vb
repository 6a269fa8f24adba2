Imports Xunit
Imports CALRENEX

Public Class RequiredFieldTests
    ' The steam temperature is optional on the page (blank means saturated steam); the other empty inputs are named.
    <Fact>
    Public Sub SteamTrapDetailsLeaveTheOptionalTemperatureOut()
        Dim id As Short = ResultSheetTests.NewMeasure("Req Trap", "", GlobalVars.MeasureType.TYPE_STEAM_TRAP, GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
        Dim f As SteamTrap2 = SteamTrap2.DefInstance
        f.Show()
        f.DoFormDisplay(0, 0, id, 1)
        Dim sMissing() As String = Utils.GetMissingFields(f).Split(","c)
        f.Close()
        Assert.Contains("Location", sMissing)
        Assert.DoesNotContain("Steam Temp. (DegF)", sMissing)
    End Sub

    ' The market-transformation and HVAC unit pages name their empty boxes as the labels show them.
    <Fact>
    Public Sub EmptyMarketTransformationAndHvacUnitBoxesAreNamedByTheirLabels()
        Dim id As Short = ResultSheetTests.NewMeasure("Req Market", "", GlobalVars.MeasureType.TYPE_RETRO_T5_LIGHTING, GlobalVars.CalcMethod.METHOD_GENERAL)
        DatabaseFuncs.CreateMarketTransformationMeasure(id)
        Dim f As frmMarketTransformation = frmMarketTransformation.DefInstance
        f.Show()
        f.DoFormDisplay(1, 1, 1, id)
        f.txtBaseDemand.Text = "" : f.txtPropDemand.Text = "" : f.txtBaseUsage.Text = "" : f.txtPropUsage.Text = ""
        Assert.Equal("Baseline Demand,Proposed Demand,Baseline Energy Usage,Proposed Energy Usage", Utils.GetMissingFields(f))
        f.Close()
        id = ResultSheetTests.NewMeasure("Req Unit", "", GlobalVars.MeasureType.TYPE_HVAC, GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
        DatabaseFuncs.CreateHVACEntry(id)
        Dim u As frmHVACClgUnit1 = frmHVACClgUnit1.DefInstance
        u.DoFormDisplay(1, 1, 1, id)
        Dim sMissing() As String = Utils.GetMissingFields(u).Split(","c)
        u.Close()
        Assert.Single(sMissing, "Efficiency")
        Assert.Contains("Efficiency Units", sMissing)
    End Sub

    ' A motor measured in kW alone: each motor page names its empty nameplate FL amps and FL power factor, not the
    ' measured power factor; once they are filled, the walked measure keeps neither page among its missing data.
    <Fact>
    Public Sub WalkedMotorMeasuredInKWLeavesNoMotorPageMissing()
        Dim id As Short
        Dim m As frmCMMotors1 = OpenMotorMeasure("Req Motor", id)
        For Each b As Button In {m.cmdMotorE, m.cmdMotorP}
            b.PerformClick()
            Dim f As frmMotorDetails = frmMotorDetails.DefInstance
            f.cboHPsize.SelectedIndex = f.cboHPsize.FindStringExact("25")
            f.txtFLRPM.Text = "1800" : f.cboVolts.SelectedIndex = 2 : f.cboLeterCode.SelectedIndex = 0 : f.txtFLEffcy.Text = "91"
            f.cboNemaClass.SelectedIndex = 0 : f.cboEnclosure.SelectedIndex = 0
            If b Is m.cmdMotorE Then f.cboRewound.SelectedIndex = 0 : f.cboNormalLoad.SelectedIndex = 0 : f.txtkW.Text = "12"
            Assert.Equal("FL AMPS,FL Power Factor (%)", Utils.GetMissingFields(f))
            f.txtFlamps.Text = "30" : f.txtPwFactor.Text = "85"
            Assert.Equal("", Utils.GetMissingFields(f))
            f.SpcNavBar1.cmdNext.PerformClick()
        Next
        m.Close()
        Assert.DoesNotContain("frmMotorDetails", DatabaseFuncs.GetMissingData(id, GlobalVars.FormType.FORM_MEASURE))
    End Sub

    ' The year built re-saves the existing-motor page while it is hidden and not yet made, which is scanned
    ' minimized; Edit Motor Details then shows it as it was (not iconic), so the window manager activates it.
    <Fact>
    Public Sub MotorDetailsScannedWhileHiddenOpenNormal()
        frmMotorDetails.DefInstance = Nothing
        Dim m As frmCMMotors1 = OpenMotorMeasure("Req Motor Year", 0)
        m.txtYearBuilt.Text = "1990"
        Dim f As frmMotorDetails = frmMotorDetails.DefInstance
        Dim bActive As Boolean, t As Date = Now.AddSeconds(5)
        AddHandler f.Activated, Sub(o, e) bActive = True
        m.cmdMotorE.PerformClick()
        While Not bActive AndAlso Now < t
            Application.DoEvents()
        End While
        f.Close()
        m.Close()
        Assert.True(bActive)
    End Sub

    ' A new motor measure's page, shown as the measure list opens it in page mode.
    Private Function OpenMotorMeasure(ByVal sName As String, ByRef id As Short) As frmCMMotors1
        id = ResultSheetTests.NewMeasure(sName, "", GlobalVars.MeasureType.TYPE_MOTOR, GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
        DatabaseFuncs.CreateMotorEntry(id)
        FormStack.InitFormStack()
        GlobalVars.iEntryMode = GlobalVars.DataEntryMode.MODE_PAGE
        OpenMotorMeasure = frmCMMotors1.DefInstance
        OpenMotorMeasure.DoFormDisplay(0, 0, 0, id)
    End Function
End Class
