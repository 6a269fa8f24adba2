Imports Xunit
Imports EngageAPI.Base

Public Class MeasureAnalysisTests
    ' Runs the cool-roof analysis on the engine for a building and a roof area (a proposed roof of
    ' lower absorptance); returns the electricity the measure saves against the existing building.
    Private Shared Function RoofSavings(ByVal RoofArea As Single) As Single
        Dim Root As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(IO.Path.Combine(Root, "Projects", "Roof"))
        Dim Project As New EngageAPI.BuildingProject("Engage-SPC 2008", Root, IO.Path.Combine(Root, "Projects"))
        Project.InitBuildingProject("Roof")

        Project.Specifications.LoadDataSource()
        Project.Specifications.FltPrimaryBuildingSize.Value = 40000
        Project.WriteProjectFile()
        Project.LoadBuildingPrototype()

        Dim Roof As New EngageAPI.Measures.BDE_CoolRoof(Project)
        Roof.FltRoofArea.Value = RoofArea
        Roof.ProposedAbsorptance.Value = 0.3
        Project.WriteProjectFile()
        API.PerformMeasureAnalysis(Project.ProjectData)

        Dim Results As New EngageAPI.Stages.BuildingResults(Project)
        Results.LoadDataSource()
        Return Results.Results.ExistingBaselineRun.EnergyUse.fAllElectricity - Results.Results.ProposedMeasureRun.EnergyUse.fAllElectricity
    End Function

    <Fact>
    Public Sub AnalysisResultsFollowTheMeasureInput()
        Dim Small As Single = RoofSavings(5000)
        Dim Large As Single = RoofSavings(20000)
        Assert.NotEqual(Small, Large)
    End Sub
End Class
