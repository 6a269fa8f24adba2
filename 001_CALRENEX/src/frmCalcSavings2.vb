' Shows sheet 2 of the savings calculation for one measure: a grid comparing existing and proposed
' equipment for each line item, with a totals row at the bottom, and stores the summed results.
' RecalcSavings sets the current IDs, the header and the incentive rate. It then calls LoadData,
' which reads the measure, fills rows through DisplayRow, builds totals in SavingsRes, draws them
' with DisplayTotals and persists them with SaveData. The incentive rate must be set before
' LoadData runs, because the rows, the totals and SaveData all multiply kWh savings by it. Each
' navigation handler saves again before moving through FormStack, and Finish may pass the same IDs
' on to frmPeak.
Imports Microsoft.VisualBasic.Compatibility

Friend Class frmCalcSavings2
	Inherits System.Windows.Forms.Form
	
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmCalcSavings2
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Creates the form lazily and again whenever the held instance is missing or has been
	''' disposed, so callers always get a live form; the setter replaces the held instance directly.
	''' </summary>
	Public Shared Property DefInstance() As frmCalcSavings2
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmCalcSavings2()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmCalcSavings2)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
	
	''' <summary>
	''' Current project, sponsor, site and measure IDs; RecalcSavings sets them, SaveData reads the
	''' measure ID, and Finish forwards all four.
	''' </summary>
	Private iCurProjID As Short
	Private iCurSponID As Short
	Private iCurSiteID As Short
	Private iCurMeasureID As Short
	''' <summary>
	''' MeasType is set from LookupMeasureType before LoadData, and LoadCSMeasure then fills the
	''' rest of the record, including the 20 line items.
	''' </summary>
	Private CurInfo As CalcSavingsFuncs.CalcSavingsMeasure
	''' <summary>
	''' Multiplied by kWh saved to give the incentive in dollars, both per row and in total.
	''' </summary>
	Private fIncentRate As Double
	''' <summary>
	''' Holds the baseline and proposed totals from LoadData; SaveData writes it out with the
	''' derived incentive.
	''' </summary>
	Private SavingsRes As CalcResults.CALC_RESULTS
	Private sMeasLetter As String ' measure type descriptor (for display purposes)
	
	'UPGRADE_WARNING: Event cmdCancel.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.2003/commoner/redir/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
		' Saves first so that leaving by Back keeps the current totals, then stores the window
		' position before popping to the previous page.
		SaveData()
		Call Utils.SavePosition(Me, False)
		
		Call FormStack.GotoPrevPage(Me)
	End Sub
	
	'UPGRADE_WARNING: Event cmdHelp.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.2003/commoner/redir/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
		Call Utils.HandleHelpButton(Me, "")
	End Sub
	
	'UPGRADE_WARNING: Event cmdMainPage.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.2003/commoner/redir/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
		SaveData()
		Call Utils.SavePosition(Me, False)
		Call FormStack.GotoMainPage(Me)
	End Sub
	
	'UPGRADE_WARNING: Event cmdOK.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.2003/commoner/redir/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
		
		' Stops here, with nothing saved or moved, when the required-field check fails.
		If Not Utils.CheckRequired(Me) Then Exit Sub
		
		SaveData()
		Call Utils.SavePosition(Me, False)
		
		'** We only collect Hours & EUP for EAs with measure-level hours & EUPs.
		
		'** OK, So we need to collect hours for lighting, see if we also need Mon-Fri
		'** hours.
		
		If Utils.GetEndUseID(iCurMeasureID) >= 0 And iProjectYear = 2001 Then
			' This branch runs only when the measure has an end use ID of zero or more and the
			' project year is 2001. The form is pushed on the stack and hidden so frmPeak can
			' return to it, and frmPeak receives the same four IDs.
			frmPeak.DefInstance.Show()
			Call FormStack.PushForm(Me)
			Me.Visible = False
			
			'** Call frmPeak to collect additional information that we now need

			frmPeak.DefInstance.bShowMnV = False
			Call frmPeak.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
		Else
			' Every other measure finishes here without the extra peak screen.
			Call FormStack.EndMeasure(Me, iCurMeasureID)
		End If
	End Sub
	
	'UPGRADE_WARNING: Event cmdSave.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.2003/commoner/redir/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
		SaveData()
		' Saves the results before copying the working database, so the copy includes them.
		Call CopyFromWorkingDB(Nothing)
	End Sub
	
	Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
		
		Me.SpcNavBar1.NextEnabled = False
		
		' Passing False keeps the form open after the recalculation.
		RecalcSavings(iProjID, iSponID, iSiteID, iMeasID, False)
		
		Me.Visible = True
		Me.Refresh()
		
		' In step mode the user only sees a summary message, and Finish is then triggered
		' automatically.
		If iEntryMode = DataEntryMode.MODE_STEP Then
			Dim msg As String = "Your total estimated savings and incentive are:"
			' The last grid row is the totals row, and columns 8, 9 and 10 hold the kW reduction,
			' the kWh savings and the incentive.
			msg &= vbCrLf & vbTab & gridSummary.get_TextMatrix(gridSummary.Rows - 1, 8) & " kW"
			msg &= vbCrLf & vbTab & gridSummary.get_TextMatrix(gridSummary.Rows - 1, 9) & " kWh/year"
			msg &= vbCrLf & vbTab & gridSummary.get_TextMatrix(gridSummary.Rows - 1, 10)
			msg &= vbCrLf & vbCrLf & "Press OK to continue."
			MsgBox(msg, MsgBoxStyle.Information, "CALRENEX")
			cmdOK_Click(Me, New System.EventArgs())
		End If

	End Sub
	
	Public Sub RecalcSavings(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short, ByRef bUnload As Boolean)
		
		'** Set Current IDs
		iCurProjID = iProjID
		' These fields must be set before LoadData, which reads the measure ID.
		iCurSponID = iSponID
		iCurSiteID = iSiteID
		iCurMeasureID = iMeasID
		
		'** Put project's name up top
		CurInfo.MeasType = LookupMeasureType(iCurMeasureID)
		
		' Only lighting, HVAC and VSD measures get a header; HVAC and VSD also set the letter that
		' prefixes equipment codes in the grid.
		Select Case CurInfo.MeasType
			
			Case MeasureType.TYPE_LIGHTING
				Call Utils.SetFormHeader(Me, CalcMethodID2Name(CalcMethod.METHOD_CALC_SAVINGS) & " - Lighting Retrofit", "Sheet 2 of 3")
			Case MeasureType.TYPE_HVAC
				Call Utils.SetFormHeader(Me, CalcMethodID2Name(CalcMethod.METHOD_CALC_SAVINGS) & " - " & HVAC2ACR(iProjectYear) & " Replacement", "Sheet 2 of 3")
				sMeasLetter = "A"
			Case MeasureType.TYPE_VSD
				Call Utils.SetFormHeader(Me, CalcMethodID2Name(CalcMethod.METHOD_CALC_SAVINGS) & " - HVAC VSDs", "Sheet 2 of 3")
				sMeasLetter = "V"
		End Select
		
		'** Lookup incentive rate for this measure
		fIncentRate = getMeasureIncentiveRate(iCurMeasureID)
		' Runs after fIncentRate is set, because the row, total and save calculations all use it.
		LoadData()
		
		'** If requested, unload the form.
		If bUnload Then Close()
	End Sub
	
	Private Sub frmCalcSavings2_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		Call Utils.PositionForm(Me, False)
		
		'** Take position and size
	End Sub
	
	Private Sub Form_Deactivate(Sender As Object, e As System.EventArgs) Handles Me.Deactivate
		'** Save window position
		Call Utils.SavePosition(Me, False)
	End Sub
	
	Private Sub frmCalcSavings2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim sTitle As String
		
		Call Utils2.SetFormColors(Me)
		
		'** Set grid column headings
		sTitle = "Line   "
		' Each pipe begins a new column, giving 11 columns numbered 0 to 10.
		sTitle = sTitle & "|Operation   "
		sTitle = sTitle & "|Equipment "
		sTitle = sTitle & "|Quantity "
		sTitle = sTitle & "|Energy Usage "
		sTitle = sTitle & "|Equipment "
		sTitle = sTitle & "|Quantity "
		sTitle = sTitle & "|Energy Usage "
		sTitle = sTitle & "|Annual Savings"
		sTitle = sTitle & "|Payment ($) "
		gridSummary.FormatString = sTitle
		
		' Merging row 0 joins neighbouring cells with the same text into one group heading, such
		' as Existing Equipment over columns 2 to 4.
		gridSummary.set_MergeRow(0, True)
		' Row 1 is made twice as tall so the two-line captions split by vbCrLf fit.
		gridSummary.set_RowHeight(1, gridSummary.get_RowHeight(1) * 2)
		
		'** Now populate the column group headings with text
		gridSummary.set_TextMatrix(0, 0, "")
		gridSummary.set_TextMatrix(0, 1, "")
		gridSummary.set_TextMatrix(0, 2, "Existing Equipment")
		gridSummary.set_TextMatrix(0, 3, "Existing Equipment")
		gridSummary.set_TextMatrix(0, 4, "Existing Equipment")
		gridSummary.set_TextMatrix(0, 5, "Proposed Equipment")
		gridSummary.set_TextMatrix(0, 6, "Proposed Equipment")
		gridSummary.set_TextMatrix(0, 7, "Proposed Equipment")
		gridSummary.set_TextMatrix(0, 8, "Savings")
		gridSummary.set_TextMatrix(0, 9, "Savings")
		gridSummary.set_TextMatrix(0, 10, "Savings")
		
		gridSummary.set_TextMatrix(1, 0, "Line Item")
		gridSummary.set_TextMatrix(1, 1, "Hours of" & vbCrLf & "Operation")
		gridSummary.set_TextMatrix(1, 2, "Equipment" & vbCrLf & "Code")
		gridSummary.set_TextMatrix(1, 3, "Quantity")
		gridSummary.set_TextMatrix(1, 4, "Energy Usage" & vbCrLf & "(kWh)")
		gridSummary.set_TextMatrix(1, 5, "Equipment" & vbCrLf & "Code")
		gridSummary.set_TextMatrix(1, 6, "Quantity")
		gridSummary.set_TextMatrix(1, 7, "Energy Usage" & vbCrLf & "(kWh)")
		gridSummary.set_TextMatrix(1, 8, "Demand Reduction (kW)")
		gridSummary.set_TextMatrix(1, 9, "Annual Savings" & vbCrLf & "(kWh)")
		gridSummary.set_TextMatrix(1, 10, "Incentive" & vbCrLf & "Payment ($)")
		
		Call Utils.PositionForm(Me, False)
		Call FormStack.SetToolTips(Me)
	End Sub
	
	Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
		' The low four bits of wParam are used by Windows itself, so the code masks them off
		' before comparing with SC_CLOSE.
		If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And &HFFF0) = SC_CLOSE Then
			' Returning without calling the base procedure swallows the close request, which keeps
			' the form open.
			If Not Utils.HandleQueryUnload(Me) Then
				Exit Sub
			End If
		End If
		MyBase.WndProc(m)
	End Sub
	
	Private Sub LoadData()
		' Index 1 holds existing (baseline) values and index 2 holds proposed values; index 0 is
		' not used.
		Dim dTotKW(2) As Double
		Dim dTotHours(2) As Double
		Dim dTotKWH(2) As Double
		Dim iLine As Short
		Dim iSys As Short
		
		dTotKW(1) = 0
		dTotKWH(1) = 0
		dTotHours(1) = 0
		dTotKW(2) = 0
		dTotKWH(2) = 0
		dTotHours(2) = 0
		
		Call LoadCSMeasure(iCurMeasureID, CurInfo)
		
		'** Do formatting that depends on the Measure Type
		Select Case CurInfo.MeasType
			' Relabels the quantity columns for the measure type, overwriting the captions set on
			' load.
			Case MeasureType.TYPE_LIGHTING
				gridSummary.set_TextMatrix(1, 3, "Quantity")
				gridSummary.set_TextMatrix(1, 6, "Quantity")
			Case MeasureType.TYPE_HVAC
				gridSummary.set_TextMatrix(1, 3, "Total Tons")
				gridSummary.set_TextMatrix(1, 6, "Total Tons")
			Case MeasureType.TYPE_VSD
				gridSummary.set_TextMatrix(1, 3, "Total HP")
				gridSummary.set_TextMatrix(1, 6, "Total HP")
		End Select
		
		' Totals are taken over all 20 line items, independently of which rows DisplayRow chooses
		' to show.
		For iLine = 1 To 20
			For iSys = 1 To 2
				dTotKW(iSys) = dTotKW(iSys) + (CurInfo.LineItems(iLine).Quantity(iSys) * CurInfo.LineItems(iLine).Demand(iSys))
				' Every line item has a single Hours value, so the baseline and proposed hour sums
				' always come out equal.
				dTotHours(iSys) = dTotHours(iSys) + CurInfo.LineItems(iLine).Hours
				dTotKWH(iSys) = dTotKWH(iSys) + (CurInfo.LineItems(iLine).Quantity(iSys) * CurInfo.LineItems(iLine).Demand(iSys) * CurInfo.LineItems(iLine).Hours)
			Next iSys
			Call DisplayRow(iLine)
		Next iLine
		
		'** Page 2 shows the fixed load only
		SavingsRes.dBaselineHourFL = 0
		' The hours are rounded to two decimals by formatting them as text and then converting
		' back on assignment.
		SavingsRes.dBaselineHourMod = VB6.Format(dTotHours(1), "0.00")
		SavingsRes.dBaselineKW = dTotKW(1)
		SavingsRes.dBaselineKWH = dTotKWH(1)
		SavingsRes.dBaselineTherms = 0
		SavingsRes.dProposedHourFL = 0
		SavingsRes.dProposedHourMod = VB6.Format(dTotHours(2), "0.00")
		SavingsRes.dProposedKW = dTotKW(2)
		SavingsRes.dProposedKWH = dTotKWH(2)
		SavingsRes.dProposedTherms = 0
		
		Call DisplayTotals()
		SaveData()
	End Sub
	
	Private Sub SaveData()
		' The incentive is kWh saved times the rate. For example, with 3000 baseline kWh, 1800
		' proposed kWh and a rate of 0.05, the incentive is 1200 × 0.05 = $60.
		Call SaveMeasureResults(iCurMeasureID, SavingsRes, (SavingsRes.dBaselineKWH - SavingsRes.dProposedKWH) * fIncentRate)
	End Sub
	
	Private Sub DisplayRow(ByRef iRow As Short)
		Dim sPre As String
		Dim dExistHourly As Double
		Dim dExistKW As Double
		Dim dExistKWH As Double
		Dim sExistIDName As String
		Dim dProposeHourly As Double
		Dim dProposeKW As Double
		Dim dProposeKWH As Double
		Dim sProposeIDName As String
		
		' Row numbers outside 1 to 20 are ignored, which matches the line-item range used by
		' LoadData.
		If iRow < 1 Or iRow > 20 Then Exit Sub
		
		' A row is shown only when its existing equipment code ID is positive.
		If CurInfo.LineItems(iRow).EquipCodeID(1) > 0 Then
			' Inserting at Rows - 1 places the new line just above the last row. After the insert
			' the new line is at Rows - 2, and the totals row stays last.
			Call gridSummary.AddItem(CStr(iRow), gridSummary.Rows - 1)
			' determine values
			dExistKW = CurInfo.LineItems(iRow).Quantity(1) * CurInfo.LineItems(iRow).Demand(1)
			' Existing and proposed use the same hours, so their kWh values differ only through
			' quantity times demand.
			dExistHourly = CurInfo.LineItems(iRow).Hours
			dExistKWH = dExistKW * dExistHourly
			sExistIDName = LookupEquipCode(CurInfo.LineItems(iRow).EquipCodeID(1), CurInfo.MeasType)
			
			dProposeKW = CurInfo.LineItems(iRow).Quantity(2) * CurInfo.LineItems(iRow).Demand(2)
			dProposeHourly = CurInfo.LineItems(iRow).Hours
			dProposeKWH = dProposeKW * dProposeHourly
			sProposeIDName = LookupEquipCode(CurInfo.LineItems(iRow).EquipCodeID(2), CurInfo.MeasType)
			
			'** Prepend Category Letter to equip code
			If CurInfo.MeasType <> MeasureType.TYPE_LIGHTING Then
				' For non-lighting measures the building-type letter comes before the equipment
				' name, so the displayed code becomes the measure letter, then the building
				' letter, then the name.
				sPre = CalcSavingsFuncs.LookupBldgLetter(CurInfo.BldgType)
				sExistIDName = sPre & sExistIDName
				sProposeIDName = sPre & sProposeIDName
			End If
			
			'** Display line
			gridSummary.set_TextMatrix(gridSummary.Rows - 2, 1, VB6.Format(CStr(dExistHourly), "0.00"))
			'UPGRADE_WARNING: Couldn't resolve default property of object sMeasLetter & . Click for more: 'ms-help://MS.VSCC.2003/commoner/redir/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			gridSummary.set_TextMatrix(gridSummary.Rows - 2, 2, sMeasLetter & sExistIDName)
			gridSummary.set_TextMatrix(gridSummary.Rows - 2, 3, CStr(CurInfo.LineItems(iRow).Quantity(1)))
			gridSummary.set_TextMatrix(gridSummary.Rows - 2, 4, VB6.Format(dExistKWH, "0.00"))
			'UPGRADE_WARNING: Couldn't resolve default property of object sMeasLetter & . Click for more: 'ms-help://MS.VSCC.2003/commoner/redir/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			gridSummary.set_TextMatrix(gridSummary.Rows - 2, 5, sMeasLetter & sProposeIDName)
			gridSummary.set_TextMatrix(gridSummary.Rows - 2, 6, CStr(CurInfo.LineItems(iRow).Quantity(2)))
			gridSummary.set_TextMatrix(gridSummary.Rows - 2, 7, VB6.Format(dProposeKWH, "0.00"))
			' Demand reduction is existing kW less proposed kW. Example: 10 × 0.1 kW at 3000 h gives
			' 3000 kWh, and 10 × 0.06 kW gives 1800 kWh. That saves 1200 kWh, or 0.4 kW.
			gridSummary.set_TextMatrix(gridSummary.Rows - 2, 8, VB6.Format(dExistKW - dProposeKW, "0.00"))
			gridSummary.set_TextMatrix(gridSummary.Rows - 2, 9, VB6.Format(dExistKWH - dProposeKWH, "0.00"))
			gridSummary.set_TextMatrix(gridSummary.Rows - 2, 10, VB6.Format((dExistKWH - dProposeKWH) * fIncentRate, "$0.00"))
		End If
	End Sub
	
	Private Sub DisplayTotals()
		
		' Writes into the last row, which DisplayRow keeps below all inserted lines.
		gridSummary.set_TextMatrix(gridSummary.Rows - 1, 0, "Total")
		gridSummary.set_TextMatrix(gridSummary.Rows - 1, 1, VB6.Format(CStr(SavingsRes.dBaselineHourMod), "0.00"))
		gridSummary.set_TextMatrix(gridSummary.Rows - 1, 2, "")
		gridSummary.set_TextMatrix(gridSummary.Rows - 1, 3, "")
		gridSummary.set_TextMatrix(gridSummary.Rows - 1, 4, VB6.Format(SavingsRes.dBaselineKWH, "0.00"))
		gridSummary.set_TextMatrix(gridSummary.Rows - 1, 5, "")
		gridSummary.set_TextMatrix(gridSummary.Rows - 1, 6, "")
		gridSummary.set_TextMatrix(gridSummary.Rows - 1, 7, VB6.Format(SavingsRes.dProposedKWH, "0.00"))
		' These figures repeat the per-row formulas on the LoadData totals, so the kW, kWh and
		' dollar figures shown match what SaveData stores.
		gridSummary.set_TextMatrix(gridSummary.Rows - 1, 8, VB6.Format(SavingsRes.dBaselineKW - SavingsRes.dProposedKW, "0.00"))
		gridSummary.set_TextMatrix(gridSummary.Rows - 1, 9, VB6.Format(SavingsRes.dBaselineKWH - SavingsRes.dProposedKWH, "0.00"))
		gridSummary.set_TextMatrix(gridSummary.Rows - 1, 10, VB6.Format((SavingsRes.dBaselineKWH - SavingsRes.dProposedKWH) * fIncentRate, "$0.00"))

	End Sub
End Class
