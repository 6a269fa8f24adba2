Imports Xunit
Imports CALRENEX

Public Class PeakLightingTests
    ' A summer peak lighting project (ApplicationType 2, as the start screen's new application makes it): its
    ' measure list opens frmPeakLighting1, whose line item is saved to PeakLightingDetail on Next to sheet 3.
    <Fact>
    Public Sub PeakLighting1SavesItsLineItemAndGoesOnToSheet3()
        TestDatabases.Start()
        Dim iProj As Short = DatabaseFuncs.CreateNewProject("PeakLighting Peak", "", 1, DatabaseFuncs.ProgramTypeID2FullName(GlobalVars.iDefaultProgramType), GlobalVars.ApplicationType.BELRAVEL_PEAK_LIGHTING, GlobalVars.iDefaultIncentiveProgram)
        DatabaseFuncs.ClearWorkingDB()
        DatabaseFuncs.CopyToWorkingDB("PeakLighting Peak")
        Dim iYear As Short = GlobalVars.iProjectYear, iApp As GlobalVars.ApplicationType = GlobalVars.iApplicationType
        GlobalVars.iProjectYear = 2012 : GlobalVars.iApplicationType = GlobalVars.ApplicationType.BELRAVEL_PEAK_LIGHTING
        DatabaseFuncs.CreateNewEmptyMeter(DatabaseFuncs.CreateNewEmptySite(iProj))
        DatabaseFuncs.CreateNewEmptyMeasure(iProj)
        Dim frm As New frmMeasureData1 ' not the shared one, which other tests leave as they left it
        frm.InitMeasureData()
        frm.DoFormDisplay(1)
        frm.cmbSelSite.SelectedIndex = 0
        frm.txtName.Text = "PeakLighting Lighting"
        ' A message box would stop the flow: it is closed, and the test fails.
        Dim t As New Timer With {.Interval = 300, .Enabled = True}
        AddHandler t.Tick, Sub() Application.OpenForms.Cast(Of Form).Where(Function(o) o.Modal).ToList().ForEach(Sub(o) o.Close())
        frm.cmdMeasureDetails.PerformClick()
        Dim f As frmPeakLighting1 = frmPeakLighting1.DefInstance
        Dim bOpened As Boolean = f.Visible
        f.txtDescription.Text = "Warehouse"
        f.txtUsageGroup.Text = "Storage"
        f.SpcNavBar1.cmdNext.PerformClick()
        t.Dispose()
        GlobalVars.iProjectYear = iYear : GlobalVars.iApplicationType = iApp
        Assert.True(bOpened)
        Dim iMeas As Short = DatabaseFuncs.LookupIntegerField("MeasureID", "ProjectMeasure", "ProjectID=" & iProj, 0, GlobalVars.WorkingDatabase)
        Assert.Equal(GlobalVars.MeasureType.TYPE_BELRAVEL_PEAK_LIGHTING, DatabaseFuncs.LookupMeasureType(iMeas))
        Assert.Equal("Warehouse", DatabaseFuncs.LookupStringField("AreaDescription", "PeakLightingDetail", "ID=" & iMeas & " AND LineItem=1 AND UsageGroup='Storage'", "", GlobalVars.WorkingDatabase))
        Assert.False(f.Visible)
        Assert.True(frmPeakLighting3.DefInstance.Visible)
        frmPeakLighting3.DefInstance.Hide()
    End Sub
End Class
