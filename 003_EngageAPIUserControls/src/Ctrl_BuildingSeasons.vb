' Shows and edits a building project's season settings. The running-instance constructor takes the
' project's Seasons stage and binds each group box, label, spinner, combo box, text box and date
' picker to a matching value on that stage, with layout and stage change processing suspended
' while it does so. A button opens the observed-holidays editor for the same project in a modal
' dialog. The activity properties place this step after building specs and before building
' operations.
Imports System.ComponentModel

Imports EngageAPI.Collections
Imports EngageAPI.Common
Imports EngageAPI.Data

Public Class Ctrl_BuildingSeasons
    Inherits Ctrl_RootStage

    ' Constructors ##################################################################################
    ''' <summary>Creates the IDE instance of the control</summary>
    Public Sub New()
        'Call base Class Constructor
        MyBase.New()
        'Required for Windows ControlsDesigner
        InitializeComponent()

        ' m_Stage, m_Appearance and m_BuildingProject stay Nothing on this path, so only the other
        ' constructor prepares the control for the holiday button handler.
        m_IsDesigner = True
    End Sub

    ''' <summary>Creates the documentation instance of the control and binds it to a data source</summary>
    ''' <param name="Project">Datasource for control</param>
    Public Sub New(ByRef Project As BuildingProject, ByVal Appearance As IAppearance)
        'Call base Class Constructor
        MyBase.New()

        'Required for Windows ControlsDesigner
        InitializeComponent()

        ' Setup control for a running instance
        m_BuildingProject = Project
        m_IsDesigner = False
        m_Stage = Project.Seasons
        ' The base-class field m_BuildingStage points at the same stage object, so base and
        ' derived code work on one stage.
        m_BuildingStage = m_Stage
        m_Appearance = Appearance
        ' Layout is held while dozens of controls are bound, then resumed once at the end.
        Me.SuspendLayout()
        'NOTE the order of the following operations could be important
        m_Stage.SuspendChangeProcessing()
        m_Stage.LoadDataSource()

        grpFirSeason.EngageDataSource = m_Stage.LabelFirSeason
        lbSecSeasonNumDatePeriods.EngageDataSource = m_Stage.LabelSecSeasonNumDatePeriods
        grpSecSeason.EngageDataSource = m_Stage.LabelSecSeason
        grpTerSeason.EngageDataSource = m_Stage.LabelTerSeason

        lbSecSeasonPeriod1Thru.EngageDataSource = m_Stage.LabelSecSeasonPeriod1Thru
        lbSecSeasonPeriod2Thru.EngageDataSource = m_Stage.LabelSecSeasonPeriod2Thru
        lbSecSeasonPeriod3Thru.EngageDataSource = m_Stage.LabelSecSeasonPeriod3Thru
        lbTerSeasonPeriod3Thru.EngageDataSource = m_Stage.LabelTerSeasonPeriod3Thru
        lbTerSeasonPeriod2Thru.EngageDataSource = m_Stage.LabelTerSeasonPeriod2Thru
        lbTerSeasonPeriod1Thru.EngageDataSource = m_Stage.LabelTerSeasonPeriod1Thru
        lbTerSeasonNumDatePeriods.EngageDataSource = m_Stage.LabelTerSeasonNumDatePeriods

        lbSecSeasonPeriod1.EngageDataSource = m_Stage.LabelSecSeasonPeriod1
        lbTerSeasonPeriod1.EngageDataSource = m_Stage.LabelTerSeasonPeriod1
        lbSecSeasonPeriod2.EngageDataSource = m_Stage.LabelSecSeasonPeriod2
        lbTerSeasonPeriod2.EngageDataSource = m_Stage.LabelTerSeasonPeriod2
        lbSecSeasonPeriod3.EngageDataSource = m_Stage.LabelSecSeasonPeriod3
        lbTerSeasonPeriod3.EngageDataSource = m_Stage.LabelTerSeasonPeriod3

        cbSeasonality.EngageDataSource = m_Stage.ListSeasonality
        ' This overload also takes bounds, so the number of seasons can only be 1 to 3, matching
        ' the first, second and third season groups.
        sbNumSeasons.EngageDataSource(m_Stage.IntNumSeasons, 1, 3)

        tbLabelFirSeason.EngageDataSource = m_Stage.StrLabelFirSeason
        tbLabelSecSeason.EngageDataSource = m_Stage.StrLabelSecSeason

        ' Date periods per season are likewise limited to 1 to 3, matching the three start/stop
        ' picker pairs below.
        sbNumSecSeasonDatePeriods.EngageDataSource(m_Stage.IntNumSecSeasonDatePeriods, 1, 3)

        DateTimeSecSeasonStart1.EngageDataSource = m_Stage.DateTimeSecSeasonsStart1
        DateTimeSecSeasonStop1.EngageDataSource = m_Stage.DateTimeSecSeasonsStop1
        DateTimeSecSeasonStart2.EngageDataSource = m_Stage.DateTimeSecSeasonsStart2
        DateTimeSecSeasonStop2.EngageDataSource = m_Stage.DateTimeSecSeasonsStop2
        DateTimeSecSeasonStart3.EngageDataSource = m_Stage.DateTimeSecSeasonsStart3
        DateTimeSecSeasonStop3.EngageDataSource = m_Stage.DateTimeSecSeasonsStop3

        tbLabelTerSeason.EngageDataSource = m_Stage.StrLabelTerSeason

        ' The third season uses the same 1 to 3 limit for its three start/stop pairs.
        sbTerSeasonNumDatePeriods.EngageDataSource(m_Stage.IntNumTerSeasonDatePeriods, 1, 3)

        DateTimeTerSeasonStart1.EngageDataSource = m_Stage.DateTimeTerSeasonsStart1
        DateTimeTerSeasonStop1.EngageDataSource = m_Stage.DateTimeTerSeasonsStop1
        DateTimeTerSeasonStart2.EngageDataSource = m_Stage.DateTimeTerSeasonsStart2
        DateTimeTerSeasonStop2.EngageDataSource = m_Stage.DateTimeTerSeasonsStop2
        DateTimeTerSeasonStart3.EngageDataSource = m_Stage.DateTimeTerSeasonsStart3
        DateTimeTerSeasonStop3.EngageDataSource = m_Stage.DateTimeTerSeasonsStop3

        ' Must stay after every binding above; moving it earlier lets the stage process changes
        ' mid-binding.
        m_Stage.ResumeChangeProcessing()

        ' Passing False lets pending layout wait for the next normal pass instead of forcing one
        ' here.
        Me.ResumeLayout(False)

    End Sub

    Private Sub ButtonObservedHolidays_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonObservedHolidays.Click
        ' The holiday editor receives the whole building project, not only the seasons stage.
        Dim Holidays As New Ctrl_BuildingSeasons_Holidays(m_BuildingProject)
        Dim dlgRootDialog As Form_RootDialog = New Form_RootDialog(Holidays)
        m_Appearance.ApplyFormColors(dlgRootDialog)
        dlgRootDialog.AutoSize = True
        dlgRootDialog.AutoSizeMode = Windows.Forms.AutoSizeMode.GrowAndShrink
        dlgRootDialog.ButtonDelete.Hide()
        ' ShowDialog blocks until the dialog closes, and a modally shown form is not disposed on
        ' close, so the dialog and its hosted control are disposed explicitly afterwards.
        dlgRootDialog.ShowDialog()
        dlgRootDialog.Dispose()
        Holidays.Dispose()
    End Sub

    ' Public stuff ##################################################################################
    ''' <summary>Returns a short string identifying the Activity this control represents</summary>
    Public Overrides Function ToString() As String
        ' Fixed title for this step.
        Return "Building Seasons"
    End Function

    ' Public properties ##################################################################################

    Public Overrides ReadOnly Property PreviousActivity() As EngageAPI.UserControls.Activity
        Get
            ' Navigation goes back to the building specs step.
            Return Activity.DoBuildingSpecs
        End Get
    End Property

    Public Overrides ReadOnly Property NextActivity() As EngageAPI.UserControls.Activity
        Get
            ' Navigation goes on to the building operations step.
            Return Activity.DoBuildingOps
        End Get
    End Property

    ' Private member data ###########################################################################
    Private m_IsDesigner As Boolean
    ''' <summary>
    ''' Holds the project's Seasons stage with its specific type, which exposes the bindable values
    ''' used in the constructor.
    ''' </summary>
    Private m_Stage As EngageAPI.Stages.BuildingSeasons
    Private m_Appearance As IAppearance
    Private m_BuildingProject As BuildingProject

End Class
