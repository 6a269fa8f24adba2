Public Class SPCBuildingOperations : Inherits EngageAPI.UserControls.Ctrl_BuildingOperations

    Public Sub New(ByRef Project As EngageAPI.BuildingProject)
        MyBase.New(Project)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Overridden so the operations screen always moves on to MEA_Apply.
    ''' </summary>
    Public Overrides ReadOnly Property NextActivity() As EngageAPI.UserControls.Activity
        Get
            Dim nexti As EngageAPI.UserControls.Activity = EngageAPI.UserControls.Activity.MEA_Apply
            Return nexti
        End Get
    End Property

End Class
