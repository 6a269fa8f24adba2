' Runs a step-by-step wizard for one Engage measure: building specifications, seasons, operations,
' measure specs, then results. Each step is one Ctrl_RootStage control placed in pnlContainer. The
' m_Activity field drives the flow. LoadData picks the first step from whether the EngageMeasure
' row already holds ProjectData. LoadActivity builds the control for the current step, and some
' steps advance m_Activity there. SaveData stores whatever the current step edited. Every
' navigation handler except Help saves first, then asks the active control for its next or
' previous activity and reloads. DoFormDisplay must run first to set the IDs, and
' m_BuildingProject is shared by every step's control.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports Microsoft.VisualBasic.Compatibility
Imports System.Exception
Imports Microsoft.VisualBasic.Devices
Imports EngageAPI.UserControls
Public Class frmEngageMeasureContainer
    Implements IAppearance

	''' <summary>
	''' Set by DoFormDisplay; iCurMeasureID keys every database lookup and the measure-type mapping
	''' in this form.
	''' </summary>
	Dim iCurProjID As Short
	Dim iCurSponID As Short
	Dim iCurSiteID As Short
	Dim iCurMeasureID As Short

    ''' <summary>
    ''' Current wizard step, chosen by LoadData and then moved by LoadActivity and the navigation
    ''' handlers; SaveData and LoadActivity both branch on it.
    ''' </summary>
    Private m_Activity As Activity = Activity.NONE
    ''' <summary>
    ''' Step control now shown; LoadActivity disposes it and builds a replacement on every reload.
    ''' </summary>
    Private m_ActiveControl As Ctrl_RootStage = Nothing

    ''' <summary>
    ''' One project object shared by every step control, so edits made on one step carry into the
    ''' next.
    ''' </summary>
    Private m_BuildingProject As EngageAPI.BuildingProject
    ''' <summary>
    ''' Measure name from the Measure table; it also names the project directory and file.
    ''' </summary>
    Private m_ProjectName As String
    Private m_AppDir As String = sEngageDir

    Private sTitle As String
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        m_BuildingProject = New EngageAPI.BuildingProject(ProgramVersion, m_AppDir, ProjectPath)
        m_BuildingProject.UtilityID = GlobalVars.iDefaultUtility
    End Sub
    ''' <summary>
    ''' Maps the database measure type to the EngageAPI measure ID. Both HVAC and HVAC VSD map to
    ''' the same savings-estimate ID. Any unlisted type returns 0.
    ''' </summary>
    Public ReadOnly Property EngageMeasureID() As EngageAPI.Measures.MeasureID

        Get
            ' Queried afresh on each read, and LoadActivity reads this property several times.
            Dim measureType As GlobalVars.MeasureType = DatabaseFuncs.LookupMeasureType(iCurMeasureID)

            Select Case measureType

                Case GlobalVars.MeasureType.TYPE_LOW_SHGC_WINDOWS_ENGAGE

                    Return EngageAPI.Measures.MeasureID.LOW_SHGC_WINDOWS_ENGAGE

                Case GlobalVars.MeasureType.TYPE_HVAC_ENGAGE, GlobalVars.MeasureType.TYPE_HVAC_VSD_ENGAGE

                    Return EngageAPI.Measures.MeasureID.HVAC_SAVINGS_ESTIMATE_ENGAGE

                Case GlobalVars.MeasureType.TYPE_ECONO_CYCLE_ENGAGE

                    Return EngageAPI.Measures.MeasureID.ECONO_CYCLE_RETROFIT_ENGAGE

                Case GlobalVars.MeasureType.TYPE_COOLING_TOWER_VSD_ENGAGE

                    Return EngageAPI.Measures.MeasureID.COOLING_TOWER_VSD_ENGAGE

                Case GlobalVars.MeasureType.TYPE_VAV_RETROFIT_ENGAGE
                    Return EngageAPI.Measures.MeasureID.VAV_RETROFIT_ENGAGE
                Case GlobalVars.MeasureType.TYPE_HVAC_SPLIT_HP_ENGAGE
                    Return EngageAPI.Measures.MeasureID.HVAC_SPLIT_HP_RETROFIT_ENGAGE
                Case GlobalVars.MeasureType.TYPE_HVAC_SPLIT_AC_ENGAGE
                    Return EngageAPI.Measures.MeasureID.HVAC_SPLIT_AC_REPLACEMENT_ENGAGE
                Case GlobalVars.MeasureType.TYPE_HVAC_SPLIT_WSHP_ENGAGE
                    Return EngageAPI.Measures.MeasureID.WATER_SOURCE_HEAT_PUMP_ENGAGE
                Case GlobalVars.MeasureType.TYPE_COOLROOF_ENGAGE
                    Return EngageAPI.Measures.MeasureID.COOL_ROOF_ENGAGE
                Case Else
                    Return 0

            End Select

        End Get

    End Property

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)


        Const WM_SYSCOMMAND As Integer = &H112
        Const SC_CLOSE As Integer = &HF060

        ' Catches the window-close system command, from the title-bar X or the system menu. The
        ' low four bits of WParam are masked off before comparing with SC_CLOSE. If
        ' HandleQueryUnload returns False the message is dropped, so the form stays open.
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32() And &HFFF0) = SC_CLOSE Then
            If Not HandleQueryUnload(Me) Then
                Exit Sub
            End If
        End If


        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' Fills the site and measure labels and picks the starting step. Empty ProjectData starts at
    ''' building specifications; existing data starts at measure specifications, which reloads the
    ''' saved project. A missing row also starts at building specifications.
    ''' </summary>
    Private Sub LoadData()

		Dim tmpRS As ADODB.Recordset
		Dim sTemp As String

		lblSiteName.Text = LookupStringField("Name", "Site", "ID=" & iCurSiteID, "", Nothing)
		m_ProjectName = LookupStringField("Name", "Measure", "ID=" & iCurMeasureID, "", Nothing)
		lblMeasureName.Text = m_ProjectName

		tmpRS = WorkingDatabase.Execute("SELECT ProjectData FROM EngageMeasure WHERE ID=" & iCurMeasureID)
		If Not tmpRS.EOF Then
			' A null field converts to an empty string here, so it counts as no project data.
			sTemp = tmpRS.Fields(0).Value.ToString
			If sTemp = "" Then
				m_Activity = Activity.BUILDING_SPECIFICATIONS 'must be first in order
			Else
				m_Activity = Activity.MEASURE_SPECIFICATIONS
			End If
			tmpRS.Close()
		Else
			m_Activity = Activity.BUILDING_SPECIFICATIONS
			tmpRS.Close()
		End If
	End Sub

    ''' <summary>
    ''' Stores what the current step edited. BUILDING_SPECIFICATIONS and END_OF_SCREEN_MEASURE store
    ''' nothing in the Select. The project parameter is used for some steps, while the measure-spec
    ''' steps save m_BuildingProject directly.
    ''' </summary>
    Private Sub SaveData(ByRef project As EngageAPI.BuildingProject)

        Select Case m_Activity

            Case Activity.MEASURE_SPECIFICATIONS

                WriteProjectToFile(m_ProjectName)

            Case Activity.BUILDING_SPECIFICATIONS

            Case Activity.SPC_BUILDING_SPECIFICATIONS

                SaveBuildingSpecifications(project.Specifications)

            Case Activity.BUILDING_DESCRIPTION

                ' The description step drops the stored prototype before saving specifications,
                ' since LoadActivity has just regenerated it.
                DeletePrototype()
                SaveBuildingSpecifications(project.Specifications)

            Case Activity.BUILDING_SEASONS

                SaveBuildingSeasons(project.Seasons)

            Case Activity.BUILDING_OPERATIONS

                ' The label is added and the panel repainted before the save, so the message shows
                ' during the blocking call.
                lblStatus.Text = "Please wait while we save the shells..."
                pnlContainer.Controls.Add(lblStatus)
                pnlContainer.Controls.Item("lblStatus").BringToFront()
                pnlContainer.Update()

                SaveBuildingOperations(project.Operations)

                pnlContainer.Controls.Remove(lblStatus)
            Case Activity.BUILDING_MEASURE
                SaveEngageMeasure(project)
            Case Activity.BUILDING_MEASURE_SPECS
                SaveEngageMeasureProject(m_BuildingProject)
            Case Activity.BUILDING_MEASURE_ANALYSIS
                SaveEngageMeasureProject(m_BuildingProject)
            Case Activity.END_OF_SCREEN_MEASURE

        End Select

        ' Relies on the numeric order of the Activity enum. Steps at or after BUILDING_DESCRIPTION
        ' also rewrite the project file and store it through SaveEngageProjectFile.
        If m_Activity >= Activity.BUILDING_DESCRIPTION Then

            m_BuildingProject.WriteProjectFile()
            SaveEngageProjectFile(m_BuildingProject)
        End If
    End Sub

	Public Sub ApplyFormColors(ByVal ctrl As Control) Implements IAppearance.ApplyFormColors

		Utils2.SetFormColors(ctrl)

	End Sub

	''' <summary>
	''' Registers or unregisters a control tree with ScaleLayout1. When enabling, children that have
	''' no children of their own are skipped, so only containers are enabled. Disabling visits every
	''' descendant.
	''' </summary>
	Private Sub EnableScaleRecursive(ByVal ctrl As Control, ByVal enabled As Boolean)

		ScaleLayout1.SetEnabled(ctrl, enabled)
		ScaleLayout1.SetScaleMode(ctrl, -1)

		For Each child As Control In ctrl.Controls
			If enabled AndAlso child.Controls.Count <= 0 Then
				'don't set children of user controls
			Else
				EnableScaleRecursive(child, enabled)
			End If
		Next
	End Sub

	Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)

		Dim measureType As GlobalVars.MeasureType
		bModifiedInit = True
		iCurProjID = iProjID
		iCurSponID = iSponID
		iCurSiteID = iSiteID
		iCurMeasureID = iMeasID
        iCurCalcMeasure = iMeasID
        SPCMeasureID = iMeasID

        m_BuildingProject.ActiveMeasureID = EngageMeasureID

        measureType = DatabaseFuncs.LookupMeasureType(iCurMeasureID)
        sTitle = DatabaseFuncs.MeasureTypeIDToStr(measureType)

		' The header is provisional; LoadActivity overwrites it for most steps.
		Utils.SetFormHeader(Me, sTitle, "Sheet 1 of 5")
		Me.BackColor = FormBackColor(iDefaultUtility)

		LoadData()

		LoadActivity()

		bModifiedInit = False
		Me.Visible = True
		Me.Refresh()
	End Sub

	''' <summary>
	''' Tears down the shown step and builds the control for m_Activity. MEASURE_SPECIFICATIONS and
	''' BUILDING_SPECIFICATIONS both advance to SPC_BUILDING_SPECIFICATIONS. BUILDING_DESCRIPTION
	''' advances to BUILDING_SEASONS. If CreateProjectDirectory fails, no control is set, the
	''' ToString at the end throws, and the Catch leaves only Back enabled.
	''' </summary>
	Private Sub LoadActivity()

		Try
			bModified = True
			Me.Cursor = Cursors.WaitCursor

			ScaleLayout1.BeginInit()

			' Scaling is turned off on the old controls before the panel is cleared, so
			' ScaleLayout1 stops tracking them.
			For Each ctrl As Control In pnlContainer.Controls
				EnableScaleRecursive(ctrl, False)
			Next
			pnlContainer.Controls.Clear()

			If Not (m_ActiveControl Is Nothing) Then m_ActiveControl.Dispose()
			m_ActiveControl = Nothing
			lblEquipDescp.Text = ""

			Select Case m_Activity

				Case Activity.MEASURE_SPECIFICATIONS

					SpcNavBar1.FinishEnabled = False
					SpcNavBar1.NextEnabled = True
					lblStatus.Text = "Please wait while the building project is loaded..."
					Utils.SetFormHeader(Me, sTitle, "Sheet 1 of 4")
					pnlContainer.Controls.Add(lblStatus)
					pnlContainer.Update()

					If EngageMeasureFuncs.CreateProjectDirectory(m_ProjectName) Then
						' SaveData runs while m_Activity is still MEASURE_SPECIFICATIONS, so the
						' project is written to file before InitBuildingProject reloads it.
						SaveData(m_BuildingProject)
						Me.Update()
						m_BuildingProject.InitBuildingProject(m_ProjectName)

						m_Activity = Activity.SPC_BUILDING_SPECIFICATIONS
						m_ActiveControl = New SPCBuildingSpecifications(m_BuildingProject, EngageMeasureID)
					End If

					pnlContainer.Controls.Remove(lblStatus)

				Case Activity.BUILDING_SPECIFICATIONS

					SpcNavBar1.FinishEnabled = False
					SpcNavBar1.NextEnabled = True
					lblStatus.Text = "Please wait while the building project is initialized..."
					Utils.SetFormHeader(Me, sTitle, "Sheet 1 of 4")
					pnlContainer.Controls.Add(lblStatus)
					pnlContainer.Update()

					If EngageMeasureFuncs.CreateProjectDirectory(m_ProjectName) Then
						m_BuildingProject.InitBuildingProject(m_ProjectName)
						m_Activity = Activity.SPC_BUILDING_SPECIFICATIONS
						m_ActiveControl = New SPCBuildingSpecifications(m_BuildingProject, EngageMeasureID)
						pnlContainer.Controls.Remove(lblStatus)
					End If

				Case Activity.SPC_BUILDING_SPECIFICATIONS

					SpcNavBar1.FinishEnabled = False
					SpcNavBar1.NextEnabled = True
					Utils.SetFormHeader(Me, sTitle, "Sheet 1 of 4")
					m_ActiveControl = New SPCBuildingSpecifications(m_BuildingProject, EngageMeasureID)

				Case Activity.BUILDING_DESCRIPTION

					SpcNavBar1.FinishEnabled = False
					SpcNavBar1.NextEnabled = True
					lblStatus.Text = "Please wait while the building description is generated..."
					Utils.SetFormHeader(Me, sTitle, "Sheet 2 of 4")
					pnlContainer.Controls.Add(lblStatus)
					pnlContainer.Update()

					' The current project file is written before the prototype is loaded. The
					' result is then saved under the BUILDING_DESCRIPTION branch of SaveData.
					m_BuildingProject.WriteProjectFile()
					m_BuildingProject.LoadBuildingPrototype()
					SaveData(m_BuildingProject)
					pnlContainer.Controls.Remove(lblStatus)

					m_Activity = Activity.BUILDING_SEASONS
					m_ActiveControl = New SPCBuildingSeasons(m_BuildingProject, Me)

				Case Activity.BUILDING_SEASONS

					SpcNavBar1.FinishEnabled = False
					SpcNavBar1.NextEnabled = True
					lblStatus.Text = "Please wait while the building seasons are generated..."
					Utils.SetFormHeader(Me, sTitle, "Sheet 2 of 4")
					m_ActiveControl = New SPCBuildingSeasons(m_BuildingProject, Me)

				Case Activity.BUILDING_OPERATIONS

					SpcNavBar1.FinishEnabled = False
					SpcNavBar1.NextEnabled = True
					lblStatus.Text = "Please wait while the building operations are generated..."
					Utils.SetFormHeader(Me, sTitle, "Sheet 3 of 4")
					m_ActiveControl = New SPCBuildingOperations(m_BuildingProject)
				Case Activity.BUILDING_MEASURE
					SpcNavBar1.FinishEnabled = False
					SpcNavBar1.NextEnabled = True
					lblStatus.Text = "Please wait while the measure is loaded..."
					Utils.SetFormHeader(Me, sTitle, "Sheet 4 of 4")
					m_ActiveControl = New SPCBuildingMeasureSpecs(m_BuildingProject, EngageMeasureID, Me)
				Case Activity.BUILDING_MEASURE_SPECS
					SpcNavBar1.FinishEnabled = False
					' All navigation is disabled before the analysis. Finish and Back are turned
					' back on once the results control is built.
					SpcNavBar1.NextEnabled = False
					SpcNavBar1.BackEnabled = False
					lblStatus.Text = "Please wait while the measure analysis is performed..."
					pnlContainer.Controls.Add(lblStatus)
					pnlContainer.Update()

					pnlContainer.Controls.Remove(lblStatus)
					m_BuildingProject.WriteProjectFile()

					' The form's color, set in DoFormDisplay, is passed to the project as an RGB
					' integer. The project file is written both before and after the analysis
					' call.
					m_BuildingProject.BackColor = RGB(BackColor.R, BackColor.G, BackColor.B)
					EngageAPI.Base.API.PerformMeasureAnalysis(m_BuildingProject.ProjectData)
					m_BuildingProject.WriteProjectFile()
					SpcNavBar1.FinishEnabled = True
					SpcNavBar1.BackEnabled = True
					SpcNavBar1.NextEnabled = False
					m_ActiveControl = New SPCBuildingResults(m_BuildingProject)

				Case Activity.BUILDING_MEASURE_ANALYSIS
					SpcNavBar1.FinishEnabled = True
					SpcNavBar1.NextEnabled = False
					m_ActiveControl = New SPCBuildingResults(m_BuildingProject)

				Case Activity.END_OF_SCREEN_MEASURE
					Me.m_ActiveControl = New SPCBuildingResults(Me.m_BuildingProject)
					' This step shows results and ends the measure at once through FormStack.
					FormStack.EndMeasure(Me, iCurMeasureID)
				Case Else
					Me.Close()

			End Select

			lblEquipDescp.Text = m_ActiveControl.ToString

			Utils2.SetFormColors(m_ActiveControl)

			' Layout is held while the control is colored, scaled and docked, then resumed after
			' EndInit, so it is laid out once at its final size.
			m_ActiveControl.SuspendLayout()
			EnableScaleRecursive(m_ActiveControl, True)
			m_ActiveControl.Dock = DockStyle.Fill
			pnlContainer.Controls.Add(m_ActiveControl)
			ScaleLayout1.EndInit()
			m_ActiveControl.ResumeLayout(True)
			Exit Sub

		Catch ex As Exception

			' Any failure while building a step shows the message and leaves only Back enabled.
			' The Finally restores the cursor on every path, including the early Exit Sub.
			MsgBox(ex.Message)
			SpcNavBar1.FinishEnabled = False
			SpcNavBar1.NextEnabled = False
			SpcNavBar1.BackEnabled = True

			Exit Sub

		Finally
			Me.Cursor = Cursors.Default
		End Try

	End Sub

	Private Sub frmEngageMeasureContainer_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		Utils.PositionForm(Me, False)
	End Sub

	Private Sub frmEngageMeasureContainer_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
		Utils.SavePosition(Me, False)
	End Sub

	Private Sub frmEngageMeasureContainer_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Utils2.SetFormColors(Me)
		Utils.PositionForm(Me, False)
		FormStack.SetToolTips(Me)

	End Sub

	''' <summary>
	''' Back button. It saves first. On the first step it leaves the wizard through
	''' FormStack.ExitMeasure and stays if that returns False. Preliminary and application levels
	''' reopen frmMeasureData1; install and one-year levels do nothing more. From the results step
	''' it returns to BUILDING_MEASURE; otherwise the control chooses the previous step.
	''' </summary>
	Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.BackClicked

		Me.Cursor = Cursors.WaitCursor
		SaveData(m_BuildingProject)

		Select Case m_Activity
			Case Activity.SPC_BUILDING_SPECIFICATIONS
				Utils.SavePosition(Me, False)
				' The cursor is reset before ExitMeasure, because this branch exits without
				' reaching the reset at the end.
				Me.Cursor = Cursors.Default
				If FormStack.ExitMeasure(Me) = False Then
					Exit Sub
				End If

				FormStack.GotoPrevPage(Me)
				Select Case iSubmitLevel
					Case SubmittalLevel.SUBMIT_PRELIM
						frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
					Case SubmittalLevel.SUBMIT_APP
						frmMeasureData1.DefInstance.DoFormDisplayID(iCurMeasureID)
					Case SubmittalLevel.SUBMIT_INSTALL

                    Case SubmittalLevel.SUBMIT_1YEAR

                End Select
                Exit Sub
            Case Activity.BUILDING_MEASURE_SPECS
                m_Activity = Activity.BUILDING_MEASURE
            Case Else
                m_Activity = m_ActiveControl.PreviousActivity
        End Select

		LoadActivity()

		Me.Cursor = Cursors.Default

	End Sub

	''' <summary>
	''' Saves the current step, then copies the working database out through CopyFromWorkingDB.
	''' </summary>
	Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.SaveClicked
		SaveData(m_BuildingProject)
		CopyFromWorkingDB(Nothing)
	End Sub

	Private Sub cmdMainPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.HomeClicked

		SaveData(m_BuildingProject)
		Utils.SavePosition(Me, False)
		FormStack.GotoMainPage(Me)

	End Sub

	Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.HelpClicked
        Utils.HandleHelpButton(Me, "")

    End Sub

    ''' <summary>
    ''' Finish button. It is blocked until CheckRequired passes, then saves, copies the working
    ''' database and ends the measure.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.FinishClicked
        If CheckRequired(Me) = False Then Exit Sub
        Me.Cursor = Cursors.WaitCursor

        SaveData(m_BuildingProject)
        CopyFromWorkingDB(Nothing)

        Utils.SavePosition(Me, False)
		FormStack.EndMeasure(Me, iCurMeasureID)
		Me.Cursor = Cursors.Default
	End Sub

	''' <summary>
	''' Next button. The save happens before the StageDataValid check, so data is stored even when
	''' the step refuses to advance and stays on screen.
	''' </summary>
	Private Sub cmdNextPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.NextClicked

		If CheckRequired(Me) = False Then Exit Sub

		Me.Cursor = Cursors.WaitCursor
		SaveData(m_BuildingProject)

		If m_ActiveControl.StageDataValid Then
			m_Activity = m_ActiveControl.NextActivity
			LoadActivity()
        End If

		Me.Cursor = Cursors.Default
	End Sub
End Class
