' Shows the savings summary page for a lighting measure: it reads up to 20 line items from
' LightingDetail, computes baseline and proposed kW, kWh and incentive for each line and in total,
' and fills a grid whose last row holds the totals. DoFormDisplay calls RecalcSavings, which
' stores the current project, sponsor, site and measure IDs in form fields and then runs LoadData
' followed by SaveData. As a result, the totals in SavingsRes and the per-line MaybeItemized flags
' are written back right after they are computed. LoadData builds the LightingTableDefs lookup
' before any line is read, because MaybeItemized resolves lamp and ballast IDs through it to flag
' lines that are then highlighted and raise a warning label. Each navigation handler that leaves
' the page saves the data and the window position first.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Friend Class frmLighting3
    Inherits System.Windows.Forms.Form
    '**************************************************************
    ' Description: Page 3 of data collection sheets 1 & 2 for
    '		       Lighting Measure categories
    '
    ' Component of: Commercial & Industrial Calculator
    '**************************************************************

    'State variables
    Dim iCurProjID As Short
    ''' <summary>
    ''' These IDs, with iCurProjID above, are set only by RecalcSavings and are then used by
    ''' LoadData, SaveData and the handlers that pass them on to the next form.
    ''' </summary>
    Dim iCurSponID As Short
    Dim iCurSiteID As Short
    Dim iCurMeasureID As Short
    ''' <summary>
    ''' Line items 1 to 20 of the measure; element 0 is never used. In each per-sheet array, index 1
    ''' holds the baseline values (E fields) and index 2 the proposed values (P fields).
    ''' </summary>
    Dim CurInfo(20) As GlobalVars.LightingInfo
    ''' <summary>
    ''' Incentive per kWh saved, set by DoFormDisplay and again by RecalcSavings, and applied to
    ''' both the per-line and the total kWh savings.
    ''' </summary>
    Dim fIncentRate As Double
    ''' <summary>
    ''' Totals built at the end of LoadData; DisplayTotals shows them and SaveData stores them, so
    ''' both must run after LoadData.
    ''' </summary>
    Dim SavingsRes As CalcResults.CALC_RESULTS
    ''' <summary>
    ''' Maps each LightingTableDefs ID to its Description text; it is rebuilt on every LoadData and
    ''' read by MaybeItemized.
    ''' </summary>
    Dim LightingTableDefs As Hashtable
    ''' <summary>
    ''' True when any loaded line is flagged by MaybeItemized; it controls lblItemizedWarning.
    ''' </summary>
    Dim bHasMaybeItemized As Boolean

    'flag indicating if simple payback is to be calculated
    Dim fElectricRate As Double
    ''' <summary>
    ''' Set only for project years 2005 and later, from the project's IncludePaybackCalc field.
    ''' </summary>
    Dim bSimplePayback As Boolean
    Dim mLife As Integer
    Dim mSalValE As Double
    Dim mSalValP As Double

    'customer type for financial calcs
    Dim pCustomerType As Boolean
    Dim pUtilityRate As Double
    Dim pDiscRate As Double

	''' <summary>
	''' When DefInstance is creating the form, this instance becomes the default one; otherwise the
	''' first instance becomes the default only if this form's type declares the assembly entry
	''' point.
	''' </summary>
	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				' Any exception from the entry-point check is ignored, leaving the default
				' instance unset.
				Try
					'For the start-up form, the first instance created is the default instance.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub

#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmLighting3
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Returns the shared default instance, creating a new one when none exists or the previous one
	''' was disposed; the flag set around New tells the constructor to register itself.
	''' </summary>
	Public Shared Property DefInstance() As frmLighting3
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmLighting3()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmLighting3)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region

	''' <summary>
	''' Runs only if the required fields pass. Data and position are saved before the comparison
	''' form opens, and this form is pushed and hidden only when that form's DoFormDisplay returns
	''' True, so a refused comparison leaves this page visible.
	''' </summary>
	Private Sub cmdDoComparison_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDoComparison.Click
		If Not Utils.CheckRequired(Me) Then Exit Sub

		'Save data entered so far
		SaveData()
		Utils.SavePosition(Me, False)

		If frmCalcSavingsComparison.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID) Then
			FormStack.PushForm(Me)
			Me.Visible = False
		End If
	End Sub

	''' <summary>
	''' The Back button saves the page rather than discarding it before returning to the previous
	''' form.
	''' </summary>
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
		SaveData()
		Utils.SavePosition(Me, False)
		FormStack.GotoPrevPage(Me)
	End Sub

	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
		Utils.HandleHelpButton(Me, "")
	End Sub

	Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
		SaveData()
		Utils.SavePosition(Me, False)
		FormStack.GotoMainPage(Me)
	End Sub

	''' <summary>
	''' Next behaves exactly like Finish.
	''' </summary>
	Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
		cmdOK_Click(Me, New System.EventArgs())
	End Sub

	''' <summary>
	''' For 2001 projects the peak form comes next: it is shown, and this form is pushed and hidden,
	''' before its DoFormDisplay runs. Other years end the measure here.
	''' </summary>
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
		If Not Utils.CheckRequired(Me) Then Exit Sub
		SaveData()
		Utils.SavePosition(Me, False)

		If GlobalVars.iProjectYear = 2001 Then
			frmPeak.DefInstance.Show()
			FormStack.PushForm(Me)
			Me.Visible = False
			frmPeak.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
		Else
			FormStack.EndMeasure(Me, iCurMeasureID)
		End If
	End Sub

	''' <summary>
	''' Saves without leaving the page; unlike the other handlers it skips CheckRequired and
	''' SavePosition.
	''' </summary>
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
		SaveData()
		DatabaseFuncs.CopyFromWorkingDB(Nothing)
	End Sub

	''' <summary>
	''' Entry point for showing the page; the IDs are ByRef but only read. In calculation mode Next
	''' is disabled, and the comparison button appears only for 2001 projects.
	''' </summary>
	Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
		Dim msg As String

		If GlobalVars.iAppState = GlobalVars.ApplicationState.APP_CALC Then SpcNavBar1.NextEnabled = False

		If GlobalVars.iProjectYear = 2001 Then
			cmdDoComparison.Visible = True
		Else
			cmdDoComparison.Visible = False
		End If

		'determine incentive for this measure -- we start out with incentive rate, and allow
		'it to change if the data changes, so this is just the initial value)
		fIncentRate = IncentiveFuncs.getMeasureIncentiveRate(iMeasID)
		' Passing bUnload as False keeps the form open after the recalculation.
		RecalcSavings(iProjID, iSponID, iSiteID, iMeasID, False)
		Me.Visible = True
		Me.Refresh()

		'display results if stepping through app
		If GlobalVars.iEntryMode = GlobalVars.DataEntryMode.MODE_STEP Then

			' Reads columns 7 to 9 of the Total row (the grid's last row), which DisplayTotals
			' filled during RecalcSavings; column 9 already carries its $ format.
			msg = "Your total estimated savings and incentive are:"
			msg = msg & vbCrLf & vbTab & gridSummary.TextMatrix(gridSummary.Rows - 1, 7) & " kW"
			msg = msg & vbCrLf & vbTab & gridSummary.TextMatrix(gridSummary.Rows - 1, 8) & " kWh/year"
			msg = msg & vbCrLf & vbTab & gridSummary.TextMatrix(gridSummary.Rows - 1, 9)
			msg = msg & vbCrLf & vbCrLf & "Press OK to continue."
			MsgBox(msg, MsgBoxStyle.Information, "CALRENEX")
			' After the message box the page advances as if Finish were pressed, with no further
			' input on this page unless CheckRequired fails.
			cmdOK_Click(Me, New System.EventArgs())
		End If
	End Sub

	''' <summary>
	''' Does not itself show the form. It stores the IDs, sets the header, reloads all lines and
	''' totals, and immediately saves them back; with bUnload True the form is closed afterwards.
	''' </summary>
	Public Sub RecalcSavings(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short, ByRef bUnload As Boolean)
		Dim meastype As GlobalVars.MeasureType
		Dim NumSheets As Short

		'Save off the state
		iCurProjID = iProjID
		iCurSponID = iSponID
		iCurSiteID = iSiteID
		iCurMeasureID = iMeasID

		'Set header to the appropriate values for this display
		meastype = DatabaseFuncs.LookupMeasureType(iCurMeasureID)
		' The header treats this page as sheet 4 of however many sheets the measure type has under
		' the measured-savings method.
		NumSheets = Utils.SheetsPerMeasure(meastype, GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
		Utils.SetFormHeader(Me, "Lighting - Savings Summary", "Sheet 4 of " & NumSheets)

		'determine incentive for this measure - we do it here again beacuse the
		'user may have changed project/measure, which would change it's value
		fIncentRate = IncentiveFuncs.getMeasureIncentiveRate(iMeasID)

		' LoadData must come first, because SaveData writes the SavingsRes totals and
		' MaybeItemized flags that LoadData computes.
		LoadData()
		SaveData()
		If bUnload Then
			Me.Close()
		End If
	End Sub

	Private Sub frmLighting3_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		Utils.PositionForm(Me, False)
	End Sub

	''' <summary>
	''' Position is saved whenever the form loses focus and restored on activation.
	''' </summary>
	Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Deactivate
		Utils.SavePosition(Me, False)
	End Sub

	Private Sub frmLighting3_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Utils2.SetFormColors(Me)

		cmdDoComparison.Text = "Compare to " & Utils.CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_CALC_SAVINGS)

		'Init grid
		gridSummary.MergeRow(0) = True
		gridSummary.RowHeight(1) = gridSummary.RowHeight(1) * 2
		gridSummary.TextMatrix(0, 0) = ""
		gridSummary.TextMatrix(0, 1) = "Baseline Energy Usage"
		gridSummary.TextMatrix(0, 2) = "Baseline Energy Usage"
		gridSummary.TextMatrix(0, 3) = "Baseline Energy Usage"
		gridSummary.TextMatrix(0, 4) = "Proposed Energy Usage"
		gridSummary.TextMatrix(0, 5) = "Proposed Energy Usage"
		gridSummary.TextMatrix(0, 6) = "Proposed Energy Usage"
		gridSummary.TextMatrix(0, 7) = "Savings"
		gridSummary.TextMatrix(0, 8) = "Savings"
		gridSummary.TextMatrix(0, 9) = "Savings"
		gridSummary.TextMatrix(1, 0) = "Line Item"
		gridSummary.TextMatrix(1, 1) = "Total kW"
		gridSummary.TextMatrix(1, 2) = "Hours of" & vbCrLf & "Operation"
		gridSummary.TextMatrix(1, 3) = "Energy Usage" & vbCrLf & "(kWh)"
		gridSummary.TextMatrix(1, 4) = "Total kW"
		gridSummary.TextMatrix(1, 5) = "Hours of" & vbCrLf & "Operation"
		gridSummary.TextMatrix(1, 6) = "Energy Usage" & vbCrLf & "(kWh)"
		gridSummary.TextMatrix(1, 7) = "kW Saved"
		gridSummary.TextMatrix(1, 8) = "kWh Saved"
		gridSummary.TextMatrix(1, 9) = "Incentive" & vbCrLf & "Payment ($)"
		gridSummary.ColWidth(1) = 725
		gridSummary.ColWidth(2) = 800
		gridSummary.ColWidth(3) = 1200
		gridSummary.ColWidth(4) = 800
		gridSummary.ColWidth(5) = 800
		gridSummary.ColWidth(6) = 1200
		gridSummary.ColWidth(7) = 850
		gridSummary.ColWidth(8) = 950
		gridSummary.ColWidth(9) = 1200

		Utils.PositionForm(Me, False)
		FormStack.SetToolTips(Me)
	End Sub

	''' <summary>
	''' Intercepts the close box and Alt-F4: when HandleQueryUnload returns False the message is
	''' dropped and the form stays open.
	''' </summary>
	Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
		Dim SC_CLOSE As Integer

		'X button, Alt-F4 handler
		Const WM_SYSCOMMAND As Integer = &H112
		SC_CLOSE = &HF060
		' Windows uses the low four bits of WParam internally, so they are masked off before
		' comparing to SC_CLOSE.
		If (m.Msg = WM_SYSCOMMAND) AndAlso ((m.WParam.ToInt32 And &HFFF0) = SC_CLOSE) Then
			If Not Utils.HandleQueryUnload(Me) Then
				Exit Sub
			End If
		End If
		MyBase.WndProc(m)
	End Sub

	''' <summary>
	''' Rebuilds everything shown on the page from the working database: the lookup table, each of
	''' the 20 lines, the grid rows, the totals and the interactive effects. The Tot arrays keep
	''' baseline values at index 1 and proposed values at index 2, despite the Baseline prefix.
	''' </summary>
	Private Sub LoadData()
		Dim iSheet As Short
		Dim iLine As Short
		Dim rsTemp As ADODB.Recordset

		'Determine whether we reap simple payback
		If GlobalVars.iProjectYear >= 2005 Then
			bSimplePayback = (DatabaseFuncs.LookupIntegerField("IncludePaybackCalc", "Project", "ID=" & iCurProjID, 0, Nothing) > 0)
			fElectricRate = IncentiveFuncs.getElectricRate(iCurProjID)
		Else
			bSimplePayback = False
		End If
		' The payback, NPV and IRR labels are all hidden on this page, whatever bSimplePayback
		' holds.
		lblPBPlabel.Visible = False
		lblNPVLable.Visible = False
		lblIRRlabel.Visible = False
		lblPBP.Visible = False
		lblNPV.Visible = False
		lblIRR.Visible = False

		'load global data, use later for managing dropdowns with id=other
		'we need this here to load all items stored in LightingData (in 2nd pass
		'through this code)
		LightingTableDefs = New Hashtable()
		' Hashtable.Add throws on a repeated key, so the load depends on each ID in
		' LightingTableDefs being distinct.
		rsTemp = GlobalVars.WorkingDatabase.Execute("SELECT * FROM LightingTableDefs ORDER BY ID")
		Do While Not rsTemp.EOF
			LightingTableDefs.Add(rsTemp.Fields("ID").Value, Utils.SafeCStr(rsTemp.Fields("Description")))
			rsTemp.MoveNext()
		Loop
		rsTemp.Close()

		'now load this data for display on this page if necessary
		Dim ccurTemp() As Double
		Dim BaselineKWTot(2) As Double
		Dim BaselineKWHTot(2) As Double
		Dim BaselineHoursTot(2) As Double

		Dim fInteractiveKW As Double
		Dim fInteractiveKWH As Double
		Dim fInteractiveTherms As Double

		lblItemizedWarning.Visible = False
		bHasMaybeItemized = False

		' Remove line rows from an earlier load, keeping the two header rows and the Total row.
		Do While gridSummary.Rows > 3
			gridSummary.RemoveItem(2)
		Loop

		BaselineKWTot(1) = 0
		BaselineKWHTot(1) = 0
		BaselineHoursTot(1) = 0
		BaselineKWTot(2) = 0
		BaselineKWHTot(2) = 0
		BaselineHoursTot(2) = 0

		fInteractiveKW = 0
		fInteractiveKWH = 0
		fInteractiveTherms = 0

		For iLine = 1 To 20
			CurInfo(iLine).Initialize()

			' Each line is queried separately by measure ID and LineItem; a missing row leaves the
			' line empty.
			rsTemp = GlobalVars.WorkingDatabase.Execute("SELECT * FROM LightingDetail WHERE ID=" & iCurMeasureID & " AND LineItem=" & iLine)
			If rsTemp.EOF Then
				'no data on this line...initialize everything
				CurInfo(iLine).MeasureType_Renamed = -1
				CurInfo(iLine).AreaDesc = ""
				CurInfo(iLine).UsageGroup = ""

				For iSheet = 1 To 2
					CurInfo(iLine).NumFixtures(iSheet) = 0
					CurInfo(iLine).LampType(iSheet) = 0
					CurInfo(iLine).LampLength(iSheet) = 0
					CurInfo(iLine).BallastType(iSheet) = 0
					CurInfo(iLine).LampsPerFix(iSheet) = 0
					CurInfo(iLine).WattsPerLamp(iSheet) = 0
					CurInfo(iLine).WattsPerFix(iSheet) = 0
					CurInfo(iLine).OpHours(iSheet) = 0
				Next iSheet
			Else
				'there's data on this line - load it
				CurInfo(iLine).MeasureType_Renamed = rsTemp.Fields("MeasureType").Value - 1
				CurInfo(iLine).AreaDesc = Trim(Utils.SafeCStr(rsTemp.Fields("AreaDescription")))
				CurInfo(iLine).UsageGroup = Trim(Utils.SafeCStr(rsTemp.Fields("UsageGroup")))

				'Page 1 data
				CurInfo(iLine).NumFixtures(1) = rsTemp.Fields("NumFixturesE").Value
				CurInfo(iLine).LampType(1) = rsTemp.Fields("LampTypeIDE").Value
				CurInfo(iLine).LampLength(1) = rsTemp.Fields("LampLengthIDE").Value
				CurInfo(iLine).BallastType(1) = rsTemp.Fields("BallastTypeIDE").Value
				CurInfo(iLine).LampsPerFix(1) = rsTemp.Fields("LampsPerFixIDE").Value
				CurInfo(iLine).WattsPerLamp(1) = rsTemp.Fields("WattsPerLampIDE").Value
				CurInfo(iLine).WattsPerFix(1) = rsTemp.Fields("WattsPerFixE").Value
				CurInfo(iLine).OpHours(1) = rsTemp.Fields("OpHoursE").Value

				'Page 2 data
				CurInfo(iLine).NumFixtures(2) = rsTemp.Fields("NumFixturesP").Value
				CurInfo(iLine).LampType(2) = rsTemp.Fields("LampTypeIDP").Value
				CurInfo(iLine).LampLength(2) = rsTemp.Fields("LampLengthIDP").Value
				CurInfo(iLine).BallastType(2) = rsTemp.Fields("BallastTypeIDP").Value
				CurInfo(iLine).LampsPerFix(2) = rsTemp.Fields("LampsPerFixIDP").Value
				CurInfo(iLine).WattsPerLamp(2) = rsTemp.Fields("WattsPerLampIDP").Value
				CurInfo(iLine).WattsPerFix(2) = rsTemp.Fields("WattsPerFixP").Value
				CurInfo(iLine).OpHours(2) = rsTemp.Fields("OpHoursP").Value

				'Collect totals
				For iSheet = 1 To 2
					' kW adds fixtures times watts per fixture over 1000, so 10 fixtures at 60 W
					' add 0.6 kW. Hours are summed, not averaged: lines at 3,000 and 2,000 hours
					' total 5,000.
					BaselineKWTot(iSheet) = BaselineKWTot(iSheet) + (CurInfo(iLine).NumFixtures(iSheet) * CurInfo(iLine).WattsPerFix(iSheet) / 1000)
					BaselineHoursTot(iSheet) = BaselineHoursTot(iSheet) + CurInfo(iLine).OpHours(iSheet)
					' The running kWh total is rounded with CInt after each line; 10 fixtures at
					' 60 W for 1,000 hours add 600 kWh. CInt rounds halves to even and throws
					' OverflowException beyond the Integer range.
					BaselineKWHTot(iSheet) = CInt(BaselineKWHTot(iSheet) + CurInfo(iLine).NumFixtures(iSheet) * CurInfo(iLine).WattsPerFix(iSheet) * CurInfo(iLine).OpHours(iSheet) / 1000)
				Next iSheet
			End If
			rsTemp.Close()

			'collect interactive effects
			IncentiveFuncs.GetInteractiveEffects(iCurMeasureID, CurInfo(iLine).LampType(2), ccurTemp)

			' The differences used here are this line's own values, not the running totals.
			fInteractiveKW = fInteractiveKW + (((CurInfo(iLine).NumFixtures(1) * CurInfo(iLine).WattsPerFix(1)) - (CurInfo(iLine).NumFixtures(2) * CurInfo(iLine).WattsPerFix(2))) / 1000 * ccurTemp(0))
			' Each interactive total adds this line's baseline-minus-proposed difference times a
			' multiplier from ccurTemp, which GetInteractiveEffects fills for the proposed lamp
			' type. Index 0 scales kW and index 1 scales kWh; for example, 600 minus 300 kWh with
			' a multiplier of 0.1 adds 30.
			fInteractiveKWH = fInteractiveKWH + (((CurInfo(iLine).NumFixtures(1) * CurInfo(iLine).WattsPerFix(1) * CurInfo(iLine).OpHours(1)) - (CurInfo(iLine).NumFixtures(2) * CurInfo(iLine).WattsPerFix(2) * CurInfo(iLine).OpHours(2))) / 1000 * ccurTemp(1))
			' Therms reuse the same kWh difference, scaled by ccurTemp(2).
			fInteractiveTherms = fInteractiveTherms + (((CurInfo(iLine).NumFixtures(1) * CurInfo(iLine).WattsPerFix(1) * CurInfo(iLine).OpHours(1)) - (CurInfo(iLine).NumFixtures(2) * CurInfo(iLine).WattsPerFix(2) * CurInfo(iLine).OpHours(2))) / 1000 * ccurTemp(2))

			' Set from the itemization rules before display. SaveData writes this flag back.
			CurInfo(iLine).MaybeItemized = MaybeItemized(iLine)
			If CurInfo(iLine).MaybeItemized Then bHasMaybeItemized = True
			DisplayRow(iLine)
		Next iLine

		'Display totals
		SavingsRes.dBaselineHourFL = 0
		SavingsRes.dBaselineHourMod = BaselineHoursTot(1)
		SavingsRes.dBaselineKW = BaselineKWTot(1)
		SavingsRes.dBaselineKWH = BaselineKWHTot(1)
		SavingsRes.dBaselineTherms = 0
		SavingsRes.dProposedHourFL = 0
		SavingsRes.dProposedHourMod = BaselineHoursTot(2)
		SavingsRes.dProposedKW = BaselineKWTot(2)
		SavingsRes.dProposedKWH = BaselineKWHTot(2)
		SavingsRes.dProposedTherms = 0
		SavingsRes.dInteractiveKw = fInteractiveKW
		SavingsRes.dInteractiveKwh = fInteractiveKWH
		SavingsRes.dInteractiveTherms = fInteractiveTherms
		DisplayTotals()

		lblItemizedWarning.Visible = bHasMaybeItemized
	End Sub

	''' <summary>
	''' Writes the measure totals and incentive, then updates MaybeItemized on each LightingDetail
	''' row that exists; lines with no row are not created here. It relies on SavingsRes and CurInfo
	''' from the last LoadData.
	''' </summary>
	Private Sub SaveData()
		Dim iLine As Integer
		Dim rsTemp As ADODB.Recordset

		'Save Measure-level data
		DatabaseFuncs.SaveMeasureResults(iCurMeasureID, SavingsRes, (SavingsRes.dBaselineKWH - SavingsRes.dProposedKWH) * fIncentRate)
		rsTemp = New ADODB.Recordset

		'Save LightingDetail table
		For iLine = 1 To 20
			' A dynamic cursor with a pessimistic lock allows the field to be updated in place;
			' the same Recordset object is reopened for each line after Close.
			rsTemp.Open("SELECT * FROM LightingDetail WHERE ID=" & iCurMeasureID & " AND LineItem=" & iLine, GlobalVars.WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
			If Not rsTemp.EOF Then
				rsTemp.Fields("MaybeItemized").Value = IIf(CurInfo(iLine).MaybeItemized, 1, 0)
				rsTemp.Update()
			End If
			rsTemp.Close()
		Next iLine
	End Sub

	''' <summary>
	''' Inserts a grid row for a non-empty line just above the Total row and fills it from CurInfo.
	''' With headers in rows 0 and 1 and Total in row 2, AddItem at Rows-1 puts the line at row 2
	''' and moves Total to row 3, so Rows-2 addresses the new line.
	''' </summary>
	Private Sub DisplayRow(ByRef iRow As Short)
		Dim fBaseTotKW As Double
		Dim fPropTotKW As Double
		Dim fBaseTotKWH As Double
		Dim fPropTotKWH As Double
		Dim fBaseHours As Double
		Dim fPropHours As Double

		'Check for out of bounds
		If (iRow < 1 Or iRow > 20) Then Exit Sub

		If CurInfo(iRow).MeasureType_Renamed > -1 Then

			'Add the row
			gridSummary.AddItem(CStr(iRow), gridSummary.Rows - 1)

			'figure baseline kW and kWh
			fBaseTotKW = (CurInfo(iRow).NumFixtures(1) * CurInfo(iRow).WattsPerFix(1)) / 1000
			fBaseHours = CurInfo(iRow).OpHours(1)
			' kWh is rounded per line with CInt, so each line's kWh and savings columns are whole
			' numbers.
			fBaseTotKWH = CInt(fBaseTotKW * fBaseHours)

			'figure proposed kW and kWh
			fPropTotKW = (CurInfo(iRow).NumFixtures(2) * CurInfo(iRow).WattsPerFix(2)) / 1000
			fPropHours = CurInfo(iRow).OpHours(2)
			fPropTotKWH = CInt(fPropTotKW * fPropHours)

			'Write it all out
			gridSummary.TextMatrix(gridSummary.Rows - 2, 1) = VB6.Format(fBaseTotKW, "#,##0.0")
			gridSummary.TextMatrix(gridSummary.Rows - 2, 2) = VB6.Format(fBaseHours, "#,##0")
			gridSummary.TextMatrix(gridSummary.Rows - 2, 3) = VB6.Format(fBaseTotKWH, "#,##0")
			gridSummary.TextMatrix(gridSummary.Rows - 2, 4) = VB6.Format(fPropTotKW, "#,##0.0")
			gridSummary.TextMatrix(gridSummary.Rows - 2, 5) = VB6.Format(fPropHours, "#,##0")
			gridSummary.TextMatrix(gridSummary.Rows - 2, 6) = VB6.Format(fPropTotKWH, "#,##0")
			gridSummary.TextMatrix(gridSummary.Rows - 2, 7) = VB6.Format(fBaseTotKW - fPropTotKW, "#,##0.0")
			gridSummary.TextMatrix(gridSummary.Rows - 2, 8) = VB6.Format(fBaseTotKWH - fPropTotKWH, "#,##0")
			' The line incentive uses the same rate and the same rounded kWh as the total.
			gridSummary.TextMatrix(gridSummary.Rows - 2, 9) = VB6.Format(((fBaseTotKWH - fPropTotKWH) * fIncentRate), "$#,##0.00")

			'Highlight the row if appropriate
			If CurInfo(iRow).MaybeItemized Then
				Dim col As Integer

				' With repeat fill, CellBackColor applies to the selected range. Selecting one
				' column at a time colours columns 1 to 9 of the new row and leaves the
				' line-number column unchanged.
				gridSummary.FillStyle = MSFlexGridLib.FillStyleSettings.flexFillRepeat
				gridSummary.Row = gridSummary.Rows - 2
				For col = 1 To 9
					gridSummary.Col = col
					gridSummary.ColSel = col
					gridSummary.CellBackColor = System.Drawing.Color.Yellow
				Next col
			End If
		End If
	End Sub

	''' <summary>
	''' Writes SavingsRes into the last grid row. The savings columns are baseline minus proposed,
	''' so a proposed value above the baseline shows as negative.
	''' </summary>
	Private Sub DisplayTotals()
		gridSummary.TextMatrix(gridSummary.Rows - 1, 0) = "Total"
		gridSummary.TextMatrix(gridSummary.Rows - 1, 1) = VB6.Format(SavingsRes.dBaselineKW, "#,##0.0")
		gridSummary.TextMatrix(gridSummary.Rows - 1, 2) = VB6.Format(SavingsRes.dBaselineHourMod, "#,##0")
		gridSummary.TextMatrix(gridSummary.Rows - 1, 3) = VB6.Format(SavingsRes.dBaselineKWH, "#,##0")
		gridSummary.TextMatrix(gridSummary.Rows - 1, 4) = VB6.Format(SavingsRes.dProposedKW, "#,##0.0")
		gridSummary.TextMatrix(gridSummary.Rows - 1, 5) = VB6.Format(SavingsRes.dProposedHourMod, "#,##0")
		gridSummary.TextMatrix(gridSummary.Rows - 1, 6) = VB6.Format(SavingsRes.dProposedKWH, "#,##0")
		gridSummary.TextMatrix(gridSummary.Rows - 1, 7) = VB6.Format(SavingsRes.dBaselineKW - SavingsRes.dProposedKW, "#,##0.0")
		gridSummary.TextMatrix(gridSummary.Rows - 1, 8) = VB6.Format(SavingsRes.dBaselineKWH - SavingsRes.dProposedKWH, "#,##0")
		gridSummary.TextMatrix(gridSummary.Rows - 1, 9) = VB6.Format(((SavingsRes.dBaselineKWH - SavingsRes.dProposedKWH) * fIncentRate), "$#,##0.00")
	End Sub

	''' <summary>
	''' Turns the baseline and proposed lamp, ballast and lamps-per-fixture IDs into
	''' LightingTableDefs descriptions and tests them against the rules below. The ElseIf branches
	''' are tried in order and the first match decides; lamps per fixture is the integer value of
	''' its description text.
	''' </summary>
	Private Function MaybeItemized(ByVal iRow As Short) As Boolean
		Dim baselamp As String
		Dim baseballast As String
		Dim baselinelpf As Integer
		Dim baselinewpf As Double
		Dim proplamp As String
		Dim propballast As String

		Dim proplpf As Integer
		Dim propwpf As Double

		'Get baseline lamp type info
		baselamp = Utils.SafeCStr(LightingTableDefs.Item(Utils.SafeCInt(CurInfo(iRow).LampType(1))))
		baseballast = Utils.SafeCStr(LightingTableDefs.Item(Utils.SafeCInt(CurInfo(iRow).BallastType(1))))
		baselinelpf = Utils.SafeCInt(LightingTableDefs.Item(Utils.SafeCInt(CurInfo(iRow).LampsPerFix(1))))
		baselinewpf = CurInfo(iRow).WattsPerFix(1)

		'Get proposed lamp type info
		proplamp = Utils.SafeCStr(LightingTableDefs.Item(Utils.SafeCInt(CurInfo(iRow).LampType(2))))
		propballast = Utils.SafeCStr(LightingTableDefs.Item(Utils.SafeCInt(CurInfo(iRow).BallastType(2))))
		proplpf = Utils.SafeCInt(LightingTableDefs.Item(Utils.SafeCInt(CurInfo(iRow).LampsPerFix(2))))
		propwpf = CurInfo(iRow).WattsPerFix(2)

		' Hashtable.Item returns Nothing for an ID that is not in the table; this branch keeps the
		' string calls below from running on a Nothing description.
		If (baselamp Is Nothing) Or (baseballast Is Nothing) Or (proplamp Is Nothing) Or (propballast Is Nothing) Then
			MaybeItemized = False

		ElseIf (proplamp.Equals("CF/SCRWN") And (baselamp.StartsWith("I") Or (baselamp.StartsWith("H") And Not baselamp.StartsWith("HPS")))) Then
			MaybeItemized = True
		ElseIf (proplamp.StartsWith("CF") And Not proplamp.Equals("CF/SCRWN") And propballast.StartsWith("EB") And (baselamp.StartsWith("I") Or (baselamp.StartsWith("H") And Not baselamp.StartsWith("HPS")) Or baselamp.StartsWith("MV"))) Then
			MaybeItemized = True
		ElseIf ((proplamp.Equals("MH") And propwpf >= 400 Or proplamp.Equals("MH/PS") Or proplamp.Equals("MV")) And (baselamp.StartsWith("I") Or baselamp.StartsWith("MV"))) Then
			MaybeItemized = True
		ElseIf (proplamp.Equals("MH/PS") And propwpf < 400 And (baselamp.Equals("MH") And baselinewpf >= 400)) Then
			MaybeItemized = True
		ElseIf (proplamp.Equals("ELED") And baselamp.Equals("EI")) Then
			'electronic LED and old-style incandescent lamps (no code exists for the latter, so infer it)
			MaybeItemized = True
		ElseIf ((proplamp.StartsWith("F/T8") Or proplamp.StartsWith("F/T5")) And (proplpf = 4 Or proplpf = 6) And propballast.StartsWith("EB")) Then
			'Fluorescent T8 or T5 with 4 or 6 tubes per fixture and electronic ballast
			If (baselamp.StartsWith("I") Or (baselamp.StartsWith("H") And Not baselamp.Equals("HPS")) Or baselamp.StartsWith("F/T12")) Then
				MaybeItemized = True
			ElseIf ((baselamp.StartsWith("MV") Or baselamp.StartsWith("HPS") Or baselamp.Equals("MH")) And baselinewpf >= 400) Then
				' A baseline of MV, HPS or MH qualifies only at 400 W or more per fixture.
				MaybeItemized = True
			Else
				' Only the first matching ElseIf runs, so a 4- or 6-lamp T8/T5 line that fails
				' both inner tests is not flagged, even though the broader F/T rule below would
				' match. For example, a proposed F/T8 with 4 lamps and EB ballast over a CF
				' baseline is not flagged, while the same fixture with 2 lamps is.
				MaybeItemized = False
			End If

		ElseIf (proplamp.StartsWith("F/T") And propballast.StartsWith("EB")) Then
			'Fluorescent (any type) with electronic ballast
			MaybeItemized = True

		Else
			' Any other combination, including a proposed lamp that matches none of the codes
			' above, is not flagged.
			MaybeItemized = False
		End If
	End Function
End Class
