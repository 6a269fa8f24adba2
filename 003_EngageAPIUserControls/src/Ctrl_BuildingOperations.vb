' Provides the building operations page: for three seasons it binds a group box, four labels, and
' an opening-time and a closing-time combo box for each of Monday to Sunday plus Holiday to lists
' held by the project's BuildingOperations stage. It also binds a building shell combo to the
' stage's shell list. All editable state lives in the stage, and the control keeps only a
' reference to it and a season count. Binding happens only in the project constructor, with stage
' change processing suspended for the whole binding pass. The copy-hours button takes a snapshot
' of the open and close selections for the selected shell, writes them into every other shell, and
' then reselects the original shell.
Imports EngageAPI.Data
Imports EngageAPI.Stages

Partial Public Class Ctrl_BuildingOperations
    Inherits EngageAPI.UserControls.Ctrl_RootStage

    ''' <summary>
    ''' True only when the parameterless constructor built the control; in that case m_Stage stays
    ''' Nothing and no control is bound.
    ''' </summary>
    Dim m_IsDesigner As Boolean
    ''' <summary>
    ''' Set once in the project constructor and used by every binding and by the copy-hours handler,
    ''' so those handlers need the project constructor to have run.
    ''' </summary>
    Dim m_Stage As BuildingOperations
    ''' <summary>
    ''' Taken from IntNumSeasons.Value through CInt, which rounds any fractional value to the
    ''' nearest whole number, with halves going to the even one, so 2.5 gives 2.
    ''' </summary>
    Dim m_NumSeasons As Integer

    ' Default constructer OK

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The designer path skips all stage access, so the form can be drawn without a project.
        m_IsDesigner = True
    End Sub

    ''' <summary>
    ''' Project is only read here: its Operations stage becomes the source for every binding that
    ''' follows.
    ''' </summary>
    Public Sub New(ByRef Project As BuildingProject)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Marks a runtime instance, so the Load handler's early return does not apply.
        m_IsDesigner = False

        ' Reference Stage object in this Project
        m_Stage = Project.Operations

        ' Store reference to Building Stage in Root Object:
        m_BuildingStage = m_Stage

        ' suspend layout:
        Me.SuspendLayout()

        ' Runs before SuspendChangeProcessing and before any binding, so the controls below are
        ' attached to the stage's data only after it is loaded.
        m_Stage.LoadDataSource()

        ' Stage changes should not cause "Dirty" flag during initialization.
        m_Stage.SuspendChangeProcessing()

        ' Get Number of Seasons for display.
        m_NumSeasons = CInt(m_Stage.IntNumSeasons.Value)

        ' bind season label
        grpFirSeason.EngageDataSource = m_Stage.RayStrGroupSeason(BuildingOperations.Seasons.SeasonI)
        ' Each season block follows the same pattern: the group box, season name, dates, and the
        ' static "opens at" and "closes at" labels are all indexed by that season's Seasons value.
        LabelSeason1.EngageDataSource = m_Stage.RayStrLabelSeason(BuildingOperations.Seasons.SeasonI)
        ' The dates label binds to the same Seasons index as the group box above it, so the
        ' season's name and dates stay paired in one group.
        LabelDates1.EngageDataSource = m_Stage.RayStrLabelDates(BuildingOperations.Seasons.SeasonI)
        ' The opens and closes captions come from per-season arrays too, so each group carries its
        ' own caption objects.
        LabelOpens1.EngageDataSource = m_Stage.RayStaticLabelOpensAt(BuildingOperations.Seasons.SeasonI)
        LabelCloses1.EngageDataSource = m_Stage.RayStaticLabelClosesAt(BuildingOperations.Seasons.SeasonI)

        ' combo box assignments: Opens
        ' basic
        Me.cbOpensMon1.EngageDataSource = m_Stage.RayListOpenSeason(BuildingOperations.Seasons.SeasonI, BuildingOperations.Days.Monday)
        ' The opens combos follow the Days order Monday to Sunday and then Holiday, and each one
        ' maps to one (season, day) cell of RayListOpenSeason.
        Me.cbOpensTue1.EngageDataSource = m_Stage.RayListOpenSeason(BuildingOperations.Seasons.SeasonI, BuildingOperations.Days.Tuesday)
        Me.cbOpensWed1.EngageDataSource = m_Stage.RayListOpenSeason(BuildingOperations.Seasons.SeasonI, BuildingOperations.Days.Wednesday)
        Me.cbOpensThu1.EngageDataSource = m_Stage.RayListOpenSeason(BuildingOperations.Seasons.SeasonI, BuildingOperations.Days.Thursday)
        Me.cbOpensFri1.EngageDataSource = m_Stage.RayListOpenSeason(BuildingOperations.Seasons.SeasonI, BuildingOperations.Days.Friday)
        Me.cbOpensSat1.EngageDataSource = m_Stage.RayListOpenSeason(BuildingOperations.Seasons.SeasonI, BuildingOperations.Days.Saturday)
        Me.cbOpensSun1.EngageDataSource = m_Stage.RayListOpenSeason(BuildingOperations.Seasons.SeasonI, BuildingOperations.Days.Sunday)
        Me.cbOpensHol1.EngageDataSource = m_Stage.RayListOpenSeason(BuildingOperations.Seasons.SeasonI, BuildingOperations.Days.Holiday)

        ' Closes
        Me.cbClosesMon1.EngageDataSource = m_Stage.RayListCloseSeason(BuildingOperations.Seasons.SeasonI, BuildingOperations.Days.Monday)
        ' The closes combos mirror the opens combos one-for-one, so for any season and day the
        ' open and close lists share the same index pair.
        Me.cbClosesTue1.EngageDataSource = m_Stage.RayListCloseSeason(BuildingOperations.Seasons.SeasonI, BuildingOperations.Days.Tuesday)
        Me.cbClosesWed1.EngageDataSource = m_Stage.RayListCloseSeason(BuildingOperations.Seasons.SeasonI, BuildingOperations.Days.Wednesday)
        Me.cbClosesThu1.EngageDataSource = m_Stage.RayListCloseSeason(BuildingOperations.Seasons.SeasonI, BuildingOperations.Days.Thursday)
        Me.cbClosesFri1.EngageDataSource = m_Stage.RayListCloseSeason(BuildingOperations.Seasons.SeasonI, BuildingOperations.Days.Friday)
        Me.cbClosesSat1.EngageDataSource = m_Stage.RayListCloseSeason(BuildingOperations.Seasons.SeasonI, BuildingOperations.Days.Saturday)
        Me.cbClosesSun1.EngageDataSource = m_Stage.RayListCloseSeason(BuildingOperations.Seasons.SeasonI, BuildingOperations.Days.Sunday)
        Me.cbClosesHol1.EngageDataSource = m_Stage.RayListCloseSeason(BuildingOperations.Seasons.SeasonI, BuildingOperations.Days.Holiday)

        ' bind season label
        grpSecSeason.EngageDataSource = m_Stage.RayStrGroupSeason(BuildingOperations.Seasons.SeaonII)
        ' The second season block uses the enum member SeaonII exactly as it is spelled in
        ' BuildingOperations.Seasons.
        LabelSeason2.EngageDataSource = m_Stage.RayStrLabelSeason(BuildingOperations.Seasons.SeaonII)
        LabelDates2.EngageDataSource = m_Stage.RayStrLabelDates(BuildingOperations.Seasons.SeaonII)
        LabelOpens2.EngageDataSource = m_Stage.RayStaticLabelOpensAt(BuildingOperations.Seasons.SeaonII)
        LabelCloses2.EngageDataSource = m_Stage.RayStaticLabelClosesAt(BuildingOperations.Seasons.SeaonII)

        ' combo box assignments: Opens
        ' basic
        Me.cbOpensMon2.EngageDataSource = m_Stage.RayListOpenSeason(BuildingOperations.Seasons.SeaonII, BuildingOperations.Days.Monday)
        Me.cbOpensTue2.EngageDataSource = m_Stage.RayListOpenSeason(BuildingOperations.Seasons.SeaonII, BuildingOperations.Days.Tuesday)
        Me.cbOpensWed2.EngageDataSource = m_Stage.RayListOpenSeason(BuildingOperations.Seasons.SeaonII, BuildingOperations.Days.Wednesday)
        Me.cbOpensThu2.EngageDataSource = m_Stage.RayListOpenSeason(BuildingOperations.Seasons.SeaonII, BuildingOperations.Days.Thursday)
        Me.cbOpensFri2.EngageDataSource = m_Stage.RayListOpenSeason(BuildingOperations.Seasons.SeaonII, BuildingOperations.Days.Friday)
        Me.cbOpensSat2.EngageDataSource = m_Stage.RayListOpenSeason(BuildingOperations.Seasons.SeaonII, BuildingOperations.Days.Saturday)
        Me.cbOpensSun2.EngageDataSource = m_Stage.RayListOpenSeason(BuildingOperations.Seasons.SeaonII, BuildingOperations.Days.Sunday)
        Me.cbOpensHol2.EngageDataSource = m_Stage.RayListOpenSeason(BuildingOperations.Seasons.SeaonII, BuildingOperations.Days.Holiday)

        ' Closes
        Me.cbClosesMon2.EngageDataSource = m_Stage.RayListCloseSeason(BuildingOperations.Seasons.SeaonII, BuildingOperations.Days.Monday)
        Me.cbClosesTue2.EngageDataSource = m_Stage.RayListCloseSeason(BuildingOperations.Seasons.SeaonII, BuildingOperations.Days.Tuesday)
        Me.cbClosesWed2.EngageDataSource = m_Stage.RayListCloseSeason(BuildingOperations.Seasons.SeaonII, BuildingOperations.Days.Wednesday)
        Me.cbClosesThu2.EngageDataSource = m_Stage.RayListCloseSeason(BuildingOperations.Seasons.SeaonII, BuildingOperations.Days.Thursday)
        Me.cbClosesFri2.EngageDataSource = m_Stage.RayListCloseSeason(BuildingOperations.Seasons.SeaonII, BuildingOperations.Days.Friday)
        Me.cbClosesSat2.EngageDataSource = m_Stage.RayListCloseSeason(BuildingOperations.Seasons.SeaonII, BuildingOperations.Days.Saturday)
        Me.cbClosesSun2.EngageDataSource = m_Stage.RayListCloseSeason(BuildingOperations.Seasons.SeaonII, BuildingOperations.Days.Sunday)
        Me.cbClosesHol2.EngageDataSource = m_Stage.RayListCloseSeason(BuildingOperations.Seasons.SeaonII, BuildingOperations.Days.Holiday)

        ' bind season label
        grpTerSeason.EngageDataSource = m_Stage.RayStrGroupSeason(BuildingOperations.Seasons.SeasonIII)
        ' The third season block is identical in shape, indexed by SeasonIII.
        LabelSeason3.EngageDataSource = m_Stage.RayStrLabelSeason(BuildingOperations.Seasons.SeasonIII)
        LabelDates3.EngageDataSource = m_Stage.RayStrLabelDates(BuildingOperations.Seasons.SeasonIII)
        LabelOpens3.EngageDataSource = m_Stage.RayStaticLabelOpensAt(BuildingOperations.Seasons.SeasonIII)
        LabelCloses3.EngageDataSource = m_Stage.RayStaticLabelClosesAt(BuildingOperations.Seasons.SeasonIII)

        ' combo box assignments: Opens
        ' basic
        Me.cbOpensMon3.EngageDataSource = m_Stage.RayListOpenSeason(BuildingOperations.Seasons.SeasonIII, BuildingOperations.Days.Monday)
        Me.cbOpensTue3.EngageDataSource = m_Stage.RayListOpenSeason(BuildingOperations.Seasons.SeasonIII, BuildingOperations.Days.Tuesday)
        Me.cbOpensWed3.EngageDataSource = m_Stage.RayListOpenSeason(BuildingOperations.Seasons.SeasonIII, BuildingOperations.Days.Wednesday)
        Me.cbOpensThu3.EngageDataSource = m_Stage.RayListOpenSeason(BuildingOperations.Seasons.SeasonIII, BuildingOperations.Days.Thursday)
        Me.cbOpensFri3.EngageDataSource = m_Stage.RayListOpenSeason(BuildingOperations.Seasons.SeasonIII, BuildingOperations.Days.Friday)
        Me.cbOpensSat3.EngageDataSource = m_Stage.RayListOpenSeason(BuildingOperations.Seasons.SeasonIII, BuildingOperations.Days.Saturday)
        Me.cbOpensSun3.EngageDataSource = m_Stage.RayListOpenSeason(BuildingOperations.Seasons.SeasonIII, BuildingOperations.Days.Sunday)
        Me.cbOpensHol3.EngageDataSource = m_Stage.RayListOpenSeason(BuildingOperations.Seasons.SeasonIII, BuildingOperations.Days.Holiday)

        ' Closes
        Me.cbClosesMon3.EngageDataSource = m_Stage.RayListCloseSeason(BuildingOperations.Seasons.SeasonIII, BuildingOperations.Days.Monday)
        Me.cbClosesTue3.EngageDataSource = m_Stage.RayListCloseSeason(BuildingOperations.Seasons.SeasonIII, BuildingOperations.Days.Tuesday)
        Me.cbClosesWed3.EngageDataSource = m_Stage.RayListCloseSeason(BuildingOperations.Seasons.SeasonIII, BuildingOperations.Days.Wednesday)
        Me.cbClosesThu3.EngageDataSource = m_Stage.RayListCloseSeason(BuildingOperations.Seasons.SeasonIII, BuildingOperations.Days.Thursday)
        Me.cbClosesFri3.EngageDataSource = m_Stage.RayListCloseSeason(BuildingOperations.Seasons.SeasonIII, BuildingOperations.Days.Friday)
        Me.cbClosesSat3.EngageDataSource = m_Stage.RayListCloseSeason(BuildingOperations.Seasons.SeasonIII, BuildingOperations.Days.Saturday)
        Me.cbClosesSun3.EngageDataSource = m_Stage.RayListCloseSeason(BuildingOperations.Seasons.SeasonIII, BuildingOperations.Days.Sunday)
        Me.cbClosesHol3.EngageDataSource = m_Stage.RayListCloseSeason(BuildingOperations.Seasons.SeasonIII, BuildingOperations.Days.Holiday)

        ' The shell combo is bound after all the season lists. The copy-hours handler changes
        ' ListBuildingShell.SelectedItem to move between shells.
        Me.cbBuildingShellComponent.EngageDataSource = m_Stage.ListBuildingShell

        ' Re-enable Stage change processing
        m_Stage.ResumeChangeProcessing()

        ' Passing False resumes layout without forcing an immediate layout pass for the controls
        ' bound above.
        Me.ResumeLayout(False)

    End Sub

    ' load sub just checks running mode (Runtime vs Design-Time)
    Private Sub Ctrl_BuildingOperations_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.m_IsDesigner Then Return
    End Sub

    ''' <summary>
    ''' The handler reads every (season, day) open and close selection for the active shell, copies
    ''' them onto each other shell in ListBuildingShell, and finally restores the original shell
    ''' selection.
    ''' </summary>
    Private Sub ButtonCopyHours_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCopyHours.Click

        ' copies the Days/Seasons of the active Building Shell to all available Components:
        Me.SuspendLayout()

        ' temp cursor
        Me.Cursor = Cursors.WaitCursor

        ' Holds the shell that was selected when the button was pressed. It is both the source of
        ' the copied hours and the selection restored at the end.
        Dim rayTempBuildingShell As DataValues

        ' save current Building Shell
        rayTempBuildingShell = m_Stage.ListBuildingShell.SelectedItem

        ' save Day/Season of Selected Building Shell:

        Dim Days As BuildingOperations.Days
        Dim Seasons As BuildingOperations.Seasons
        Dim BuildingShell As DataValues

        ' Indexed directly by enum values as (Seasons, Days). ReDim (3, 8) gives indices 0 to 3
        ' and 0 to 8, so the loops index within range only while every Seasons value lies in 0 to
        ' 3 and every Days value in 0 to 8.
        Dim rayBuildingOpensActiveShell(,) As DataValues
        Dim rayBuildingClosesActiveShell(,) As DataValues

        ' size and dim *this* variable:
        ReDim rayBuildingOpensActiveShell(3, 8)
        ReDim rayBuildingClosesActiveShell(3, 8)

        ' Enum.GetValues walks every member of each enum, not only the three seasons shown on the
        ' form, so every member gets a slot in the snapshot.
        For Each Seasons In [Enum].GetValues(GetType(BuildingOperations.Seasons))
            For Each Days In [Enum].GetValues(GetType(BuildingOperations.Days))
                ' store the building open and close variable for this day and season for every building on the list.
                rayBuildingOpensActiveShell(Seasons, Days) = New DataValues(m_Stage.RayListOpenSeason(Seasons, Days).SelectedItem)
                rayBuildingClosesActiveShell(Seasons, Days) = New DataValues(m_Stage.RayListCloseSeason(Seasons, Days).SelectedItem)
            Next Days
        Next Seasons

        ' loop through each BuildingShell choice and set the value of those variables to the one stored.
        For Each BuildingShell In m_Stage.ListBuildingShell
            ' Shells are matched by iValue, so the active shell and any other shell with the same
            ' iValue are skipped and keep their own hours.
            If BuildingShell.iValue <> rayTempBuildingShell.iValue Then
                ' The shell is selected before the writes, so every assignment in the nested loops
                ' happens while that shell is the selected one.
                m_Stage.ListBuildingShell.SelectedItem = BuildingShell
                For Each Seasons In [Enum].GetValues(GetType(BuildingOperations.Seasons))
                    For Each Days In [Enum].GetValues(GetType(BuildingOperations.Days))
                        ' set the building open and close variable for this day and season for every building on the list.
                        m_Stage.RayListOpenSeason(Seasons, Days).SuspendChangeNotification()
                        m_Stage.RayListOpenSeason(Seasons, Days).SelectedItem = rayBuildingOpensActiveShell(Seasons, Days)
                        m_Stage.RayListOpenSeason(Seasons, Days).ResumeChangeNotification()

                        ' Close times are written the same way, using the snapshot entry with the
                        ' same (season, day) index.
                        m_Stage.RayListCloseSeason(Seasons, Days).SuspendChangeNotification()
                        m_Stage.RayListCloseSeason(Seasons, Days).SelectedItem = rayBuildingClosesActiveShell(Seasons, Days)
                        m_Stage.RayListCloseSeason(Seasons, Days).ResumeChangeNotification()
                    Next Days
                Next Seasons
            End If
        Next BuildingShell

        ' seems to get reset
        m_Stage.ListBuildingShell.SelectedItem = rayTempBuildingShell

        ' set the cursor back to the default
        Me.Cursor = Cursors.Default

        ' Resume Layout
        Me.ResumeLayout()

    End Sub

    ' returns source page object name for Activity Guide
    Public Overrides Function ToString() As String
        ' The text is a fixed string, so it does not depend on project data.
        Return "Building Operations"
    End Function

    ''' <summary>
    ''' Both activity overrides return constants, so this page's place in the activity order is the
    ''' same for every project: after DoBuildingSeasons and before DoBuildingMeasureSelect.
    ''' </summary>
    Public Overrides ReadOnly Property PreviousActivity() As Activity
        Get
            Return Activity.DoBuildingSeasons
        End Get
    End Property

    Public Overrides ReadOnly Property NextActivity() As Activity
        Get
            Return Activity.DoBuildingMeasureSelect
        End Get
    End Property

End Class
