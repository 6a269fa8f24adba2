' Hosts the specification panel for the building measure currently selected in the MeasureSpecs
' stage's measure list. The constructor binds the project's data and stage, loads the stage's data
' source, marks it dirty, and then builds the matching measure sub-control into PanelMeasure.
' StageDataValid requires both stage validation, which reports problems in message boxes, and the
' hosted measure's own check. The activity properties place this step between measure selection
' and measure analysis.
Imports EngageAPI.BaseStages
Imports EngageAPI.Measures
Imports EngageAPI.Stages
Imports EngageAPI.Data
Imports EngageAPI.Base.Interop
Imports EngageAPI.Constants

Public Class Ctrl_BuildingMeasureSpecs
    Inherits Ctrl_RootStage
    Private m_IsDesigner As Boolean
    Private m_ProjectData As D2LSPC_ProjectData
    Private m_Stage As BuildingMeasureSpecs
    Protected m_Appearance As IAppearance
    ''' <summary>
    ''' The measure control now docked in PanelMeasure, or Nothing when the selected code has no
    ''' matching control.
    ''' </summary>
    Protected m_ActiveMeasure As Ctrl_RootMeasure

#Region "Contructors"
    Public Sub New()
        InitializeComponent()
        m_IsDesigner = True
        m_Appearance = Nothing
    End Sub
    ''' <summary>
    ''' Project and its MeasureSpecs must be set, and the measure list must have a selected item,
    ''' because LoadActiveMeasure reads SelectedItem without checking it.
    ''' </summary>
    Public Sub New(ByRef Project As BuildingProject, ByRef Appearance As IAppearance)


        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        m_IsDesigner = False
        m_Appearance = Appearance

        m_ProjectData = Project.ProjectData
        m_Stage = Project.MeasureSpecs
        ' The base class validates m_BuildingStage, so it must refer to this same stage object.
        m_BuildingStage = m_Stage
        ' The data source is loaded before LoadActiveMeasure reads the list selection.
        m_Stage.LoadDataSource()

        m_ActiveMeasure = Nothing
        m_Stage.StageDataDirty = True
        LoadActiveMeasure(Project)
    End Sub
#End Region

#Region "Control Handlers"

    Private Sub Ctrl_BuildingMeasureSpecs_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If m_IsDesigner = False Then
        End If
    End Sub
#End Region


    ''' <summary>
    ''' Swaps the panel's content for the selected measure code. For example, 518 builds
    ''' Ctrl_HVS_HEAirAC with the appearance and project. An unlisted code such as 999 leaves the
    ''' panel empty, so StageDataValid stays False.
    ''' </summary>
    Protected Overridable Sub LoadActiveMeasure(ByRef Project As BuildingProject)
        ' get the currently acive Mtype
        If m_ActiveMeasure IsNot Nothing Then
            ' Removing the old control first keeps at most one measure control in the panel.
            PanelMeasure.Controls.Remove(m_ActiveMeasure)
            m_ActiveMeasure = Nothing
        End If

        ' Codes without a dedicated control share the generic Ctrl_RootMeasureNS.
        Select Case m_Stage.ListMeasure.SelectedItem.iValue
            Case Is = 512
                m_ActiveMeasure = New Ctrl_BDE_CoolRoof(Project)
            Case Is = 513
                m_ActiveMeasure = New Ctrl_BDE_RoofCeilingInsulation()
            Case Is = 505
                m_ActiveMeasure = New Ctrl_GDL_LSHGCWindows()
            Case Is = 506, 507, 510
                m_ActiveMeasure = New Ctrl_RootMeasureNS
            Case Is = 516
                m_ActiveMeasure = New Ctrl_HVC_HEChillers(Project)
            Case Is = 516
                m_ActiveMeasure = New Ctrl_HVC_HEChillersVSD(Project)
            Case Is = 521
                m_ActiveMeasure = New Ctrl_HVM_AirSideEcon()
            Case Is = 525
                m_ActiveMeasure = New Ctrl_HVM_VSDTowerFans()
            Case Is = 527
                m_ActiveMeasure = New Ctrl_HVM_VAVRetrofit()
            Case Is = 515, 522, 526, 529, 530, 533, 534
                m_ActiveMeasure = New Ctrl_RootMeasureNS
            Case Is = 523
                m_ActiveMeasure = New Ctrl_RootMeasureNS
            Case Is = 518
                m_ActiveMeasure = New Ctrl_HVS_HEAirAC(m_Appearance, Project)
            Case Is = 520
                m_ActiveMeasure = New Ctrl_HVS_HEAirHP(m_Appearance, Project)
            Case Is = 528
                m_ActiveMeasure = New Ctrl_HVS_HEWSHP(m_Appearance, Project)
            Case Is = 501, 503, 2, 3, 4, 12
                m_ActiveMeasure = New Ctrl_RootMeasureNS
            Case Else
                m_ActiveMeasure = Nothing
        End Select
        If m_ActiveMeasure IsNot Nothing Then
            ' Fill docking makes the measure control take up the whole panel.
            m_ActiveMeasure.Dock = DockStyle.Fill
            PanelMeasure.Controls.Add(m_ActiveMeasure)
        End If
    End Sub
    Public Overrides Function ToString() As String
        Return "Building Measure Specification"
    End Function

#Region "Properties"
    Public Overrides ReadOnly Property StageDataValid() As Boolean
        Get
            ' OrElse stops at the first failure. ValidBS, with its possible message box, runs only
            ' when a stage exists, and the measure check runs only after the stage validates.
            If m_BuildingStage Is Nothing OrElse _
               Not ValidBS() OrElse _
               m_ActiveMeasure Is Nothing OrElse _
               Not m_ActiveMeasure.MeasureDataValid Then Return False
            Return True
        End Get
    End Property
    ''' <summary>
    ''' Turns any exception from Validate into False after a message box. Data validation errors are
    ''' titled "Input Error" and all others "Unhandled Exception".
    ''' </summary>
    Protected Function ValidBS() As Boolean
        Try
            m_BuildingStage.Validate()

        Catch ex As DataValidationException
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Input Error")
            Return False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Unhandled Exception")
            Return False
        End Try
        Return True
    End Function

    Public Overrides ReadOnly Property PreviousActivity() As EngageAPI.UserControls.Activity
        Get
            Return Activity.DoBuildingMeasureSelect
        End Get
    End Property
    Public Overrides ReadOnly Property NextActivity() As EngageAPI.UserControls.Activity
        Get
            Return Activity.DoBuildingMeasureAnalysis
        End Get
    End Property
#End Region
End Class
