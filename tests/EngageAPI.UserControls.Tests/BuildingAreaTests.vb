Imports Xunit
Imports EngageAPI.DataControls

Public Class BuildingAreaTests
    ' The building specifications page with a building type picked by name and its area typed.
    Private Shared Function Specify(ByVal sType As String, ByVal sArea As String) As EngageAPI.BuildingProject
        Dim Project As EngageAPI.BuildingProject = BoundControlsTests.NewProject()
        Using Host As New Form
            Dim Specs As New EngageAPI.UserControls.Ctrl_BuildingSpecifications(Project)
            Host.Controls.Add(Specs)
            Host.Show()
            For Each Name As String In New String() {"cmbSelectLocation", "cmbLocation", "cmbBuildingType", "cmbVintage"}
                Dim List As EngageComboBox = DirectCast(Specs.Controls.Find(Name, True)(0), EngageComboBox)
                List.SelectedIndex = If(Name = "cmbBuildingType", List.FindStringExact(sType), 1)
            Next
            BoundControlsTests.TypeInto(Specs, "txtPrimaryBuildingSize", sArea)
        End Using
        Return Project
    End Function

    ' A small retail building is held to the retail area rule, not another type's.
    <Fact>
    Public Sub AreaRuleIsTheBuildingTypesOwn()
        Specify("Retail - Small", "5000").Specifications.Validate()
        Dim ex As Exception = Assert.Throws(Of EngageAPI.Data.DataValidationException)(Sub() Specify("Retail - Small", "15000").Specifications.Validate())
        Assert.Equal("Building area must be between 300 and 10,000 square feet", ex.Message)
    End Sub

    ' The cool roof may cover up to the area of the building given on the specifications page.
    <Fact>
    Public Sub RoofLimitFollowsTheBuilding()
        Dim Roof As New EngageAPI.Measures.BDE_CoolRoof(Specify("Office - Large", "100000"))
        Roof.FltRoofArea.Value = 30000
        Roof.Validate()
        Roof.FltRoofArea.Value = 100000
        Assert.Throws(Of EngageAPI.Data.DataValidationException)(Sub() Roof.Validate())
    End Sub
End Class
