' Edits the peak-lighting adjustment line items for one measure, showing either the existing side
' (column 0) or the proposed side (column 1) of each item, as chosen by DoFormDisplay.
' DoFormDisplay stores the IDs and the side, and LoadData fills CurInfo rows 1 to 20 from the
' working database; only rows whose LightingType is not -1 get a grid row and a line-item entry.
' Picking a line item copies its values into the controls while bLoading is set. Standard fixtures
' are chosen through a chain of combo boxes, each reload narrowing the next by the IDs already
' picked. Custom fixtures use free-text boxes and mark the lamp type with 999. SaveData writes
' every row back, puts the summed cost on the Measure record and flags missing fields, and each
' navigation button calls it before leaving.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility

Friend Class frmPeakLighting2
	Inherits System.Windows.Forms.Form
	''''''''''''''''''''''''''''''''''''''''''''''''''''''
	'
	'  This module is used for the ADJUSTMENTS for Peak
	'  Lighting measures
	'
	''''''''''''''''''''''''''''''''''''''''''''''''''''''

#Region "Upgrade Support "
	''' <summary>
	''' Cached shared instance handed out by DefInstance, so callers all reach the same form until
	''' it is disposed.
	''' </summary>
	Private Shared m_vb6FormDefInstance As frmPeakLighting2
	''' <summary>
	''' True only while DefInstance is running the constructor.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Creates the form on first use, and again whenever the cached one has been disposed, so a
	''' closed form is never returned.
	''' </summary>
	Public Shared Property DefInstance() As frmPeakLighting2
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmPeakLighting2()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmPeakLighting2)
			' Replaces the cached instance; assigning Nothing makes the next Get build a fresh
			' form.
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region

	'Internal variables..
	Private iCurProjID As Short
	Private iCurSponID As Short
	''' <summary>
	''' Measure whose line items LoadData and SaveData read and write, and whose Measure.Cost row
	''' receives the summed total.
	''' </summary>
	Private iCurMeasureID As Short

	''' <summary>
	''' Indices 1 to 20 hold the line items, numbered like the line-item list and grid rows;
	''' LoadData never fills element 0.
	''' </summary>
	Private CurInfo(20) As PeakLightingInfo 'List of all data on this form

	''' <summary>
	''' Line number of the item being edited; the text-box handlers refuse to touch CurInfo when it
	''' is 0 or less.
	''' </summary>
	Private iCurItem As Short 'Current line item
	''' <summary>
	''' 0 for the existing side, 1 for the proposed side; it indexes every per-side array of
	''' PeakLightingInfo used here.
	''' </summary>
	Private iExisting As Short 'Current column

	''' <summary>
	''' IDs picked so far in the standard-fixture chain; each Reload*Box query filters on the ones
	''' above its own level.
	''' </summary>
	Private iCurLampType As Short
	Private iCurTubeLength As Short
	Private iCurBallastType As Short
	Private iCurLampsPerFix As Short
	Private iCurWattsPerLamp As Short
	''' <summary>
	''' Re-entrancy guard: setting gridSummary.Col inside the cell handlers raises EnterCell and
	''' LeaveCell again, and this flag makes those nested calls do nothing.
	''' </summary>
	Private bGridClicked As Boolean

	''' <summary>
	''' Set while cmbLineItem_SelectedIndexChanged fills the controls, so the combo handlers it
	''' triggers do not write the displayed IDs back over the stored ones.
	''' </summary>
	Private bLoading As Boolean

	''' <summary>
	''' Last fixture type seen, so bModified is set only on a real change and not when the same
	''' index is reselected.
	''' </summary>
	Private iFixType As Short
	Private Const FT_STANDARD As Short = 0
	Private Const FT_CUSTOM As Short = 1

	''' <summary>
	''' CheckGeneration fails a combination whose highest Generation in PeakLightingTable is below
	''' this value.
	''' </summary>
	Private Const MIN_GENERATION As Short = 2 'Minimum generation for replacement fixtures

	'Standard lamp type saved while a custom fixture is selected
	Private iSavedLampType As Short

	''''''''''''''''''''''''''''''''''''''''''''''''''''''
	Private Sub cmbFixType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbFixType.SelectedIndexChanged
		' Compares with the remembered type, so reselecting the current entry does not mark the
		' data modified.
		If iFixType <> cmbFixType.SelectedIndex Then
            iFixType = cmbFixType.SelectedIndex
            GlobalVars.bModified = True
		End If
		Select Case cmbFixType.SelectedIndex
			Case FT_STANDARD 'Choosing standard fixtures
				' Returning to standard restores the lamp type ID saved when custom was chosen,
				' replacing the 999 marker; skipped while loading because the stored value is
				' already the right one.
				If Not bLoading Then
					CurInfo(iCurItem).LampType(iExisting) = iSavedLampType
				End If
				cmbLampType.Visible = True
				cmbLength.Visible = True
				cmbBallastType.Visible = True
				cmbLampsPerFix.Visible = True
				cmbWattsPerLamp.Visible = True
				txtLampType.Visible = False
				txtLength.Visible = False
				txtBallastType.Visible = False
				txtLampsPerFix.Visible = False
				txtWattsPerLamp.Visible = False
				lblWattsPerFix.ReadOnly = False
				' Grey background for the standard layout; the custom layout uses white with a
				' sunken border.
				lblWattsPerFix.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
				lblWattsPerFix.BorderStyle = System.Windows.Forms.BorderStyle.None
			Case FT_CUSTOM 'Choosing custom fixtures
				' Saves the real ID only when the row is not already custom, so choosing custom
				' twice never saves 999 as the lamp type to restore. Example: lamp type 3 is saved
				' as 3, the row becomes 999, and going back to standard restores 3.
				If CurInfo(iCurItem).LampType(iExisting) <> 999 Then
					iSavedLampType = CurInfo(iCurItem).LampType(iExisting)
				End If
				' 999 marks the row as custom; cmbLineItem_SelectedIndexChanged and DisplayRow
				' both branch on this value.
				CurInfo(iCurItem).LampType(iExisting) = 999
				cmbLampType.Visible = False
				cmbLength.Visible = False
				cmbBallastType.Visible = False
				cmbLampsPerFix.Visible = False
				cmbWattsPerLamp.Visible = False
				txtLampType.Visible = True
				txtLength.Visible = True
				txtBallastType.Visible = True
				txtLampsPerFix.Visible = True
				txtWattsPerLamp.Visible = True
				lblWattsPerFix.ReadOnly = False
				lblWattsPerFix.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
				lblWattsPerFix.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		End Select
		' Lets the visibility changes paint before the controls are reloaded.
		System.Windows.Forms.Application.DoEvents()

		If Not bLoading Then
			' After a user change, re-runs the line-item load so the controls for the new mode
			' show this item's values, then redraws its grid row, using the line number as the row
			' index.
			cmbLineItem_SelectedIndexChanged(cmbLineItem, New System.EventArgs())
			DisplayRow(CShort(cmbLineItem.Text))
		End If
	End Sub

	''' <summary>
	''' First link of the standard-fixture chain: maps the chosen description to its ID, stores it
	''' unless loading, shows it in grid column 3 and rebuilds the length list for that lamp type.
	''' </summary>
	Private Sub cmbLampType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbLampType.SelectedIndexChanged
        GlobalVars.bModified = True
		' LookupPeakLightingID turns the displayed description into the ID stored in CurInfo and
		' used by the reload queries.
		iCurLampType = DatabaseFuncs.LookupPeakLightingID(cmbLampType.Text, "LampTypeID")
		If Not bLoading Then
			CurInfo(iCurItem).LampType(iExisting) = iCurLampType
		End If
		gridSummary.set_TextMatrix(iCurItem, 3, cmbLampType.Text)
		' The reload may auto-select or re-raise the next handler, so one change runs down through
		' ballast, lamps per fixture and watts per lamp.
		ReloadLengthBox()
	End Sub

	''' <summary>
	''' Second link: stores the tube length ID, fills grid column 4 and narrows the ballast list to
	''' the current lamp type and length.
	''' </summary>
	Private Sub cmbLength_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbLength.SelectedIndexChanged
        GlobalVars.bModified = True
		iCurTubeLength = DatabaseFuncs.LookupPeakLightingID(cmbLength.Text, "TubeLengthID")
		If Not bLoading Then
			CurInfo(iCurItem).LampLength(iExisting) = iCurTubeLength
		End If
		gridSummary.set_TextMatrix(iCurItem, 4, cmbLength.Text)
		ReloadBallastBox()
	End Sub

	''' <summary>
	''' Third link: stores the ballast ID, fills grid column 5 and narrows the lamps-per-fixture
	''' list.
	''' </summary>
	Private Sub cmbBallastType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbBallastType.SelectedIndexChanged
        GlobalVars.bModified = True
		iCurBallastType = DatabaseFuncs.LookupPeakLightingID(cmbBallastType.Text, "BallastTypeID")
		If Not bLoading Then
			CurInfo(iCurItem).BallastType(iExisting) = iCurBallastType
		End If
		gridSummary.set_TextMatrix(iCurItem, 5, cmbBallastType.Text)
		ReloadLampsPerBox()
	End Sub

	''' <summary>
	''' Fourth link: stores the lamps-per-fixture ID, fills grid column 6 and narrows the
	''' watts-per-lamp list.
	''' </summary>
	Private Sub cmbLampsPerFix_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbLampsPerFix.SelectedIndexChanged
        GlobalVars.bModified = True
		iCurLampsPerFix = DatabaseFuncs.LookupPeakLightingID(cmbLampsPerFix.Text, "LampsPerFixID")
		If Not bLoading Then
			CurInfo(iCurItem).LampsPerFix(iExisting) = iCurLampsPerFix
		End If
		gridSummary.set_TextMatrix(iCurItem, 6, cmbLampsPerFix.Text)
		ReloadWattsPerBox()
	End Sub

	''' <summary>
	''' Last link of the chain: stores the watts-per-lamp ID, derives watts per fixture from all
	''' five IDs, and on later project years rejects combinations that CheckGeneration fails.
	''' </summary>
	Private Sub cmbWattsPerLamp_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbWattsPerLamp.SelectedIndexChanged
		Dim iLampType As Short
        Dim iTubeLen As Short
        Dim iBallast As Short
        Dim iLampsPer As Short
        Dim iWattsPer As Short
        Dim sTemp As String
        GlobalVars.bModified = True
		iCurWattsPerLamp = DatabaseFuncs.LookupPeakLightingID(cmbWattsPerLamp.Text, "WattsPerLampID")
		If Not bLoading Then
			CurInfo(iCurItem).WattsPerLamp(iExisting) = iCurWattsPerLamp
		End If

		'See if we can determine watts/fixture
		iLampType = CurInfo(iCurItem).LampType(iExisting)
		' The IDs come from CurInfo rather than the iCur fields, so while loading the item's
		' stored values drive the lookup.
		iTubeLen = CurInfo(iCurItem).LampLength(iExisting)
		iBallast = CurInfo(iCurItem).BallastType(iExisting)
		iLampsPer = CurInfo(iCurItem).LampsPerFix(iExisting)
		iWattsPer = CurInfo(iCurItem).WattsPerLamp(iExisting)
		' WattsPerFix is recomputed from the table even during loading, so a stored value is
		' replaced by the looked-up one whenever this handler runs.
		CurInfo(iCurItem).WattsPerFix(iExisting) = DatabaseFuncs.LookupWattsPerFix(iLampType, iTubeLen, iBallast, iLampsPer, iWattsPer)

		gridSummary.set_TextMatrix(iCurItem, 7, cmbWattsPerLamp.Text)
		gridSummary.set_TextMatrix(iCurItem, 8, Utils.SafeCStr(CurInfo(iCurItem).WattsPerFix(iExisting)))
		' Setting this text raises lblWattsPerFix_TextChanged, which parses it back into CurInfo
		' and grid column 8.
		lblWattsPerFix.Text = Utils.SafeCStr(CurInfo(iCurItem).WattsPerFix(iExisting))

		'In 01 allow replacement fixtures only if generation>min or user had selected existing fixture directly
		If GlobalVars.iProjectYear > 2001 Then
			' On failure the user is warned and the deepest level that has both a chosen ID and
			' more than one option is cleared, so they can pick again.
			If Not CheckGeneration(iLampType, iTubeLen, iBallast, iLampsPer, iWattsPer) Then
				sTemp = "The selected equipment is not eligible for replacement equipment in the CALRENEX program."
				MsgBox(sTemp, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "CALRENEX")
				' Walks up from watts per lamp: a level is cleared only if its ID is set, its list
				' offers a real choice, and the level below is unset or has a single fixed option.
				' Example: if watts per lamp has one item and lamps per fixture has three, lamps
				' per fixture is cleared. Clearing re-raises that level's handler.
				If iWattsPer > 0 And cmbWattsPerLamp.Items.Count > 1 Then
					cmbWattsPerLamp.SelectedIndex = -1
				ElseIf iLampsPer > 0 And cmbLampsPerFix.Items.Count > 1 And (iWattsPer = 0 Or cmbWattsPerLamp.Items.Count = 1) Then 
					cmbLampsPerFix.SelectedIndex = -1
				ElseIf iBallast > 0 And cmbBallastType.Items.Count > 1 And (iLampsPer = 0 Or cmbLampsPerFix.Items.Count = 1) Then 
					cmbBallastType.SelectedIndex = -1
				ElseIf iTubeLen > 0 And cmbLength.Items.Count > 1 And (iBallast = 0 Or cmbBallastType.Items.Count = 1) Then 
					cmbLength.SelectedIndex = -1
				ElseIf iLampType > 0 And cmbLampType.Items.Count > 1 And (iTubeLen = 0 Or cmbLength.Items.Count = 1) Then 
					cmbLampType.SelectedIndex = -1
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Loads the chosen line item into the controls for the current side, then selects and scrolls
	''' to its grid row.
	''' </summary>
	Private Sub cmbLineItem_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbLineItem.SelectedIndexChanged
		Dim sTemp As String

		' Both flags stay set for the whole load and are cleared at the end, so the handlers
		' triggered by filling controls know a load is under way.
		GlobalVars.bModifiedInit = True
		bLoading = True
		iCurItem = CShort(Utils.SafeCInt(CStr(cmbLineItem.Text)))

		' Only valid line numbers index CurInfo; otherwise only the grid selection below runs.
		If iCurItem > 0 And iCurItem <= 20 Then
			txtNumFix.Text = CStr(CurInfo(iCurItem).NumFixtures(iExisting))
			txtOpHours.Text = CStr(CurInfo(iCurItem).OpHours(iExisting))
			lblOpHoursP.Text = CStr(CurInfo(iCurItem).OpHours(iExisting))

			' A zero cost shows an empty box instead of a formatted zero.
			txtTotalCost.Text = CStr(IIf(Utils.SafeCInt(CurInfo(iCurItem).TotalCost) = 0, "", VB6.Format(CurInfo(iCurItem).TotalCost, "$#,###.00")))

			'If it is the proposed system then determine if control type was selected, if so display proper entry textbox
			If iExisting = 1 Then
				' Proposed side only: control index 1 means occupancy sensor, 2 other control, 0
				' none.
				If CurInfo(iCurItem).HasOccupancySensor = True Then
					cmbControlType.SelectedIndex = 1
					txtControlCost.Text = CStr(IIf(Utils.SafeCInt(CurInfo(iCurItem).ControlCost) = 0, "", VB6.Format(CurInfo(iCurItem).ControlCost, "$#,###.00")))
				ElseIf CurInfo(iCurItem).HasOtherControl = True Then 
					cmbControlType.SelectedIndex = 2
					txtControlCost.Text = CStr(IIf(Utils.SafeCInt(CurInfo(iCurItem).ControlCost) = 0, "", VB6.Format(CurInfo(iCurItem).ControlCost, "$#,###.00")))
				Else
					cmbControlType.SelectedIndex = 0
					txtControlCost.Text = ""
				End If

				' Called directly because assigning an unchanged SelectedIndex raises no event,
				' and the op-hours and control-cost state must still match this item.
				cmbControlType_SelectedIndexChanged(cmbControlType, New System.EventArgs())

			End If

			' Three cases: a positive non-999 lamp type is a standard fixture, 999 is custom, and
			' anything else means no fixture yet, so every combo is cleared.
			If CurInfo(iCurItem).LampType(iExisting) > 0 And CurInfo(iCurItem).LampType(iExisting) <> 999 Then
				' Because bLoading is set, the fixture-type handler neither restores a saved lamp
				' type nor reloads the item again.
				cmbFixType.SelectedIndex = FT_STANDARD
				Utils.SelMatchingItem(cmbLampType, DatabaseFuncs.LookupPeakLightingDesc(CurInfo(iCurItem).LampType(iExisting), "LampTypeID"))
				If CurInfo(iCurItem).LampLength(iExisting) > 0 Then
					' Selecting the lamp type above already reran the chain, which may have
					' auto-selected a single option, so each later level is selected only when the
					' stored description differs from what is shown.
					sTemp = DatabaseFuncs.LookupPeakLightingDesc(CurInfo(iCurItem).LampLength(iExisting), "TubeLengthID")
					If sTemp <> cmbLength.Text Then 
						Utils.SelMatchingItem(cmbLength, sTemp)
					End If
				Else
					cmbLength.SelectedIndex = -1
				End If
				If CurInfo(iCurItem).BallastType(iExisting) > 0 Then
					sTemp = DatabaseFuncs.LookupPeakLightingDesc(CurInfo(iCurItem).BallastType(iExisting), "BallastTypeID")
					If sTemp <> cmbBallastType.Text Then 
						Utils.SelMatchingItem(cmbBallastType, sTemp)
					End If
				Else
					cmbBallastType.SelectedIndex = -1
				End If
				If CurInfo(iCurItem).LampsPerFix(iExisting) > 0 Then
					sTemp = DatabaseFuncs.LookupPeakLightingDesc(CurInfo(iCurItem).LampsPerFix(iExisting), "LampsPerFixID")
					If sTemp <> cmbLampsPerFix.Text Then 
						Utils.SelMatchingItem(cmbLampsPerFix, sTemp)
					End If
				Else
					cmbLampsPerFix.SelectedIndex = -1
				End If
				If CurInfo(iCurItem).WattsPerLamp(iExisting) > 0 Then
					sTemp = DatabaseFuncs.LookupPeakLightingDesc(CurInfo(iCurItem).WattsPerLamp(iExisting), "WattsPerLampID")
					If sTemp <> cmbWattsPerLamp.Text Then 
						Utils.SelMatchingItem(cmbWattsPerLamp, sTemp)
					End If
				Else
					cmbWattsPerLamp.SelectedIndex = -1
				End If
			ElseIf CurInfo(iCurItem).LampType(iExisting) = 999 Then 
				' Custom rows fill the text boxes; their TextChanged handlers find the values
				' equal to CurInfo and leave them unchanged.
				cmbFixType.SelectedIndex = FT_CUSTOM
				txtLampType.Text = CurInfo(iCurItem).CustomLampType(iExisting)
				txtLength.Text = CurInfo(iCurItem).CustomLampLength(iExisting)
				txtBallastType.Text = CurInfo(iCurItem).CustomBallastType(iExisting)
				txtLampsPerFix.Text = CurInfo(iCurItem).CustomLampsPerFix(iExisting)
				txtWattsPerLamp.Text = VB6.Format(CurInfo(iCurItem).CustomWattsPerLamp(iExisting))
				lblWattsPerFix.Text = VB6.Format(CurInfo(iCurItem).WattsPerFix(iExisting))
			Else
				cmbFixType.SelectedIndex = FT_STANDARD
				cmbLampType.SelectedIndex = -1
				cmbLength.SelectedIndex = -1
				cmbBallastType.SelectedIndex = -1
				cmbLampsPerFix.SelectedIndex = -1
				cmbWattsPerLamp.SelectedIndex = -1
			End If
		End If

		' List position n maps to grid row n + 1, because DoFormDisplay adds list entries and grid
		' rows in the same loop.
		gridSummary.Row = cmbLineItem.SelectedIndex + 1
		If gridSummary.get_RowIsVisible(cmbLineItem.SelectedIndex + 1) = False Then
			gridSummary.TopRow = cmbLineItem.SelectedIndex + 1
		End If

		bLoading = False
		GlobalVars.bModifiedInit = False
	End Sub

	''' <summary>
	''' Back: saves, remembers the window position, tells frmPeakLighting1 which item was being
	''' edited, then returns to the previous page.
	''' </summary>
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
		SaveData()
		Utils.SavePosition(Me, False)
		frmPeakLighting1.DefInstance.UpdateFormDisplay(iCurItem)
		FormStack.GotoPrevPage(Me)
	End Sub

	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
		Utils.HandleHelpButton(Me, "")
	End Sub

	Private Sub cmdLegend_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLegend.Click
		Dim strFilename As String = LegendFile()
		If strFilename <> "" Then
			frmHelpViewer.DefInstance.LoadFile(Utils.AddManualDirectory(strFilename, 0))
			frmHelpViewer.DefInstance.ShowPage(LegendPage())
			frmHelpViewer.DefInstance.Show()
            Utils.SetWindowAbove(Me, frmHelpViewer.DefInstance)
		End If
	End Sub

	''' <summary>
	''' Home: saves and remembers the position before jumping to the main page.
	''' </summary>
	Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
		SaveData()
		Utils.SavePosition(Me, False)

		FormStack.GotoMainPage(Me)
	End Sub

	''' <summary>
	''' Next does nothing until Utils.CheckRequired passes, then saves and returns to the previous
	''' page just as Back does.
	''' </summary>
	Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
		If Not Utils.CheckRequired(Me) Then Exit Sub

		SaveData()
		Utils.SavePosition(Me, False)

		frmPeakLighting1.DefInstance.UpdateFormDisplay(iCurItem)
		FormStack.GotoPrevPage(Me)
	End Sub

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
	End Sub

	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
		'Save data, copy database
		SaveData()
		' Copies the working database out after the save.
		DatabaseFuncs.CopyFromWorkingDB(Nothing)

		'Reload data (it refreshes everything so that changes to keys are noticed)
		LoadData()

		'Return to top of page
		cmbLineItem.SelectedIndex = 0
		' Line item 0 and grid column 3 are selected so editing starts at the first item's lamp
		' type.
		gridSummary.Col = 3
	End Sub

	''' <summary>
	''' Entry point from the calling page: records the measure and side, arranges the controls for
	''' that side, loads all items, builds the grid and line list, and selects the requested item.
	''' </summary>
	Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iMeasID As Short, ByRef bProposed As Boolean, ByRef sTitle As String, ByRef sSheet As String, ByRef iCurrLineItem As Integer)

		Dim i As Short

		GlobalVars.bModifiedInit = True

		iCurProjID = iProjID
		iCurSponID = iSponID
		iCurMeasureID = iMeasID

		'Figure out who we are...
		Utils.SetFormHeader(Me, sTitle, sSheet)
		' bProposed picks which per-side column every array access on this form uses.
		iExisting = IIf(bProposed, 1, 0)

		'No second page of data for existing...
		If iExisting = 0 Then
			' The existing side edits hours directly and hides cost and control inputs; the
			' proposed side shows hours as a label and shows cost and control-type inputs.
			txtOpHours.Visible = True
			lblOpHoursP.Visible = False
			lblTotalCost.Visible = False
			txtTotalCost.Visible = False
			lblControlType.Visible = False
			cmbControlType.Visible = False
			lblControlCost.Visible = False
			txtControlCost.Visible = False

		Else
			txtOpHours.Visible = False
			lblOpHoursP.Visible = True
			lblTotalCost.Visible = True
			txtTotalCost.Visible = True
			lblControlType.Visible = True
			cmbControlType.Visible = True
			lblControlCost.Visible = True
			txtControlCost.Visible = True

		End If
		' The requested item, used below to pick the initial list selection.
		iCurItem = iCurrLineItem

		'Load in current info and display
		LoadData()
		' Clears the list and keeps only the header row before the used items are added back.
		cmbLineItem.Items.Clear()
		gridSummary.Rows = 1

		' Adds a grid row and a list entry for each item whose LightingType is not -1, so unused
		' items are neither listed nor shown.
		For i = 1 To 20
			If CurInfo(i).LightingType <> - 1 Then
				gridSummary.Rows = gridSummary.Rows + 1
				gridSummary.set_TextMatrix(i, 0, CStr(i))
				cmbLineItem.Items.Add(CStr(i))
				DisplayRow(gridSummary.Rows - 1)
			End If
		Next i

		' Lamp types are reloaded after the data load so the list matches the working database.
		ReloadLampTypeBox()

		'Point to first lamp entry point
		cmbLineItem.SelectedIndex = CInt(IIf(iCurItem > cmbLineItem.Items.Count, 0, iCurItem - 1))
		' The previous line maps item n to list index n - 1, falling back to 0 when n exceeds the
		' list count. Example: item 3 of 5 gives index 2; item 7 of 5 gives index 0.
		If cmbLineItem.SelectedIndex = 0 Then
			gridSummary.Col = 3
		End If

		GlobalVars.bModifiedInit = False

		' The form is made visible before step-by-step entry runs.
		Me.Visible = True

		If GlobalVars.iEntryMode = GlobalVars.DataEntryMode.MODE_STEP Then
			' A result of 1 from ProcessStepByStep advances as if Next had been clicked.
			If InputBoxFuncs.ProcessStepByStep(Me) = 1 Then
				cmdNextPage_Click(Me, New System.EventArgs())
			End If
		End If
	End Sub

	Private Sub frmPeakLighting2_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		' Restores the saved window position each time the form is activated.
		Utils.PositionForm(Me, False)
	End Sub

	Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
		' Stores the window position whenever the form loses focus.
		Utils.SavePosition(Me, False)
	End Sub

	Private Sub frmPeakLighting2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Utils2.SetFormColors(Me)

		' Defaults to the existing side until DoFormDisplay sets the real one.
		iExisting = 0

		'Set up summary grid
		gridSummary.set_RowHeight(0, gridSummary.get_RowHeight(0) * 2)
		' Column indices set here are the ones the handlers write to: 1 control type, 2 fixture
		' count, 3 to 7 fixture parts, 8 watts per fixture, 9 hours.
		gridSummary.set_TextMatrix(0, 0, "Line Item")
		gridSummary.set_TextMatrix(0, 1, "Control Type")
		gridSummary.set_TextMatrix(0, 2, "Num Fixtures")
		gridSummary.set_TextMatrix(0, 3, "Lamp Type")
		gridSummary.set_TextMatrix(0, 4, "Tube Length")
		gridSummary.set_TextMatrix(0, 5, "Ballast Type")
		gridSummary.set_TextMatrix(0, 6, "Lamps/" & vbCrLf & "Fixture")
		gridSummary.set_TextMatrix(0, 7, "Watts/" & vbCrLf & "Lamp")
		gridSummary.set_TextMatrix(0, 8, "Watts/" & vbCrLf & "Fixture")
		gridSummary.set_TextMatrix(0, 9, "Hours of Operation")

		ReloadLampTypeBox()

		Utils.PositionForm(Me, False)
		FormStack.SetToolTips(Me)

		'The 2003 PG&E manual does not have the Standard fixture watts
		' table
		If GlobalVars.iProjectYear < 2003 Then
			' The legend button is shown only for project years at or above the threshold;
			' LegendFile returns an empty name for the earlier years.
			cmdLegend.Visible = False
		Else
			cmdLegend.Visible = True
		End If
	End Sub

	Protected Overrides Sub WndProc(ByRef m As Message)
		'The WM_SYSCOMMAND is sent to the form when the titlebar close button
		'is clicked, or any button is selected from the system menu
		Const WM_SYSCOMMAND As Integer = &H112
		' Test if the WM_SYSCOMMAND message was sent because the close button was clicked
		Const SC_CLOSE As Integer = &HF060

		' The low four bits of wParam are masked off before comparing with SC_CLOSE; returning
		' without calling the base WndProc cancels the close when HandleQueryUnload refuses.
		If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And &HFFF0) = SC_CLOSE Then
			'If we are not allowed to close, don't pass the WM_SYSCOMMAND message on
			If Not Utils.HandleQueryUnload(Me) Then Exit Sub

		End If

		MyBase.WndProc(m)
	End Sub

	''' <summary>
	''' Sets column widths for the side shown, then rebuilds all 20 items from the working database.
	''' </summary>
	Private Sub LoadData()
		Dim i As Short

		If iExisting = 0 Then
			' A zero width hides the control-type column on the existing side.
			gridSummary.set_ColWidth(1, 0)
			gridSummary.set_ColWidth(2, 725)
			gridSummary.set_ColWidth(3, 2720)
			gridSummary.set_ColWidth(4, 700)
			gridSummary.set_ColWidth(5, 1100)
			gridSummary.set_ColWidth(6, 700)
			gridSummary.set_ColWidth(7, 700)
			gridSummary.set_ColWidth(8, 700)
			gridSummary.set_ColWidth(9, 850)
		Else
			gridSummary.set_ColWidth(0, 400)
			gridSummary.set_ColWidth(1, 1000)
			gridSummary.set_ColWidth(2, 700)
			gridSummary.set_ColWidth(3, 2420)
			gridSummary.set_ColWidth(4, 650)
			gridSummary.set_ColWidth(5, 1100)
			gridSummary.set_ColWidth(6, 700)
			gridSummary.set_ColWidth(7, 700)
			gridSummary.set_ColWidth(8, 700)
			gridSummary.set_ColWidth(9, 800)
		End If

		For i = 1 To 20
			' A new object per item discards unsaved edits; SaveData must run first if they are to
			' be kept.
			CurInfo(i) = New PeakLightingInfo
			CurInfo(i).LoadFromDB(iCurMeasureID, i, GlobalVars.WorkingDatabase)
		Next i

	End Sub

	''' <summary>
	''' Writes all 20 items, stores the summed cost of the used items on the Measure record, then
	''' updates this form's missing-data flag.
	''' </summary>
	Private Sub SaveData()
		Dim rsMeasure As ADODB.Recordset
		Dim i As Short
		Dim dblTotalCost As Double

		dblTotalCost = 0

		For i = 1 To 20
			CurInfo(i).SaveToDB(iCurMeasureID, i, GlobalVars.WorkingDatabase)

			' Unused items (LightingType -1) are saved but do not add to the total.
			If CurInfo(i).LightingType <> - 1 Then dblTotalCost = dblTotalCost + CurInfo(i).TotalCost
		Next i

		rsMeasure = New ADODB.Recordset
		' Opened with a pessimistic lock so the Cost field can be updated in place.
		rsMeasure.Open("SELECT * FROM Measure WHERE ID=" & iCurMeasureID, GlobalVars.WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
		' If no Measure row has this ID, the cost is not written.
		If Not rsMeasure.EOF Then
			rsMeasure.Fields("Cost").Value = dblTotalCost
			rsMeasure.Update()
		End If
		rsMeasure.Close()
		rsMeasure = Nothing

		' A non-empty list of missing fields marks this measure as missing data for this form.
		If Utils.GetMissingFields(Me) <> "" Then
			DatabaseFuncs.SetMissingData(Me.Name, iCurMeasureID, GlobalVars.FormType.FORM_MEASURE, True)
		Else
			DatabaseFuncs.SetMissingData(Me.Name, iCurMeasureID, GlobalVars.FormType.FORM_MEASURE, False)
		End If
	End Sub

	''' <summary>
	''' Redraws one grid row from CurInfo, blanking columns 1 to 9 when the item is unused; rows
	''' outside 1 to 20 are ignored.
	''' </summary>
	Private Sub DisplayRow(ByRef iRow As Short)
		Dim i As Object

		If iRow < 1 Or iRow > 20 Then Exit Sub

		If CurInfo(iRow).LightingType > - 1 Then
			gridSummary.set_TextMatrix(iRow, 2, CStr(CurInfo(iRow).NumFixtures(iExisting)))
			gridSummary.set_TextMatrix(iRow, 8, CStr(CurInfo(iRow).WattsPerFix(iExisting)))
			gridSummary.set_TextMatrix(iRow, 9, CStr(CurInfo(iRow).OpHours(iExisting)))

			'Control type
			If iExisting = 1 Then
				' Control-type text is taken from the combo items, so the grid shows the same
				' wording as the list.
				If CurInfo(iRow).HasOccupancySensor = True Then
					gridSummary.set_TextMatrix(iRow, 1, CStr(cmbControlType.Items(1)))
				ElseIf CurInfo(iRow).HasOtherControl = True Then 
					gridSummary.set_TextMatrix(iRow, 1, CStr(cmbControlType.Items(2)))
				Else
					gridSummary.set_TextMatrix(iRow, 1, CStr(cmbControlType.Items(0)))
				End If
			End If

			' Standard rows show descriptions looked up from the stored IDs; custom rows (999)
			' show the typed text.
			If CurInfo(iRow).LampType(iExisting) <> 999 Then
				gridSummary.set_TextMatrix(iRow, 3, DatabaseFuncs.LookupPeakLightingDesc(CurInfo(iRow).LampType(iExisting), "LampTypeID"))
				gridSummary.set_TextMatrix(iRow, 4, DatabaseFuncs.LookupPeakLightingDesc(CurInfo(iRow).LampLength(iExisting), "TubeLengthID"))
				gridSummary.set_TextMatrix(iRow, 5, DatabaseFuncs.LookupPeakLightingDesc(CurInfo(iRow).BallastType(iExisting), "BallastTypeID"))
				gridSummary.set_TextMatrix(iRow, 6, DatabaseFuncs.LookupPeakLightingDesc(CurInfo(iRow).LampsPerFix(iExisting), "LampsPerFixID"))
				gridSummary.set_TextMatrix(iRow, 7, DatabaseFuncs.LookupPeakLightingDesc(CurInfo(iRow).WattsPerLamp(iExisting), "WattsPerLampID"))
			Else
				gridSummary.set_TextMatrix(iRow, 3, CurInfo(iRow).CustomLampType(iExisting))
				gridSummary.set_TextMatrix(iRow, 4, CurInfo(iRow).CustomLampLength(iExisting))
				gridSummary.set_TextMatrix(iRow, 5, CurInfo(iRow).CustomBallastType(iExisting))
				gridSummary.set_TextMatrix(iRow, 6, CurInfo(iRow).CustomLampsPerFix(iExisting))
				gridSummary.set_TextMatrix(iRow, 7, CurInfo(iRow).CustomWattsPerLamp(iExisting))
			End If
		Else
			For i = 1 To 9
				gridSummary.set_TextMatrix(iRow, CInt(i), "")
			Next i
		End If
	End Sub

	''' <summary>
	''' Lists the descriptions of every lamp type that occurs in PeakLightingTable, in ID order.
	''' </summary>
	Private Sub ReloadLampTypeBox()
		Dim rsTemp As ADODB.Recordset
		Dim sSQL As String
		sSQL = "SELECT Description FROM PeakLightingTableDefs WHERE ID IN ("
		sSQL = sSQL & "SELECT DISTINCT LampTypeID FROM PeakLightingTable) ORDER BY ID"
		rsTemp = GlobalVars.WorkingDatabase.Execute(sSQL)

		cmbLampType.Items.Clear()

		While Not rsTemp.EOF
			cmbLampType.Items.Add(rsTemp.Fields("Description").Value)
			rsTemp.MoveNext()
		End While
		rsTemp.Close()
	End Sub

	''' <summary>
	''' Lists the tube lengths that exist for the current lamp type.
	''' </summary>
	Private Sub ReloadLengthBox()
		Dim rsTemp As ADODB.Recordset
		Dim sSQL As String
		sSQL = "SELECT Description FROM PeakLightingTableDefs WHERE ID IN ("
		sSQL = sSQL & "SELECT DISTINCT TubeLengthID FROM PeakLightingTable WHERE "
		sSQL = sSQL & "LampTypeID=" & iCurLampType & ") ORDER BY ID"
		rsTemp = GlobalVars.WorkingDatabase.Execute(sSQL)

		cmbLength.Items.Clear()

		While Not rsTemp.EOF
			cmbLength.Items.Add(rsTemp.Fields("Description").Value)
			rsTemp.MoveNext()
		End While
		rsTemp.Close()

		'Select it if none other
		If cmbLength.Items.Count = 1 Then
			' A single option is selected automatically, which raises the length handler and
			' continues the chain.
			cmbLength.SelectedIndex = 0
		Else
			' With no options or several, the handler is called directly so the levels below are
			' still reloaded from the current, possibly empty, selection.
			cmbLength_SelectedIndexChanged(cmbLength, New System.EventArgs())
		End If
	End Sub

	''' <summary>
	''' Lists the ballast types that exist for the current lamp type and tube length, then continues
	''' the chain like ReloadLengthBox.
	''' </summary>
	Private Sub ReloadBallastBox()
		Dim rsTemp As ADODB.Recordset
		Dim sSQL As String
		sSQL = "SELECT Description FROM PeakLightingTableDefs WHERE ID IN ("
		sSQL = sSQL & "SELECT DISTINCT BallastTypeID FROM PeakLightingTable WHERE "
		sSQL = sSQL & "LampTypeID=" & iCurLampType & " AND "
		sSQL = sSQL & "TubeLengthID=" & iCurTubeLength
		sSQL = sSQL & ") ORDER BY ID"
		rsTemp = GlobalVars.WorkingDatabase.Execute(sSQL)

		cmbBallastType.Items.Clear()

		While Not rsTemp.EOF
			cmbBallastType.Items.Add(rsTemp.Fields("Description").Value)
			rsTemp.MoveNext()
		End While
		rsTemp.Close()

		'Select it if none other
		If cmbBallastType.Items.Count = 1 Then
			cmbBallastType.SelectedIndex = 0
		Else
			cmbBallastType_SelectedIndexChanged(cmbBallastType, New System.EventArgs())
		End If
	End Sub

	''' <summary>
	''' Lists the lamps-per-fixture values for the current lamp, length and ballast, then continues
	''' the chain.
	''' </summary>
	Private Sub ReloadLampsPerBox()
		Dim rsTemp As ADODB.Recordset
		Dim sSQL As String
		sSQL = "SELECT Description FROM PeakLightingTableDefs WHERE ID IN ("
		sSQL = sSQL & "SELECT DISTINCT LampsPerFixID FROM PeakLightingTable WHERE "
		sSQL = sSQL & "LampTypeID=" & Utils.SafeCStr(iCurLampType) & " AND "
		sSQL = sSQL & "TubeLengthID=" & Utils.SafeCStr(iCurTubeLength) & " AND "
		sSQL = sSQL & "BallastTypeID=" & Utils.SafeCStr(iCurBallastType)
		sSQL = sSQL & ") ORDER BY ID"
		rsTemp = GlobalVars.WorkingDatabase.Execute(sSQL)

		cmbLampsPerFix.Items.Clear()

		While Not rsTemp.EOF
			cmbLampsPerFix.Items.Add(rsTemp.Fields("Description").Value)
			rsTemp.MoveNext()
		End While
		rsTemp.Close()

		'Select if only one
		If cmbLampsPerFix.Items.Count = 1 Then
			cmbLampsPerFix.SelectedIndex = 0
		Else
			cmbLampsPerFix_SelectedIndexChanged(cmbLampsPerFix, New System.EventArgs())
		End If
	End Sub

	''' <summary>
	''' Lists the watts-per-lamp values for the first four chosen IDs; its handler ends the chain by
	''' computing watts per fixture.
	''' </summary>
	Private Sub ReloadWattsPerBox()
		Dim rsTemp As ADODB.Recordset
		Dim sSQL As String
		sSQL = "SELECT Description FROM PeakLightingTableDefs WHERE ID IN ("
		sSQL = sSQL & "SELECT DISTINCT WattsPerLampID FROM PeakLightingTable WHERE "
		sSQL = sSQL & "LampTypeID=" & Utils.SafeCStr(iCurLampType) & " AND "
		sSQL = sSQL & "TubeLengthID=" & Utils.SafeCStr(iCurTubeLength) & " AND "
		sSQL = sSQL & "BallastTypeID=" & Utils.SafeCStr(iCurBallastType) & " AND "
		sSQL = sSQL & "LampsPerFixID=" & Utils.SafeCStr(iCurLampsPerFix)
		sSQL = sSQL & ") ORDER BY ID"
		rsTemp = GlobalVars.WorkingDatabase.Execute(sSQL)

		cmbWattsPerLamp.Items.Clear()

		While Not rsTemp.EOF
			cmbWattsPerLamp.Items.Add(rsTemp.Fields("Description").Value)
			rsTemp.MoveNext()
		End While
		rsTemp.Close()

		'Select if only one
		If cmbWattsPerLamp.Items.Count = 1 Then
			cmbWattsPerLamp.SelectedIndex = 0
		Else
			cmbWattsPerLamp_SelectedIndexChanged(cmbWattsPerLamp, New System.EventArgs())
		End If
	End Sub

	''' <summary>
	''' Highlights columns 1 to 9 of the entered row and selects the matching line item, which loads
	''' it into the controls.
	''' </summary>
	Private Sub gridSummary_EnterCell(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gridSummary.EnterCell
		Dim i As Short
		If Not bGridClicked Then
			bGridClicked = True
			gridSummary.Redraw = False

			For i = 1 To 9
				gridSummary.Col = i
				gridSummary.CellForeColor = gridSummary.ForeColorSel
				gridSummary.CellBackColor = gridSummary.BackColorSel
			Next i

			gridSummary.Col = 1
			' Grid row r maps back to list index r - 1.
			cmbLineItem.SelectedIndex = gridSummary.Row - 1

			gridSummary.Redraw = True
			bGridClicked = False
		End If
	End Sub

	''' <summary>
	''' Restores the normal colours on columns 1 to 9 of the row being left.
	''' </summary>
	Private Sub gridSummary_LeaveCell(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gridSummary.LeaveCell
		Dim i As Short
		If Not bGridClicked Then
			bGridClicked = True
			gridSummary.Redraw = False

			For i = 1 To 9
				gridSummary.Col = i
				gridSummary.CellForeColor = gridSummary.ForeColor
				gridSummary.CellBackColor = gridSummary.BackColor
			Next i

			gridSummary.Redraw = True
			bGridClicked = False
		End If
	End Sub

	''' <summary>
	''' Stores the typed watts-per-fixture as an integer and mirrors it to grid column 8.
	''' </summary>
	Private Sub lblWattsPerFix_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblWattsPerFix.TextChanged
		' Without a valid item there is no CurInfo row to write, so the user is warned and nothing
		' is stored.
		If iCurItem <= 0 Then
			MsgBox("There has been an internal error.  It is strongly recommended that you restart the program.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "CALRENEX")
			Exit Sub
		End If

		If CurInfo(iCurItem).WattsPerFix(iExisting) <> Utils.SafeCInt(CStr(lblWattsPerFix.Text)) Then
            GlobalVars.bModified = True
			CurInfo(iCurItem).WattsPerFix(iExisting) = Utils.SafeCInt(CStr(lblWattsPerFix.Text))
		End If
		gridSummary.set_TextMatrix(iCurItem, 8, CStr(CurInfo(iCurItem).WattsPerFix(iExisting)))
	End Sub

	Private Sub lblWattsPerFix_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles lblWattsPerFix.KeyPress
		Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))

		' TBDoubleOnly sets KeyAscii to 0 to reject a key; marking the event handled then keeps it
		' out of the box.
		Utils.TBDoubleOnly(CStr(lblWattsPerFix.Text), KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub txtBallastType_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBallastType.TextChanged
		If iCurItem <= 0 Then
			MsgBox("There has been an internal error.  It is strongly recommended that you restart the program.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "CALRENEX")
			Exit Sub
		End If

		' The text is stored as typed and shown in grid column 5.
		If txtBallastType.Text <> CurInfo(iCurItem).CustomBallastType(iExisting) Then
            GlobalVars.bModified = True
			CurInfo(iCurItem).CustomBallastType(iExisting) = txtBallastType.Text
		End If
		gridSummary.set_TextMatrix(iCurItem, 5, CStr(CurInfo(iCurItem).CustomBallastType(iExisting)))
	End Sub

	Private Sub txtLampsPerFix_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLampsPerFix.TextChanged
		If iCurItem <= 0 Then
			MsgBox("There has been an internal error.  It is strongly recommended that you restart the program.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "CALRENEX")
			Exit Sub
		End If

		' Compares numerically and stores the integer back as text, so "04" and "4" count as the
		' same value and the stored form is "4".
		If Utils.SafeCInt(CStr(txtLampsPerFix.Text)) <> CDbl(CurInfo(iCurItem).CustomLampsPerFix(iExisting)) Then
            GlobalVars.bModified = True
			CurInfo(iCurItem).CustomLampsPerFix(iExisting) = CStr(Utils.SafeCInt(CStr(txtLampsPerFix.Text)))
		End If
		gridSummary.set_TextMatrix(iCurItem, 6, CurInfo(iCurItem).CustomLampsPerFix(iExisting))
	End Sub

	Private Sub txtLampsPerFix_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtLampsPerFix.KeyPress
		Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))

		Utils.TBIntegerOnly(CStr(txtLampsPerFix.Text), KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub txtLampType_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLampType.TextChanged
		If iCurItem <= 0 Then
			MsgBox("There has been an internal error.  It is strongly recommended that you restart the program.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "CALRENEX")
			Exit Sub
		End If

		If txtLampType.Text <> CurInfo(iCurItem).CustomLampType(iExisting) Then
            GlobalVars.bModified = True
			CurInfo(iCurItem).CustomLampType(iExisting) = txtLampType.Text
		End If
		gridSummary.set_TextMatrix(iCurItem, 3, CurInfo(iCurItem).CustomLampType(iExisting))
	End Sub

	Private Sub txtLength_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLength.TextChanged
		If iCurItem <= 0 Then
			MsgBox("There has been an internal error.  It is strongly recommended that you restart the program.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "CALRENEX")
			Exit Sub
		End If

		If txtLength.Text <> CurInfo(iCurItem).CustomLampLength(iExisting) Then
            GlobalVars.bModified = True
			CurInfo(iCurItem).CustomLampLength(iExisting) = txtLength.Text
		End If
		gridSummary.set_TextMatrix(iCurItem, 4, CStr(CurInfo(iCurItem).CustomLampLength(iExisting)))
	End Sub

	Private Sub txtNumFix_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNumFix.TextChanged
		If iCurItem <= 0 Then
			MsgBox("There has been an internal error.  It is strongly recommended that you restart the program.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "CALRENEX")
			Exit Sub
		End If

		' The fixture count is parsed to an integer, stored only if it changed, and shown in grid
		' column 2.
		If CurInfo(iCurItem).NumFixtures(iExisting) <> Utils.SafeCInt(CStr(txtNumFix.Text)) Then
            GlobalVars.bModified = True
			CurInfo(iCurItem).NumFixtures(iExisting) = CShort(Utils.SafeCInt(CStr(txtNumFix.Text)))
		End If
		gridSummary.set_TextMatrix(iCurItem, 2, CStr(CurInfo(iCurItem).NumFixtures(iExisting)))
	End Sub

	Private Sub txtNumFix_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtNumFix.KeyPress
		Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))

		Utils.TBIntegerOnly(CStr(txtNumFix.Text), KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub txtOpHours_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtOpHours.TextChanged
		If iCurItem <= 0 Then
			MsgBox("There has been an internal error.  It is strongly recommended that you restart the program.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "CALRENEX")
			Exit Sub
		End If

		' Hours are parsed with SafeCInt before comparing and storing; the grid shows the stored
		' value.
		If Utils.SafeCInt(CStr(txtOpHours.Text)) <> CurInfo(iCurItem).OpHours(iExisting) Then
            GlobalVars.bModified = True
			CurInfo(iCurItem).OpHours(iExisting) = Utils.SafeCInt(CStr(txtOpHours.Text))
		End If

		gridSummary.set_TextMatrix(iCurItem, 9, CStr(CurInfo(iCurItem).OpHours(iExisting)))
	End Sub

	Private Sub txtOpHours_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtOpHours.KeyPress
		Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))

		Utils.TBDoubleOnly(CStr(txtOpHours.Text), KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub txtWattsPerLamp_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtWattsPerLamp.TextChanged
		If iCurItem <= 0 Then
			MsgBox("There has been an internal error.  It is strongly recommended that you restart the program.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "CALRENEX")
			Exit Sub
		End If

		' Like the lamps-per-fixture box, but parsed as a Double, so "40.0" and "40" compare
		' equal.
		If Utils.SafeCDbl(CStr(txtWattsPerLamp.Text)) <> CDbl(CurInfo(iCurItem).CustomWattsPerLamp(iExisting)) Then
            GlobalVars.bModified = True
			CurInfo(iCurItem).CustomWattsPerLamp(iExisting) = CStr(Utils.SafeCDbl(CStr(txtWattsPerLamp.Text)))
		End If
		gridSummary.set_TextMatrix(iCurItem, 7, CStr(CurInfo(iCurItem).CustomWattsPerLamp(iExisting)))
	End Sub

	Private Sub txtWattsPerLamp_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtWattsPerLamp.KeyPress
		Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))

		Utils.TBDoubleOnly(CStr(txtWattsPerLamp.Text), KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub txtTotalCost_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalCost.Enter
		Utils.SetSelected(txtTotalCost)
	End Sub

	Private Sub txtTotalCost_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalCost.Leave
		' Leaving the box reformats the text as currency, which raises TextChanged and stores the
		' parsed value again.
		txtTotalCost.Text = VB6.Format(txtTotalCost.Text, "$#,###.00")
	End Sub

	Private Sub txtTotalCost_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTotalCost.KeyPress
		Dim KeyAscii As Short = CShort(Asc(e.KeyChar))

		Utils.TBDoubleOnly(CStr(txtTotalCost.Text), KeyAscii)
		If KeyAscii = 0 Then
			e.Handled = True
		End If
	End Sub

	Private Sub txtTotalCost_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalCost.TextChanged
        ' The data is marked modified before the item check, even when nothing is stored.
        GlobalVars.bModified = True
		Dim sTemp As Double
		If iCurItem <= 0 Then Exit Sub

		sTemp = Utils.SafeCDbl(txtTotalCost.Text)
		' The parsed number is stored as this item's total cost; SaveData sums these into
		' Measure.Cost.
		CurInfo(iCurItem).TotalCost = CDbl(Trim(CStr(sTemp)))
	End Sub

	Private Sub txtControlCost_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtControlCost.Enter
		Utils.SetSelected(txtControlCost)
	End Sub

	Private Sub txtControlCost_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtControlCost.Leave
		txtControlCost.Text = VB6.Format(txtControlCost.Text, "$#,###.00")
	End Sub

	Private Sub txtControlCost_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtControlCost.KeyPress
		Dim KeyAscii As Short = CShort(Asc(e.KeyChar))

		Utils.TBDoubleOnly(CStr(txtControlCost.Text), KeyAscii)
		If KeyAscii = 0 Then
			e.Handled = True
		End If
	End Sub

	Private Sub txtControlCost_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtControlCost.TextChanged
        GlobalVars.bModified = True
		Dim sTemp As Double
		If iCurItem <= 0 Then Exit Sub

		sTemp = Utils.SafeCDbl(txtControlCost.Text)
		' The parsed number is stored as this item's control cost.
		CurInfo(iCurItem).ControlCost = CDbl(Trim(CStr(sTemp)))
	End Sub

	''' <summary>
	''' Returns False only on the proposed side, in later project years, when the highest Generation
	''' among table rows matching the chosen IDs is below MIN_GENERATION; otherwise True.
	''' </summary>
	Private Function CheckGeneration(ByRef iLampType As Short, ByRef iTubeLen As Short, ByRef iBallast As Short, ByRef iLampsPer As Short, ByRef iWattsPer As Short) As Boolean
		Dim sSQL As String
		Dim rsTemp As ADODB.Recordset

		CheckGeneration = True

		'Only check for proposed lamps and year >2001
		If iExisting = 1 And GlobalVars.iProjectYear > 2001 Then
			sSQL = "SELECT MAX(Generation) FROM PeakLightingTable"
			' Each filter is added only for an ID already chosen, so a partial choice checks every
			' row that could complete it.
			If iLampType > 0 Then sSQL = sSQL & " WHERE LampTypeID=" & iLampType
			If iTubeLen > 0 Then sSQL = sSQL & " AND TubeLengthID=" & iTubeLen
			If iBallast > 0 Then sSQL = sSQL & " AND BallastTypeID=" & iBallast
			If iLampsPer > 0 Then sSQL = sSQL & " AND LampsPerFixID=" & iLampsPer
			If iWattsPer > 0 Then sSQL = sSQL & " AND WattsPerLampID=" & iWattsPer

			rsTemp = GlobalVars.WorkingDatabase.Execute(sSQL)

			If Not rsTemp.EOF Then
				' Example: a highest generation of 1 fails; 2 or more passes.
				If Utils.SafeCInt(rsTemp.Fields(0)) < MIN_GENERATION Then
					CheckGeneration = False
				End If
			End If
			rsTemp.Close()
		End If
	End Function

	''' <summary>
	''' Returns the legend file path relative to the manual directory, chosen by project year and,
	''' for the latest years, by the default utility; an empty name makes cmdLegend_Click do
	''' nothing.
	''' </summary>
	Private Function LegendFile() As String
		' The B Standard Fixture Watts table changes from year to year
		' Format returned is as expected by the manual command
		' See frmHelpViewer.LoadFile() for return format
		Select Case GlobalVars.iProjectYear
			Case 2001, 2002
				LegendFile = ""
			Case 2003 To 2005
				LegendFile = "B Standard Fixture Watts.pdf"
			Case Else
				Select Case GlobalVars.iDefaultUtility
					Case GlobalVars.Utility.PGE
						LegendFile = "PGE\PG&E B Standard Fixture Watts.pdf"
					Case GlobalVars.Utility.BELRAVEL
						LegendFile = "BELRAVEL\BELRAVEL B Standard Fixture Watts.pdf"
					Case GlobalVars.Utility.SDGE
						LegendFile = "SDGE\SDG&E B Standard Fixture Watts.pdf"
					Case Else
						LegendFile = "B Standard Fixture Watts.pdf"
				End Select
		End Select
	End Function

	''' <summary>
	''' Page number inside the legend file to open, chosen by project year; years not listed use the
	''' last value.
	''' </summary>
	Private Function LegendPage() As Integer
		' The B Standard Fixture Watts table changes from year to year
		Select Case GlobalVars.iProjectYear
			Case 2001
				LegendPage = 1
			Case 2002
				LegendPage = 1
			Case 2003
				LegendPage = 34
			Case 2004
				LegendPage = 38
			Case 2005
				LegendPage = 38
			Case Else
				LegendPage = 38
		End Select
	End Function

	''' <summary>
	''' Stores the proposed control type on the item and arranges the hours and cost inputs to match
	''' it.
	''' </summary>
	Private Sub cmbControlType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbControlType.SelectedIndexChanged
        GlobalVars.bModified = True
		' Data is marked modified before this check, but with no valid item nothing is stored.
		If iCurItem <= 0 Then Exit Sub
		gridSummary.set_TextMatrix(iCurItem, 1, CStr(cmbControlType.SelectedItem))

		Select Case cmbControlType.SelectedIndex
			Case 1
				CurInfo(iCurItem).HasOccupancySensor = True
				CurInfo(iCurItem).HasOtherControl = False
				txtOpHours.Visible = False
				lblOpHoursP.Visible = True
				txtControlCost.Enabled = True
				txtControlCost.BackColor = System.Drawing.Color.White
				If iCurItem > 0 Then
					' With an occupancy sensor or no control, proposed hours are copied from the
					' existing side and shown read-only; only other control lets the user type
					' proposed hours.
					CurInfo(iCurItem).OpHours(iExisting) = CurInfo(iCurItem).OpHours(0)
					txtOpHours.Text = CStr(CurInfo(iCurItem).OpHours(iExisting))
					lblOpHoursP.Text = CStr(CurInfo(iCurItem).OpHours(iExisting))
				End If
			Case 2
				CurInfo(iCurItem).HasOccupancySensor = False
				CurInfo(iCurItem).HasOtherControl = True
				txtOpHours.Visible = True
				lblOpHoursP.Visible = False
				txtControlCost.Enabled = True
				txtControlCost.BackColor = System.Drawing.Color.White
			Case Else
				CurInfo(iCurItem).HasOccupancySensor = False
				CurInfo(iCurItem).HasOtherControl = False
				txtOpHours.Visible = False
				lblOpHoursP.Visible = True
				txtControlCost.Enabled = False
				' With no control, the cost box is disabled and greyed, but its text and stored
				' cost are left as they are.
				txtControlCost.BackColor = System.Drawing.Color.FromArgb(255, 224, 224, 224)
				If iCurItem > 0 Then
					CurInfo(iCurItem).OpHours(iExisting) = CurInfo(iCurItem).OpHours(0)
					txtOpHours.Text = CStr(CurInfo(iCurItem).OpHours(iExisting))
					lblOpHoursP.Text = CStr(CurInfo(iCurItem).OpHours(iExisting))
				End If
		End Select
	End Sub
End Class
