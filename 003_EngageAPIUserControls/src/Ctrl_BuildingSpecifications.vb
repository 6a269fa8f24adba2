' Presents the building-specifications stage of a building project as a user control and steers
' navigation around it. The project constructor takes the project's Specifications stage and also
' stores it in the base class's stage field. On Load the stage loads its data source, then each
' input, label and units control is handed the matching stage value. Going back always leads to
' startup. Going forward leads to prototype loading when the stage reports dirty data, otherwise
' to building seasons.
Imports EngageAPI.Activities
Partial Public Class Ctrl_BuildingSpecifications
    Inherits Ctrl_RootStage

    ''' <summary>
    ''' True only for the parameterless constructor, which leaves m_Stage unset; Load checks this
    ''' flag so no stage member is touched in that case.
    ''' </summary>
    Private m_IsDesigner As Boolean
    Protected m_Stage As Stages.BuildingSpecifications

    Public Sub New()
        MyBase.new()
        Me.InitializeComponent()
        Me.m_IsDesigner = True
    End Sub

    ''' <summary>
    ''' The same stage object is kept both in m_Stage and in the base class's m_BuildingStage.
    ''' </summary>
    Public Sub New(ByRef Project As BuildingProject)
        MyBase.new()
        Me.InitializeComponent()
        Me.m_IsDesigner = False
        Me.m_Stage = Project.Specifications
        Me.m_BuildingStage = Me.m_Stage
    End Sub

    Private Sub Ctrl_BuildingSpecifications_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.m_IsDesigner Then
            Me.SuspendLayout()
            ' Called before any stage property is read for the controls below.
            Me.m_Stage.LoadDataSource()

            Me.txtProjectName.EngageDataSource = Me.m_Stage.StrProjectName
            Me.cmbSelectLocation.EngageDataSource = Me.m_Stage.ListLocationType
            Me.cmbLocation.EngageDataSource = Me.m_Stage.ListLocation
            Me.cmbBuildingType.EngageDataSource = Me.m_Stage.ListBuildingType
            Me.cmbVintage.EngageDataSource = Me.m_Stage.ListVintage
            Me.cmbHVACSystem.EngageDataSource = Me.m_Stage.ListHVACSystem
            Me.chkAllowHVACDownsizing.EngageDataSource = Me.m_Stage.IntAllowHVACDownsizing
            Me.txtPrimaryBuildingSize.EngageDataSource = Me.m_Stage.FltPrimaryBuildingSize
            Me.txtPrimaryNumFloors.EngageDataSource = Me.m_Stage.IntPrimaryNumFloors
            Me.txtSecondaryBuildingSize.EngageDataSource = Me.m_Stage.FltSecondaryBuildingSize
            Me.txtSecondaryNumFloors.EngageDataSource = Me.m_Stage.IntSecondaryNumFloors

            Me.lbPrimaryBuildingSize.EngageDataSource = Me.m_Stage.SPCInputLabels1
            Me.lbPrimaryNumFloors.EngageDataSource = Me.m_Stage.SPCInputLabels2
            Me.lbSecondaryBuildingSize.EngageDataSource = Me.m_Stage.SPCInputLabels3
            Me.lbSecondaryNumFloors.EngageDataSource = Me.m_Stage.SPCInputLabels4

            Me.lbPrimaryBuildingSizeUnits.EngageDataSource = Me.m_Stage.StrPrimaryBuildingSizeUnits
            Me.lbSecondaryBuildingSizeUnits.EngageDataSource = Me.m_Stage.StrSecondaryBuildingSizeUnits

            Me.lbPrimaryNumFloorsUnits.EngageDataSource = Me.m_Stage.SPCInputLabels5
            Me.lbSecondaryNumFloorsUnits.EngageDataSource = Me.m_Stage.SPCInputLabels6
            ' Passing False resumes layout without forcing an immediate layout pass.
            Me.ResumeLayout(False)

        End If
    End Sub

    Public Overrides Function ToString() As String
        Return "Building Specifications"
    End Function

    Public Overrides ReadOnly Property PreviousActivity() As EngageAPI.UserControls.Activity
        Get
            Return Activity.DoStartup
        End Get
    End Property

    Public Overrides ReadOnly Property NextActivity() As EngageAPI.UserControls.Activity
        Get
            ' Reading this property clears the dirty flag, so only the first read after a change
            ' yields DoLoadPrototype; for example, two reads in a row give DoLoadPrototype and
            ' then DoBuildingSeasons.
            If Me.m_Stage.StageDataDirty Then
                Me.m_Stage.StageDataDirty = False
                Return Activity.DoLoadPrototype
            End If
            Return Activity.DoBuildingSeasons
        End Get
    End Property
End Class
