' Shows and stores the savings sheet for one tank measure. RecalcSavings records the project,
' sponsor, site and measure IDs, sets the header and incentive rate, and calls LoadData. LoadData
' loads the tanks, rebuilds one grid row per tank, then totals and saves. DisplayTotals fills
' SavingsRes, which SaveData reads, so a save reflects only the last totals pass. Each navigation
' button calls SaveData before leaving the sheet.
Option Strict Off
Option Explicit On
Public Class Tankins4
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Shared default form: the getter makes a new one when none exists or the last was disposed.
	''' </summary>
	Private Shared m_vb6FormDefInstance As Tankins4
	''' <summary>
	''' Set to True only while the getter constructs the default form.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean
	
	Private iCurProjID As Short
	Private iCurSponID As Short
	Private iCurSiteID As Short
	Private iCurMeasureID As Short
	
	Private MeasInfo As TankinsMeasureFuncs.TankinsMeasure
	Private fIncentRate As Double
	Private fTotalIncentive As Double
	Private fTotalCost As Double
	''' <summary>
	''' Filled by DisplayTotals; SaveData writes it to the database.
	''' </summary>
	Private SavingsRes As CalcResults.CALC_RESULTS
	Private fElectricRate As Double
	Private bSimplePayback As Boolean
	Private mLife As Integer
	Private mSalValE As Double
	Private mSalValP As Double
	Private pCustomerType As Boolean
	Private pUtilityRate As Double
	Private pDiscRate As Double
	
	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub
	
	Public Shared Property DefInstance() As Tankins4
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				' The flag brackets the constructor call so code running during construction can
				' tell a default-instance build from an ordinary New.
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New Tankins4()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As Tankins4)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	
	''' <summary>
	''' The ByRef IDs go to RecalcSavings with bUnload False, so the form is refreshed and stays
	''' open to be shown.
	''' </summary>
	Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
		
		If iAppState = GlobalVars.ApplicationState.APP_CALC Then
			SpcNavBar1.NextEnabled = False
		End If
		
		Call RecalcSavings(iProjID, iSponID, iSiteID, iMeasID, False)
		
		Me.Visible = True
		Me.Refresh()
		
		' In step mode the sheet shows its Total row (kW, kWh and incentive in columns 5 to 7) in
		' a message box, then finishes on its own as if Finish had been pressed.
		If iEntryMode = GlobalVars.DataEntryMode.MODE_STEP Then
			Dim sMsg As String
			
			sMsg = "Your total estimated savings and incentive are:"
			sMsg = sMsg & vbCrLf & vbTab & gridSummary.get_TextMatrix(gridSummary.Rows - 1, 5) & " kW"
			sMsg = sMsg & vbCrLf & vbTab & gridSummary.get_TextMatrix(gridSummary.Rows - 1, 6) & " kWh/year"
			sMsg = sMsg & vbCrLf & vbTab & gridSummary.get_TextMatrix(gridSummary.Rows - 1, 7)
			sMsg = sMsg & vbCrLf & vbCrLf & "Press OK to continue."
			MsgBox(sMsg, MsgBoxStyle.Information, "CALRENEX")
			Call cmdOK_Click(Me, New System.EventArgs())
		End If
		
	End Sub
	
	''' <summary>
	''' Everything shown on the sheet comes from this call. LoadData also saves, so each
	''' recalculation writes results even when bUnload then closes the form.
	''' </summary>
	Public Sub RecalcSavings(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short, ByRef bUnload As Boolean)
		
		Dim iMeasType As GlobalVars.MeasureType
		Dim msg As String
		Dim TotSheets As Short
		Dim CalcMeth As GlobalVars.CalcMethod
		
		iCurProjID = iProjID
		iCurSponID = iSponID
		iCurSiteID = iSiteID
		iCurMeasureID = iMeasID
		
		iMeasType = LookupMeasureType(iCurMeasureID)
		CalcMeth = GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS
		' The sheet count always uses the measured-savings method, whatever method the measure
		' has.
		TotSheets = Utils.SheetsPerMeasure(iMeasType, CalcMeth)
		
		msg = LookupMeasureTypeStr(iCurMeasureID)
		Utils.SetFormHeader(Me, msg & " - Savings", "Sheet 4 of " & CStr(TotSheets))
		
		' Read before LoadData because DisplayRow, DisplayTotals and SaveData all multiply by it.
		fIncentRate = IncentiveFuncs.getMeasureIncentiveRate(iMeasID)
		Call LoadData()
		
		If bUnload Then
			Me.Close()
		End If
		
	End Sub
	
	Private Sub LoadData()
		
		Dim iRow As Short
		
		' The payback flag and electric rate are read only for projects from 2005 on. The payback
		' labels are hidden either way.
		If iProjectYear >= 2005 Then
			bSimplePayback = (LookupIntegerField("IncludePaybackCalc", "Project", "ID=" & iCurProjID, 0, Nothing) > 0)
			fElectricRate = getElectricRate(iCurProjID)
		Else
			bSimplePayback = False
		End If
		
		lblPBPlabel.Visible = False
		lblNPVLable.Visible = False
		lblIRRlabel.Visible = False
		lblPBP.Visible = False
		lblNPV.Visible = False
		lblIRR.Visible = False
		
		gridSummary.set_ColWidth(0, 800)
		gridSummary.set_ColWidth(1, 1200)
		gridSummary.set_ColWidth(2, 1200)
		gridSummary.set_ColWidth(3, 1200)
		gridSummary.set_ColWidth(4, 1200)
		gridSummary.set_ColWidth(5, 1200)
		gridSummary.set_ColWidth(6, 1200)
		gridSummary.set_ColWidth(7, 1200)
		
		' The measure object is made once and reused, with LoadFromDatabase reloading it on each
		' call.
		If MeasInfo Is Nothing Then
			MeasInfo = New TankinsMeasureFuncs.TankinsMeasure
		End If
		
		Call MeasInfo.LoadFromDatabase(iCurMeasureID)
		
		' Back to the two header rows and the Total row, so a second load does not add the tanks again.
		Do While gridSummary.Rows > 3
			gridSummary.RemoveItem(2)
		Loop
		For iRow = 1 To MeasInfo.NumTankTypes
			Call DisplayRow(iRow)
		Next iRow
		Call DisplayTotals()
		
		Call SaveData()
		
	End Sub
	
	''' <summary>
	''' Inserts the row just above Total, so after AddItem the new row sits at Rows - 2 and is
	''' filled there. MeasInfo(iRow - 1) is zero-based, while the consumption lookups take the
	''' one-based iRow.
	''' </summary>
	Private Sub DisplayRow(ByRef iRow As Short)
		
		If iRow < 1 Or iRow > MeasInfo.NumTankTypes Then Exit Sub
		
		gridSummary.AddItem(CStr(iRow), gridSummary.Rows - 1)
		
		Dim EB_kW, EB_kWH, EP_kW, EP_kWH As Double
		Dim EF_kW, EF_kWH As Double
		Dim SavIncentive As Double
		
		EB_kW = MeasInfo(iRow - 1).TankWallPowerDemand(True)
		EP_kW = MeasInfo(iRow - 1).TankWallPowerDemand(False)
		EB_kWH = MeasInfo.GetExistingTotalPowerConsumption(iCurMeasureID, iRow)
		EP_kWH = MeasInfo.GetProposedTotalPowerConsumption(iCurMeasureID, iRow)
		
		
		' Row savings never go below zero: 5 kW baseline and 7 kW proposed shows 0.0 kW saved.
		EF_kW = System.Math.Max(EB_kW - EP_kW, 0)
		EF_kWH = System.Math.Max(EB_kWH - EP_kWH, 0)
		' Incentive is paid on kWh savings only: 1,000 kWh at a rate of 0.08 gives $80.00.
		SavIncentive = EF_kWH * fIncentRate
		
		gridSummary.set_TextMatrix(gridSummary.Rows - 2, 1, Format(EB_kW, "#,##0.0"))
		gridSummary.set_TextMatrix(gridSummary.Rows - 2, 2, Format(EB_kWH, "#,##0.0"))
		gridSummary.set_TextMatrix(gridSummary.Rows - 2, 3, Format(EP_kW, "#,##0.0"))
		gridSummary.set_TextMatrix(gridSummary.Rows - 2, 4, Format(EP_kWH, "#,##0.0"))
		gridSummary.set_TextMatrix(gridSummary.Rows - 2, 5, Format(EF_kW, "#,##0.0"))
		gridSummary.set_TextMatrix(gridSummary.Rows - 2, 6, Format(EF_kWH, "#,##0.0"))
		gridSummary.set_TextMatrix(gridSummary.Rows - 2, 7, Format(SavIncentive, "Currency"))
		
	End Sub
	
	Private Sub DisplayTotals()
		
		Dim iRow As Short
		Dim fKWSavings As Double
		Dim fKWHrSavings As Double
		
		gridSummary.set_TextMatrix(gridSummary.Rows - 1, 0, "Total")
		
		' Hours and therms are zeroed but never summed here, so SavingsRes carries only kW and kWh
		' totals.
		SavingsRes.dBaselineHourFL = 0
		SavingsRes.dBaselineHourMod = 0
		SavingsRes.dBaselineKW = 0
		SavingsRes.dBaselineKWH = 0
		SavingsRes.dBaselineTherms = 0
		
		SavingsRes.dProposedHourFL = 0
		SavingsRes.dProposedHourMod = 0
		SavingsRes.dProposedKW = 0
		SavingsRes.dProposedKWH = 0
		SavingsRes.dProposedTherms = 0
		
		
		' Rows 0 and 1 are headers and the last row is the Total row. Totals are rebuilt from the
		' one-decimal grid text, so they add rounded values: rows of 1.04 and 1.04 kW show 1.0 each and total 2.0.
		For iRow = 2 To gridSummary.Rows - 2
			SavingsRes.dBaselineKW = SavingsRes.dBaselineKW + Utils.SafeCDbl(gridSummary.get_TextMatrix(iRow, 1))
			SavingsRes.dBaselineKWH = SavingsRes.dBaselineKWH + Utils.SafeCDbl(gridSummary.get_TextMatrix(iRow, 2))
			SavingsRes.dProposedKW = SavingsRes.dProposedKW + Utils.SafeCDbl(gridSummary.get_TextMatrix(iRow, 3))
			SavingsRes.dProposedKWH = SavingsRes.dProposedKWH + Utils.SafeCDbl(gridSummary.get_TextMatrix(iRow, 4))
		Next iRow
		
		' Total savings are taken from summed baseline and proposed values, not from the clamped
		' row savings, so a tank with negative savings lowers the total. Rows saving 10 kWh and -4
		' kWh (shown 0.0) total 6.0.
		fKWSavings = SavingsRes.dBaselineKW - SavingsRes.dProposedKW
		fKWHrSavings = SavingsRes.dBaselineKWH - SavingsRes.dProposedKWH
		
		gridSummary.set_TextMatrix(gridSummary.Rows - 1, 1, Format(SavingsRes.dBaselineKW, "#,##0.0"))
		gridSummary.set_TextMatrix(gridSummary.Rows - 1, 2, Format(SavingsRes.dBaselineKWH, "#,##0.0"))
		gridSummary.set_TextMatrix(gridSummary.Rows - 1, 3, Format(SavingsRes.dProposedKW, "#,##0.0"))
		gridSummary.set_TextMatrix(gridSummary.Rows - 1, 4, Format(SavingsRes.dProposedKWH, "#,##0.0"))
		gridSummary.set_TextMatrix(gridSummary.Rows - 1, 5, Format(fKWSavings, "#,##0.0"))
		gridSummary.set_TextMatrix(gridSummary.Rows - 1, 6, Format(fKWHrSavings, "#,##0.0"))
		gridSummary.set_TextMatrix(gridSummary.Rows - 1, 7, Format(fKWHrSavings * fIncentRate, "Currency"))
		
	End Sub
	
	Private Sub SaveData()
		
		Dim Incentive As Double
		
		' Recomputed from the totals in SavingsRes, so the saved incentive equals the Total row's
		' column 7, not the sum of the per-row incentives.
		Incentive = (SavingsRes.dBaselineKWH - SavingsRes.dProposedKWH) * fIncentRate
		Call DatabaseFuncs.SaveMeasureResults(iCurMeasureID, SavingsRes, Incentive)
		
	End Sub
	
	Private Sub Tankins4_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Call Utils.PositionForm(Me, False)
	End Sub
	
	Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
		Call Utils.SavePosition(Me, False)
	End Sub
	
	Private Sub Tankins4_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		
		Call Utils2.SetFormColors(Me)
		
		' Header rows 0 and 1 merge repeated captions, so each group title spans its two or three
		' columns and "Line Item" spans both rows. Row 1 is doubled in height for the unit
		' captions.
		gridSummary.set_MergeCol(0, True)
		gridSummary.set_MergeRow(0, True)
		gridSummary.set_RowHeight(1, gridSummary.get_RowHeight(1) * 2)
		gridSummary.set_TextMatrix(0, 0, "Line Item")
		gridSummary.set_TextMatrix(0, 1, "Baseline Energy Usage")
		gridSummary.set_TextMatrix(0, 2, "Baseline Energy Usage")
		gridSummary.set_TextMatrix(0, 3, "Proposed Energy Usage")
		gridSummary.set_TextMatrix(0, 4, "Proposed Energy Usage")
		gridSummary.set_TextMatrix(0, 5, "Savings")
		gridSummary.set_TextMatrix(0, 6, "Savings")
		gridSummary.set_TextMatrix(0, 7, "Savings")

        gridSummary.set_MergeRow(1, True)
		gridSummary.set_TextMatrix(1, 0, "Line Item")
		gridSummary.set_TextMatrix(1, 1, "Energy Demand (kW)")
		gridSummary.set_TextMatrix(1, 2, "Energy Usage (kWh)")
		gridSummary.set_TextMatrix(1, 3, "Energy Demand (kW)")
		gridSummary.set_TextMatrix(1, 4, "Energy Usage (kWh)")
		gridSummary.set_TextMatrix(1, 5, "Energy Demand (kW)")
		gridSummary.set_TextMatrix(1, 6, "Energy Usage (kWh)")
        gridSummary.set_TextMatrix(1, 7, "Incentive Payment")

        Call Utils.PositionForm(Me, False)

	End Sub
	
	Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
		' For this system-menu command, Utils.HandleQueryUnload decides. A False return leaves the
		' message unpassed, so the base WndProc never processes it.
		If m.Msg = 274 AndAlso (m.WParam.ToInt32 And 65520) = 61536 Then
			If Not Utils.HandleQueryUnload(Me) Then
				Exit Sub
			End If
		End If
		MyBase.WndProc(m)
	End Sub
	
	Private Sub cmdHome_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
		
		' Results are saved before the position is stored and the main page opens.
		Call SaveData()
		Call Utils.SavePosition(Me, False)
		Call GotoMainPage(Me)
		
	End Sub
	
	Private Sub cmdHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.HelpClicked
		Call Utils.HandleHelpButton(Me, "")
	End Sub
	
	Private Sub cmdMainPage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.HomeClicked
		
		Call SaveData()
		Call Utils.SavePosition(Me, False)
		Call GotoMainPage(Me)
		
	End Sub
	
	Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.SaveClicked
		
		Call SaveData()
		' Writes the measure results first, then calls CopyFromWorkingDB.
		Call CopyFromWorkingDB(Nothing)
		
	End Sub
	
	Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.FinishClicked
		
		' If the required-field check fails, nothing is saved and the measure is not ended.
		If Not Utils.CheckRequired(Me) Then Exit Sub
		
		Call SaveData()
		
		Call Utils.SavePosition(Me, False)
		
		Call EndMeasure(Me, iCurMeasureID)
		
	End Sub
	
	Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.BackClicked
		
		Call SaveData()
		Call Utils.SavePosition(Me, False)
		' The previous page is opened before this form closes, after results and position are
		' saved.
		Call GotoPrevPage(Me)
		Me.Close()
		
	End Sub

    
    ''' <summary>
    ''' Next runs the same path as Finish. DoFormDisplay disables Next when the application is in
    ''' the calc state.
    ''' </summary>
    Private Sub SpcNavBar1_NextClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.NextClicked
        cmdOK_Click(sender, e)
    End Sub
End Class
