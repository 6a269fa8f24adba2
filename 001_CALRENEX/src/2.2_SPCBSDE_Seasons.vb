''' <summary>
''' Adds nothing to the base seasons screen; it only passes Project and Appearance through.
''' </summary>
Public Class SPCBuildingSeasons : Inherits EngageAPI.UserControls.Ctrl_BuildingSeasons

    Public Sub New(ByRef Project As EngageAPI.BuildingProject, ByVal Appearance As EngageAPI.UserControls.IAppearance)
        MyBase.New(Project, Appearance)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub


End Class
