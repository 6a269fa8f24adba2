' Shows a BuildingResults object in the pgResults grid, which the constructor sets up once the
' designer has created the controls; the close button just closes the form.
Imports EngageAPI
Imports EngageAPI.Base
Imports EngageAPI.APIClasses
Imports EngageAPI.Interfaces
Imports EngageAPI.KeyClasses
Imports EngageAPI.KeyClasses.KeyClassEnums
Imports EngageAPI.Stages
Imports EngageAPI.Categories
Imports EngageAPI.Validators
Imports CALRENEX.MECH2012
Imports CALRENEX.MECH2012.UMLH
Imports CALRENEX.MECH2012.UMLH.ECONOMICS_Constants
Imports CALRENEX.MECH2012.UMLH.ECLIGHTING_Constants
Imports CALRENEX.MECH2012.UMLH.ECAC_Constants

Public Class frmEngageDetailedResults

    ''' <summary>
    ''' Results is passed ByRef but never reassigned here, so the caller's variable still refers to
    ''' the same object.
    ''' </summary>
    Public Sub New(ByRef Results As EngageAPI.Stages.BuildingResults)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        PositionForm(Me, True)
        SetFormColors(pgResults)

        ' The grid displays whatever object is passed in, with no copy taken.
        pgResults.SelectedObject = Results

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
