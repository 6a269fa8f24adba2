' Shows the third sheet of a lighting-controls measure: a grid with one row per line item, giving
' baseline and proposed kW, hours and kWh, kWh saved and the incentive, plus a Total row.
' DoFormDisplay (or RecalcSavings called directly) stores the project, sponsor, site and measure
' IDs and reads the incentive rate. It then runs LoadData, which reads up to 20
' LightingControlDetail records from WorkingDatabase into CurInfo and sums them into SavingsRes.
' LoadData fills the grid through DisplayRow and DisplayTotals and stores the results with
' SaveData. The Back, Home, Finish and Save buttons each call SaveData again, so RecalcSavings
' must have run first for iCurMeasureID and SavingsRes to describe the current measure.
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports ADODB
Friend Class frmLightingControl3
	Inherits System.Windows.Forms.Form
	
	
	Private iCurProjID As Short 
	Private iCurSponID As Short 
	Private iCurSiteID As Short 
	Private iCurMeasureID As Short 
	''' <summary>
	''' Slots 1 to 20 hold one line item each, matching the LineItem numbers that LoadData queries;
	''' slot 0 is never used. In each per-side array, index 1 is loaded from the record and index 2
	''' is not.
	''' </summary>
	Private CurInfo(20) As LightingInfo
	''' <summary>
	''' Dollars of incentive per kWh saved, applied the same way in DisplayRow, DisplayTotals and
	''' SaveData.
	''' </summary>
	Private fIncentRate As Double
	''' <summary>
	''' Filled by LoadData and written out unchanged by every SaveData call.
	''' </summary>
	Private SavingsRes As CALC_RESULTS
	Private fElectricRate As Double
	Private bSimplePayback As Boolean
	Private mLife As Integer
	Private mSalValE As Double
	Private mSalValP As Double
	Private pCustomerType As Boolean
	Private pUtilityRate As Double
	Private pDiscRate As Double
	
	''' <summary>
	''' Total baseline kW and total proposed kW, reset at the start of each LoadData and shown in
	''' the Total row.
	''' </summary>
	Private tKWe As Double
	Private tKWp As Double
	
	''' <summary>
	''' Compared with LineItem2ControlType. For these items the proposed hours are the baseline
	''' hours scaled by the space type's usage percentage instead of the entered proposed hours.
	''' </summary>
	Private Const OCCUPANCY_SENSOR As Short = 3
    Private Shared m_vb6FormDefInstance As frmLightingControl3
    Private Shared m_InitializingDefInstance As Boolean

    ''' <summary>
    ''' The new form becomes the shared default instance when DefInstance is creating it, or when
    ''' its type declares the assembly entry point. Any exception from that reflection check is
    ''' swallowed, and the form then simply is not registered.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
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

    ''' <summary>
    ''' Creates a fresh form when none exists or the last one was disposed. The flag makes the
    ''' constructor adopt the new form as the default instance.
    ''' </summary>
    Public Shared Property DefInstance() As frmLightingControl3
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmLightingControl3()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmLightingControl3)
            m_vb6FormDefInstance = Value
        End Set
    End Property

	
	''' <summary>
	''' Wired to the Back button. Results are saved before leaving, so a later visit sees the last
	''' calculation.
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
	
	Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
        ' Next reuses the Finish path, so it is also blocked by CheckRequired and ends the
        ' measure.
        Call cmdOK_Click(Me, New System.EventArgs)
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
		' When required fields fail, nothing is saved and the form stays open.
		If Not CheckRequired(Me) Then Exit Sub
        SaveData()
        Utils.SavePosition(Me, False)
        FormStack.EndMeasure(Me, iCurMeasureID)
	End Sub
	
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        Call SaveData()
		' SaveData runs first so that the copy out of the working database includes the current
		' results.
		Call CopyFromWorkingDB(Nothing)
	End Sub
	
	Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
		' In calculation mode the Next button is disabled.
		If iAppState = ApplicationState.APP_CALC Then
			SpcNavBar1.NextEnabled = False
		End If
		
		fIncentRate = getMeasureIncentiveRate(iMeasID)
		
        ' bUnload is False so the form remains open to be shown.
        Call RecalcSavings(iProjID, iSponID, iSiteID, iMeasID, False)
		Me.Visible = True
		Me.Refresh()
		If iEntryMode = DataEntryMode.MODE_STEP Then
			Dim sTmpStr As String
			sTmpStr = "Your total estimated savings and incentive are:"
			' Reads the Total row (always the last grid row), which DisplayTotals filled during
			' RecalcSavings, so this must follow that call.
			sTmpStr = sTmpStr & vbNewLine & vbTab & gridSummary.TextMatrix(gridSummary.Rows - 1, 7) & " kWh/year"
			sTmpStr = sTmpStr & vbNewLine & vbTab & gridSummary.TextMatrix(gridSummary.Rows - 1, 8)
			sTmpStr = sTmpStr & vbNewLine & vbNewLine & "Press OK to continue."
			MsgBox(sTmpStr, MsgBoxStyle.Information, "CALRENEX")
			' Step mode finishes the sheet automatically after the message, going through the same
			' checks as Finish.
			Call cmdOK_Click(Me, New System.EventArgs)
		End If
	End Sub
	
	'The Savings arguments locate the stored measure in the database
	Public Sub RecalcSavings(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short, ByRef bUnload As Boolean)
        Dim iMeasType As MeasureType
        Dim iNumSheets As Short
		
		iCurProjID = iProjID
		iCurSponID = iSponID
		iCurSiteID = iSiteID
		iCurMeasureID = iMeasID
		
		iMeasType = LookupMeasureType(iCurMeasureID)
		' The sheet count depends on the measure type under the measured-savings method and
		' appears in the header as "Sheet 3 of N".
		iNumSheets = SheetsPerMeasure(iMeasType, CalcMethod.METHOD_MEASURED_SAVINGS)
		Call SetFormHeader(Me, "Lighting Controls- Savings Summary", "Sheet 3 of " & CStr(iNumSheets))
		
		fIncentRate = getMeasureIncentiveRate(iMeasID)
		
		' Display results on the screen
		Call LoadData()
		
		' Closing is safe at this point because LoadData has already saved the results, so callers
		' can recalculate a measure without leaving the form open.
		If bUnload = True Then
			' Flag to unload from the subroutine when measure is already calculated.
			Me.Close()
		End If
	End Sub
	
	Private Sub frmLightingControl3_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Utils.PositionForm(Me, False)
	End Sub
	
	Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        Utils.SavePosition(Me, False)
	End Sub
	
	Private Sub frmLightingControl3_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		SetFormColors(Me)
	
		' Row 0 repeats each group caption across its columns so that merging shows one heading
		' over columns 1-3, 4-6 and 7-8. Row 1 is doubled in height for the two-line captions.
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
		gridSummary.TextMatrix(1, 0) = "Line Item"
		gridSummary.TextMatrix(1, 1) = "Total kW"
		gridSummary.TextMatrix(1, 2) = "Hours of" & vbCrLf & "Operation"
		gridSummary.TextMatrix(1, 3) = "Energy Usage" & vbCrLf & "(kWh)"
		gridSummary.TextMatrix(1, 4) = "Total kW"
		gridSummary.TextMatrix(1, 5) = "Hours of" & vbCrLf & "Operation"
		gridSummary.TextMatrix(1, 6) = "Energy Usage" & vbCrLf & "(kWh)"
		gridSummary.TextMatrix(1, 7) = "kWh Saved"
		gridSummary.TextMatrix(1, 8) = "Incentive" & vbCrLf & "Payment ($)"
		
		Call PositionForm(Me, False)
		' Put needed tool tips on the form
        SetToolTips(Me)
	End Sub
	
	Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
		' WM_SYSCOMMAND with SC_CLOSE is a system close (title-bar X or system menu). If HandleQueryUnload
		' returns False the message is dropped and the form stays open.
		If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And &HFFF0) = SC_CLOSE Then
			If Not HandleQueryUnload(Me) Then
				Exit Sub
			End If
		End If
		MyBase.WndProc(m)
	End Sub
	
	''' <summary>
	''' Worked example for one non-occupancy line with 10 fixtures at 60 W, 3000 baseline hours,
	''' 2000 proposed hours and zero side-2 fixtures: baseline 0.6 kW and 1800 kWh; proposed kW
	''' 0.6*2000/3000=0.4, proposed kWh 0.6*2000=1200; 600 kWh saved. As an occupancy sensor with a
	''' usage percentage of 0.5, the same line gives proposed 0.3 kW, 1500 hours and 900 kWh.
	''' </summary>
	Private Sub LoadData()
		Dim nFetch As Short
		Dim dRatio, tKW As Double
		Dim i As Short
		Dim ActHoursE(2) As Double
		Dim tSumKW(2), tKWh(2) As Double
		Dim tIKW, tIKWh, tITherms, dPrevKW, dPrevKWh As Double
		Dim tFactors() As Double
		
		Dim rsTemp As ADODB.Recordset
		
		tKWe = 0
		tKWp = 0
		
		' Payback settings are read only for project years from 2005 on, while the payback labels
		' are hidden in every case.
		If iProjectYear >= 2005 Then
			bSimplePayback = LookupIntegerField("IncludePaybackCalc", "Project", "ID=" & CStr(iCurProjID), 0, Nothing) > 0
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
		
		gridSummary.ColWidth(1) = 725
		gridSummary.ColWidth(2) = 1000
		gridSummary.ColWidth(3) = 1200
		gridSummary.ColWidth(4) = 900
		gridSummary.ColWidth(5) = 900
		gridSummary.ColWidth(6) = 1200
		gridSummary.ColWidth(7) = 950
		gridSummary.ColWidth(8) = 1350
		
		' Remove line rows from an earlier load, keeping the two header rows and the Total row.
		Do While gridSummary.Rows > 3
			gridSummary.RemoveItem(2)
		Loop

		tSumKW(1) = 0
		tKWh(1) = 0
		ActHoursE(1) = 0
		tSumKW(2) = 0
		tKWh(2) = 0
		ActHoursE(2) = 0
		tIKW = 0
		tIKWh = 0
		tITherms = 0
		
		For i = 1 To 20
			Call CurInfo(i).Initialize()
			rsTemp = WorkingDatabase.Execute("SELECT * FROM LightingControlDetail WHERE ID=" & iCurMeasureID & " AND LineItem=" & CStr(i))
			
			' Display default info if no records in recordset
			If rsTemp.EOF = True Then
				' A ControlType of -1 marks an empty line item, which DisplayRow skips.
				CurInfo(i).ControlType = 0 - 1
				CurInfo(i).AreaDesc = ""
				CurInfo(i).UsageGroup = ""
				'Default Second Calculation Sheet Values
				For nFetch = 1 To 2
					CurInfo(i).NumFixtures(nFetch) = 0
					CurInfo(i).LampType(nFetch) = 0
					CurInfo(i).LampLength(nFetch) = 0
					CurInfo(i).BallastType(nFetch) = 0
					CurInfo(i).LampsPerFix(nFetch) = 0
					CurInfo(i).WattsPerLamp(nFetch) = 0
					CurInfo(i).WattsPerFix(nFetch) = 0#
					CurInfo(i).OpHours(nFetch) = 0#
					CurInfo(i).NewOpHours = 0
				Next 
			Else
				' Grab values from recordset and assign to grid
				CurInfo(i).ControlType = rsTemp.Fields("ControlType").Value - 1
				CurInfo(i).AreaDesc = Trim(SafeCStr(rsTemp.Fields("AreaDescription")))
				CurInfo(i).UsageGroup = Trim(SafeCStr(rsTemp.Fields("UsageGroup")))
				CurInfo(i).NumFixtures(1) = rsTemp.Fields("NumFixtures").Value
				CurInfo(i).LampType(1) = rsTemp.Fields("LampTypeID").Value
				CurInfo(i).LampLength(1) = rsTemp.Fields("LampLengthID").Value
				CurInfo(i).BallastType(1) = rsTemp.Fields("BallastTypeID").Value
				CurInfo(i).LampsPerFix(1) = rsTemp.Fields("LampsPerFixID").Value
				CurInfo(i).WattsPerLamp(1) = rsTemp.Fields("WattsPerLampID").Value
				CurInfo(i).WattsPerFix(1) = rsTemp.Fields("WattsPerFix").Value
				CurInfo(i).OpHours(1) = rsTemp.Fields("OpHoursE").Value
				CurInfo(i).NewOpHours = rsTemp.Fields("OpHoursP").Value
				CurInfo(i).SpaceType = rsTemp.Fields("SpaceTypeID").Value
				dRatio = SpaceType2UsagePerc(CurInfo(i).SpaceType)
				For nFetch = 1 To 2
					' tSumKW holds the summed kW of each side; the interactive kW below uses
					' their difference.
					tSumKW(nFetch) = tSumKW(nFetch) + CurInfo(i).NumFixtures(nFetch) * CurInfo(i).WattsPerFix(nFetch) / 1000#
					' tKWe collects the kW of both sides, which equals the baseline total only
					' while the side-2 fixture fields stay zero.
					tKWe = tKWe + CurInfo(i).NumFixtures(nFetch) * CurInfo(i).WattsPerFix(nFetch) / 1000#
					If nFetch = 2 Then
						' Proposed kW is based on the baseline fixtures, because the controls
						' change hours of use, not wattage.
						tKW = CurInfo(i).NumFixtures(1) * CurInfo(i).WattsPerFix(1) / 1000#
						If LineItem2ControlType(i, iCurMeasureID) = OCCUPANCY_SENSOR Then
							ActHoursE(nFetch) = ActHoursE(nFetch) + CurInfo(i).OpHours(1) * dRatio
							' Each kWh total is rounded to a whole number after every addition, so
							' rounding accumulates line by line.
							tKWh(nFetch) = CInt(tKWh(nFetch) + tKW * CurInfo(i).OpHours(1) * dRatio)
							tKWp = tKWp + tKW * dRatio
						Else
							ActHoursE(nFetch) = ActHoursE(nFetch) + CurInfo(i).NewOpHours
							tKWh(nFetch) = CInt(tKWh(nFetch) + tKW * CurInfo(i).NewOpHours)
							' The kW reduction is prorated by the ratio of proposed hours to
							' baseline hours. The check skips lines with zero baseline hours
							' rather than dividing by zero.
							If CurInfo(i).OpHours(1) <> 0 Then tKWp = tKWp + tKW * CurInfo(i).NewOpHours / CurInfo(i).OpHours(1)
						End If
					Else
						ActHoursE(nFetch) = ActHoursE(nFetch) + CurInfo(i).OpHours(nFetch)
					End If
					tKWh(nFetch) = CInt(tKWh(nFetch) + CurInfo(i).NumFixtures(nFetch) * CurInfo(i).WattsPerFix(nFetch) * CurInfo(i).OpHours(nFetch) / 1000#)
				Next 
				' This replaces the running side-2 kW sum with the proposed kW total, so tSumKW(1)
				' - tSumKW(2) is the cumulative kW saved so far.
				tSumKW(2) = tKWp
			End If
            rsTemp.Close()
            Call GetInteractiveEffects(iCurMeasureID, CurInfo(i).LampType(1), tFactors)
            ' The cumulative savings minus dPrevKW gives this line's own increment, which is
            ' scaled by the factors for this line's lamp type. Example: cumulative kW savings
            ' rising from 0.2 to 0.5 adds 0.3*tFactors(0). Empty lines add zero because the
            ' cumulative totals do not change.
            tIKW = tIKW + ((tSumKW(1) - tSumKW(2)) - dPrevKW) * tFactors(0)
            tIKWh = tIKWh + ((tKWh(1) - tKWh(2)) - dPrevKWh) * tFactors(1)
            ' Therms use the kWh increment with factor index 2. Index 0 scales kW, and index 1
            ' scales kWh.
            tITherms = tITherms + ((tKWh(1) - tKWh(2)) - dPrevKWh) * tFactors(2)
            dPrevKW = tSumKW(1) - tSumKW(2)
            dPrevKWh = tKWh(1) - tKWh(2)

			DisplayRow(i)
		Next i
		SavingsRes.dBaselineHourFL = 0
		SavingsRes.dBaselineKW = tKWe
		SavingsRes.dBaselineHourMod = ActHoursE(1)
		SavingsRes.dBaselineKWH = tKWh(1)
		' Full-load hours and therms are stored as zero; gas effects go only through
		' dInteractiveTherms.
		SavingsRes.dBaselineTherms = 0#
		SavingsRes.dProposedHourFL = 0
		SavingsRes.dProposedKW = tKWp
		SavingsRes.dProposedHourMod = ActHoursE(2)
		SavingsRes.dProposedKWH = tKWh(2)
		SavingsRes.dProposedTherms = 0#
        SavingsRes.dInteractiveKw = tIKW
        SavingsRes.dInteractiveKwh = tIKWh
        SavingsRes.dInteractiveTherms = tITherms

        DisplayTotals()
        SaveData()
    End Sub
	
	Private Sub SaveData()
        ' The incentive equals kWh saved times the rate: 600 kWh at a rate of 0.05 gives 30.
        SaveMeasureResults(iCurMeasureID, SavingsRes, (SavingsRes.dBaselineKWH - SavingsRes.dProposedKWH) * fIncentRate)
	End Sub
	
	Private Sub DisplayRow(ByRef iRow As Short)
		Dim dKWe As Double
		Dim dHoursE As Double
		Dim dKWp As Double
		Dim dHoursP As Double
		Dim dKWhE As Double
		Dim dKWhP As Double
		
		If iRow < 1 Or iRow > 20 Then Exit Sub
		If CurInfo(iRow).ControlType > -1 Then
			' The new row is inserted just above the Total row, so it is always at Rows - 2.
			gridSummary.AddItem(CStr(iRow), gridSummary.Rows - 1)
			
			dKWe = CurInfo(iRow).NumFixtures(1) * CurInfo(iRow).WattsPerFix(1) / 1000#
			dHoursE = CurInfo(iRow).OpHours(1)
			dKWhE = CInt(dKWe * dHoursE)
			dKWp = CurInfo(iRow).NumFixtures(1) * CurInfo(iRow).WattsPerFix(1) / 1000#
			If LineItem2ControlType(iRow, iCurMeasureID) = OCCUPANCY_SENSOR Then
				dHoursP = CurInfo(iRow).OpHours(1) * SpaceType2UsagePerc(CurInfo(iRow).SpaceType)
			Else
				dHoursP = CurInfo(iRow).NewOpHours
			End If
			dKWhP = CInt(dKWp * dHoursP)
			
			' Dividing kWh by hours shows the baseline kW after kWh rounding.
			gridSummary.TextMatrix(gridSummary.Rows - 2, 1) = VB6.Format(dKWhE / dHoursE, "#,##0.0")
			gridSummary.TextMatrix(gridSummary.Rows - 2, 2) = VB6.Format(dHoursE, "#,##0")
			gridSummary.TextMatrix(gridSummary.Rows - 2, 3) = VB6.Format(dKWhE, "#,##0")
			' Proposed kWh is divided by the baseline hours to give the equivalent proposed kW:
			' 1200/3000 = 0.4, which matches what LoadData adds to tKWp.
			gridSummary.TextMatrix(gridSummary.Rows - 2, 4) = VB6.Format(dKWhP / dHoursE, "#,##0.0")
			gridSummary.TextMatrix(gridSummary.Rows - 2, 5) = VB6.Format(dHoursP, "#,##0")
			gridSummary.TextMatrix(gridSummary.Rows - 2, 6) = VB6.Format(dKWhP, "#,##0")
			gridSummary.TextMatrix(gridSummary.Rows - 2, 7) = VB6.Format(dKWhE - dKWhP, "#,##0")
			gridSummary.TextMatrix(gridSummary.Rows - 2, 8) = VB6.Format((dKWhE - dKWhP) * fIncentRate, "$#,##0.00")
		End If
	End Sub
	
	Private Sub DisplayTotals()
		' Columns 1 and 4 come from tKWe and tKWp, while the other columns come from SavingsRes.
		' Savings and incentive use the same kWh difference and rate as SaveData.
		gridSummary.TextMatrix(gridSummary.Rows - 1, 0) = "Total"
		gridSummary.TextMatrix(gridSummary.Rows - 1, 1) = VB6.Format(tKWe, "#,##0.0")
		gridSummary.TextMatrix(gridSummary.Rows - 1, 2) = VB6.Format(SavingsRes.dBaselineHourMod, "#,##0")
		gridSummary.TextMatrix(gridSummary.Rows - 1, 3) = VB6.Format(SavingsRes.dBaselineKWH, "#,##0")
		gridSummary.TextMatrix(gridSummary.Rows - 1, 4) = VB6.Format(tKWp, "#,##0.0")
		gridSummary.TextMatrix(gridSummary.Rows - 1, 5) = VB6.Format(SavingsRes.dProposedHourMod, "#,##0")
		gridSummary.TextMatrix(gridSummary.Rows - 1, 6) = VB6.Format(SavingsRes.dProposedKWH, "#,##0")
		gridSummary.TextMatrix(gridSummary.Rows - 1, 7) = VB6.Format(SavingsRes.dBaselineKWH - SavingsRes.dProposedKWH, "#,##0")
		gridSummary.TextMatrix(gridSummary.Rows - 1, 8) = VB6.Format((SavingsRes.dBaselineKWH - SavingsRes.dProposedKWH) * fIncentRate, "$#,##0.00")
	End Sub
End Class
