' Shows and stores the lighting savings summary for one measure. RecalcSavings records the
' project, sponsor, site and measure IDs. LoadData then reads up to 20 line items into CurInfo and
' fills gridSummary with one row per used item plus a totals row. SaveData writes the summed
' results, the cost and the per-line figures back to the working database. SaveData reads several
' values back out of the grid, so it must run after LoadData has filled both CurInfo and the grid;
' the navigation handlers save data and position before moving to another form, and DefInstance
' keeps one shared instance of the form.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Friend Class frmPeakLighting3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Registers the new form as the shared default instance only when none exists yet and either
    ''' DefInstance is creating it or its type is the start-up form's type; any other instance stays
    ''' independent.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                ' EntryPoint is Nothing when the executing assembly has no entry method, and the
                ' empty Catch turns the resulting failure into simply not registering.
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
    Private Shared m_vb6FormDefInstance As frmPeakLighting3
    ''' <summary>
    ''' True only while DefInstance runs New, so the constructor knows to take the default slot.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As frmPeakLighting3
        Get
            ' Recreates the form after it has been closed and disposed, so callers never get back
            ' a disposed instance.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmPeakLighting3()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmPeakLighting3)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' IDs of the measure being shown; set by RecalcSavings and reused by SaveData and by the
    ''' navigation handlers.
    ''' </summary>
    Private iCurProjID As Short
	Private iCurSponID As Short
	Private iCurSiteID As Short
	Private iCurMeasureID As Short
	''' <summary>
	''' Indexed 1 to 20 to match the LineItem numbers in the database; element 0 is not used.
	''' </summary>
	Private CurInfo(20) As PeakLightingInfo

    ''' <summary>
    ''' Energy rate per kWh, applied to the kWh saving, the control saving and the calculated
    ''' post-deadline incentive.
    ''' </summary>
    Private fIncentRate As Double
    ''' <summary>
    ''' Sum of GetPeakIncentive over the used rows; it does not include the control incentive.
    ''' </summary>
    Private fTotalIncentive As Double
    Private fDemandRate As Double
	Private fTotalControlKWh As Double
	Private fTotalControlIncentive As Double

    ''' <summary>
    ''' Sum of TotalCost over the used line items, written to the Measure row's Cost by SaveData.
    ''' </summary>
    Private fTotalCost As Double
    ''' <summary>
    ''' Baseline and proposed totals filled by LoadData and passed to SaveMeasureResults.
    ''' </summary>
    Private SavingsRes As CalcResults.CALC_RESULTS

	Private LightingTableDefs As Hashtable

	Private bHasMaybeItemized As Boolean

	Private fElectricRate As Double
    Private bSimplePayback As Boolean

	''' <summary>
	''' Validation and saving come first. The form is hidden and pushed only when the comparison
	''' form reports that it was shown; otherwise this form stays visible.
	''' </summary>
	Private Sub cmdDoComparison_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDoComparison.Click
        If Not CheckRequired(Me) Then Exit Sub

        SaveData()
        SavePosition(Me, False)

        If frmCalcSavingsComparison.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID) Then
            PushForm(Me)
            Me.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Back navigation saves without running CheckRequired, unlike the Finish and Next paths.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
        SaveData()
        SavePosition(Me, False)
        GotoPrevPage(Me)
    End Sub
    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
        HandleHelpButton(Me, "")
    End Sub
    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
        SaveData()
        SavePosition(Me, False)
        GotoMainPage(Me)
    End Sub
    ''' <summary>
    ''' Next takes the same path as Finish.
    ''' </summary>
    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
        cmdOK_Click(Me, New System.EventArgs())
    End Sub
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
        'Do data validation and save data

        If Not CheckRequired(Me) Then Exit Sub

        SaveData()
        SavePosition(Me, False)

        ' In the 2001 project year another form follows. It is shown and this form is pushed
        ' before DoFormDisplay runs, so that form can return here. In other years the measure is
        ' ended.
        If iProjectYear = 2001 Then
            frmPeak.DefInstance.Show()
            PushForm(Me)
            Me.Visible = False
            frmPeak.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
        Else
            EndMeasure(Me, iCurMeasureID)
        End If

    End Sub

	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
		
		SaveData()
		
		' SaveData only writes to WorkingDatabase. The copy call comes after it so that the
		' freshly saved values are included.
		CopyFromWorkingDB(Nothing)
		
	End Sub
	
	''' <summary>
	''' Called from other forms. It recalculates, shows or hides the payback labels and, in step
	''' mode, reports the totals and moves on by itself.
	''' </summary>
	Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)

        If iProjectYear = 2001 Then
            cmdDoComparison.Visible = True
        Else
            cmdDoComparison.Visible = False
        End If

        fIncentRate = getMeasureIncentiveRate(iMeasID)
        fDemandRate = getMeasureTypeDemandIncentiveRate(31) '2013 CCT - ECAP 'RETC

        RecalcSavings(iProjID, iSponID, iSiteID, iMeasID, False)

        ' The payback labels appear only when LoadData found the project's IncludePaybackCalc flag
        ' set, and LoadData reads that flag only from 2005 on.
        If iProjectYear >= 2005 And bSimplePayback Then
            lblPaybackCalcDesc.Visible = True
            lblPaybackCalc.Visible = True
            lblPaybackCalcDesc.Text = "Simple Payback, estimated (@ $" & Format(fElectricRate, "0.00") & " kWh/yr)"
        Else
            lblPaybackCalcDesc.Visible = False
            lblPaybackCalc.Visible = False
        End If

        Me.Visible = True
		Me.Refresh()
		
		' In step mode, cmdOK_Click runs right after the message. If CheckRequired fails there,
		' the form stays shown instead of moving on.
		If iEntryMode = DataEntryMode.MODE_STEP Then
			'Put up a message with the user results, and automatically go on
			Dim sMsg As String
			
			sMsg = "Your total estimated savings and incentive are:"
            ' Reads the totals row, which is the last grid row: column 5 holds kW saved and column
            ' 6 holds kWh saved. The dollar figure is fTotalIncentive, not a grid cell.
            sMsg = sMsg & Chr(13) & Chr(10) & vbTab & gridSummary.get_TextMatrix(gridSummary.Rows - 1, 5) & " kW"
            sMsg = sMsg & Chr(13) & Chr(10) & vbTab & gridSummary.get_TextMatrix(gridSummary.Rows - 1, 6) & " kWh/year"
            sMsg = sMsg & Chr(13) & Chr(10) & vbTab & VB6.Format(fTotalIncentive, "$#,##0.00")
            sMsg = sMsg & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Press OK to continue."
			
			MsgBox(sMsg, CType(MsgBoxStyle.Information + MsgBoxStyle.OkOnly, MsgBoxStyle), "CALRENEX")
			cmdOK_Click(Me, New System.EventArgs())
		End If
		
	End Sub
	
	''' <summary>
	''' Can run without showing the form; passing bUnload as True closes it once the results are
	''' stored. The rates must be set before LoadData because DisplayRow multiplies by them.
	''' </summary>
	Public Sub RecalcSavings(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short, ByRef bUnload As Boolean)
		
		Dim iMeasType As MeasureType
		Dim iNumSheets As Short
		
		iCurProjID = iProjID
		iCurSponID = iSponID
		iCurSiteID = iSiteID
		iCurMeasureID = iMeasID
		
		iMeasType = LookupMeasureType(iCurMeasureID)
		
		' The header shows this form as sheet 4 of the number of sheets the measured-savings
		' method has for this measure type.
		iNumSheets = SheetsPerMeasure(iMeasType, CalcMethod.METHOD_MEASURED_SAVINGS)
		
		SetFormHeader(Me, "Lighting - Savings Summary", "Sheet 4 of " & CStr(iNumSheets))
        fIncentRate = getMeasureIncentiveRate(iMeasID)
        ' fDemandRate is fetched with a fixed argument rather than iMeasID, so it is the same for
        ' every measure.
        fDemandRate = getMeasureTypeDemandIncentiveRate(31) '2013 CCT - ECAP 'RETC

        LoadData()
		' Saving straight after loading stores the recalculated totals even if the user never
		' presses a button.
		SaveData()
		
		If bUnload Then Close()
		
	End Sub
	
	Private Sub frmPeakLighting3_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		PositionForm(Me, False)
	End Sub
	
	''' <summary>
	''' The position is saved here so that PositionForm can restore it when the form is activated
	''' again.
	''' </summary>
	Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
		
		SavePosition(Me, False)
		
	End Sub
	
    Private Sub frmPeakLighting3_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)

        cmdDoComparison.Text = "Compare to " & CalcMethodID2Name(CalcMethod.METHOD_CALC_SAVINGS)

        ' Row 0 holds group titles repeated over neighbouring columns, and merging lets equal
        ' neighbours show as one heading.
        gridSummary.set_MergeRow(0, True)

        ' Row 1 is doubled in height because several of its headings use vbCrLf to span two lines.
        gridSummary.set_RowHeight(1, gridSummary.get_RowHeight(1) * 2)

        gridSummary.set_TextMatrix(0, 0, "")
        gridSummary.set_TextMatrix(0, 1, "Baseline Energy Usage")
        gridSummary.set_TextMatrix(0, 2, "Baseline Energy Usage")
        gridSummary.set_TextMatrix(0, 3, "Proposed Energy Usage")
        gridSummary.set_TextMatrix(0, 4, "Proposed Energy Usage")
        gridSummary.set_TextMatrix(0, 5, "Savings")
        gridSummary.set_TextMatrix(0, 6, "Savings")
        gridSummary.set_TextMatrix(0, 7, "Savings")
        gridSummary.set_TextMatrix(0, 8, "Savings")
		
		gridSummary.set_TextMatrix(0, 9, "Control Savings")
		gridSummary.set_TextMatrix(0, 10, "Control Savings")
		
		gridSummary.set_TextMatrix(1, 0, "Line Item")
		gridSummary.set_TextMatrix(1, 1, "Total kW")
        gridSummary.set_TextMatrix(1, 2, "Energy Usage" & vbCrLf & "(kWh)")
		gridSummary.set_TextMatrix(1, 3, "Total kW")
        gridSummary.set_TextMatrix(1, 4, "Energy Usage" & vbCrLf & "(kWh)")
		gridSummary.set_TextMatrix(1, 5, "kW Saved")
		gridSummary.set_TextMatrix(1, 6, "kWh Saved")
        gridSummary.set_TextMatrix(1, 7, "kW Incentive" & vbCrLf & "Payment ($)")
        gridSummary.set_TextMatrix(1, 8, "kWh Incentive" & vbCrLf & "Payment ($)")

		gridSummary.set_TextMatrix(1, 9, "kWh Saved")
        gridSummary.set_TextMatrix(1, 10, "kWh Incentive" & vbCrLf & "Payment ($)")

        ' Eleven columns: 0 is the line item, 1 to 4 are baseline and proposed kW and kWh, 5 to 8
        ' are savings and incentives, and 9 and 10 are control savings.
        gridSummary.set_ColWidth(0, 725)
        gridSummary.set_ColWidth(1, 800)
        gridSummary.set_ColWidth(2, 1200)
        gridSummary.set_ColWidth(3, 800)
        gridSummary.set_ColWidth(4, 1200)
        gridSummary.set_ColWidth(5, 850)
        gridSummary.set_ColWidth(6, 950)

		gridSummary.set_ColWidth(7, 1300)
		gridSummary.set_ColWidth(8, 1300)
		gridSummary.set_ColWidth(9, 950)
		gridSummary.set_ColWidth(10, 1300)
		
		PositionForm(Me, False)
		SetToolTips(Me)
		
	End Sub
	
	Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
		' Returning without calling the base handler cancels the window close when
		' HandleQueryUnload refuses it.
		If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And &HFFF0) = SC_CLOSE Then
			If Not HandleQueryUnload(Me) Then
				Exit Sub
			End If
		End If
        MyBase.WndProc(m)
    End Sub
	''' <summary>
	''' Rebuilds everything from the database. It resets the totals, strips the grid back to its
	''' header rows and totals row, then loads the 20 line items in order. Each used item gets a
	''' grid row, and the rounded per-row figures are summed into SavingsRes.
	''' </summary>
	Private Sub LoadData()
		Dim iRow As Short
		
		Dim dHeat As Double
		
		' Index 1 is baseline and index 2 is proposed; index 0 is not used.
		Dim oldkw(2), oldkwh(2), oldhour(2) As Double
		Dim oldRs As ADODB.Recordset
		Dim oldsql As String
		
		' A new table is made on each load so that a second load does not add duplicate keys,
		' which Hashtable.Add rejects.
		LightingTableDefs = New Hashtable
		
		oldsql = "SELECT * FROM PeakLightingTableDefs ORDER BY ID"
        oldRs = WorkingDatabase.Execute(oldsql, Nothing, -1)
        Do While Not oldRs.EOF
			LightingTableDefs.Add(oldRs.Fields("ID").Value, SafeCStr(oldRs.Fields("Description")))
            oldRs.MoveNext()
        Loop
        oldRs.Close()
		
		lblItemizedWarning.Visible = False
		bHasMaybeItemized = False
		
		If iProjectYear >= 2005 Then
            bSimplePayback = LookupIntegerField("IncludePaybackCalc", "Project", "ID=" & iCurProjID, 0, Nothing) > 0
            fElectricRate = getElectricRate(iCurProjID)
		Else
			bSimplePayback = False
		End If
		
		' Totals are zeroed here because LoadData runs again on every RecalcSavings.
		oldkw(1) = 0
		oldhour(1) = 0
		oldkwh(1) = 0
        oldkw(2) = 0
        oldhour(2) = 0
        oldkwh(2) = 0

        fTotalIncentive = 0
        fTotalCost = 0
        fTotalControlKWh = 0
        fTotalControlIncentive = 0

        ' Removes rows at index 2 until only the two header rows and the totals row remain.
        ' DisplayRow then inserts each used item just above the totals row, so data rows start at
        ' row 2 in line-item order.
        Do While gridSummary.Rows > 3
            gridSummary.RemoveItem(2)
        Loop

        For iRow = 1 To 20


            CurInfo(iRow) = New PeakLightingInfo()
			
            CurInfo(iRow).LoadFromDB(iCurMeasureID, iRow, WorkingDatabase)

            ' LightingType -1 marks an unused line item. It gets no grid row and adds nothing to
            ' the totals.
            If CurInfo(iRow).LightingType <> -1 Then
				Dim iloop As Short
                For iloop = 1 To 2

                    Dim temp As Double
				
                    ' Both baseline (iloop 1) and proposed (iloop 2) kWh use the baseline hours
                    ' OpHours(0), as DisplayRow does. Each row is rounded before adding, so totals
                    ' equal the sum of the displayed rows; for example, 0.238 kW and 0.26 kW add
                    ' as 0.2 + 0.3 = 0.5.
                    temp = CurInfo(iRow).NumFixtures(iloop - 1) * CurInfo(iRow).WattsPerFix(iloop - 1) / 1000
                    dHeat = temp * CurInfo(iRow).OpHours(0)

                    oldhour(iloop) += CurInfo(iRow).OpHours(iloop - 1)
                    oldkw(iloop) += Math.Round(temp, 1)
                    oldkwh(iloop) += Math.Round(dHeat)
                Next iloop
				
				' Cost is added only for used items; unused items are skipped.
				fTotalCost = fTotalCost + CurInfo(iRow).TotalCost
				
			End If
			
			DisplayRow(iRow)
        Next iRow


        ' Therms and full-load hours are stored as 0 on both sides; only kW, kWh and the summed
        ' hours carry values.
        SavingsRes.dBaselineHourFL = 0
        SavingsRes.dBaselineHourMod = oldhour(1)
        SavingsRes.dBaselineKW = oldkw(1)
        SavingsRes.dBaselineKWH = oldkwh(1)
        SavingsRes.dBaselineTherms = 0

        SavingsRes.dProposedHourFL = 0
        SavingsRes.dProposedHourMod = oldhour(2)
        SavingsRes.dProposedKW = oldkw(2)
        SavingsRes.dProposedKWH = oldkwh(2)
        SavingsRes.dProposedTherms = 0

        DisplayTotals()

        lblItemizedWarning.Visible = bHasMaybeItemized

    End Sub
	
	''' <summary>
	''' Requires LoadData to have run first, because every CurInfo element is read and grid values
	''' are looked up by row. Writes the summary results, the measure cost and, for each existing
	''' PeakLightingDetail row, the pre-deadline, control and post-deadline figures.
	''' </summary>
	Private Sub SaveData()
        Dim iRow As Integer
        Dim calcinfo As CalcLightingInfo
        Dim iteminfo As ItemizedMeasureInfo
        Dim RS As ADODB.Recordset
        Dim iGridRow As Integer

        SaveMeasureResults(iCurMeasureID, SavingsRes, fTotalIncentive)

        RS = New ADODB.Recordset
        RS.Open("SELECT * FROM Measure WHERE ID=" & iCurMeasureID, WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
        If Not RS.EOF Then
            RS.Fields("Cost").Value = fTotalCost
            RS.Update()
        End If
        RS.Close()

        ' iGridRow follows the grid row of the current line item. It starts at 1 and becomes 2 for
        ' the first used item, matching the order DisplayRow inserted them. Unused items keep the
        ' previous value, but GridValue returns 0 for them.
        iGridRow = 1
        For iRow = 1 To 20
            If CurInfo(iRow).LightingType > -1 Then iGridRow = iGridRow + 1
            ' The same Recordset object is reopened after Close for each line item, and detail
            ' rows that do not exist are skipped.
            RS.Open("SELECT * FROM PeakLightingDetail WHERE ID=" & iCurMeasureID & " AND LineItem=" & iRow, WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
            If Not RS.EOF Then
                RS.Fields("MaybeItemized").Value = IIf(CurInfo(iRow).MaybeItemized, 1, 0)
                ' The pre-deadline incentive is the kW incentive plus the kWh incentive read back
                ' from the grid cells, so it stores the figures as displayed.
                RS.Fields("PreDeadlineIncentive").Value = GridValue(CurInfo(iRow).LightingType > -1, iGridRow, 7) + GridValue(CurInfo(iRow).LightingType > -1, iGridRow, 8)
                RS.Fields("PreDeadlineSavedkWh").Value = SafeCDbl(GetSavedkWh(CurInfo(iRow)))
                RS.Fields("PostDeadlineComprehensive").Value = IsComprehensive(CurInfo(iRow))

                RS.Fields("ControlSavedkWh").Value = GridValue(CurInfo(iRow).LightingType > -1, iGridRow, 9)
                RS.Fields("ControlIncentive").Value = GridValue(CurInfo(iRow).LightingType > -1, iGridRow, 10)

                calcinfo = New CalcLightingInfo()
                iteminfo = New ItemizedMeasureInfo()

                ' ConvertToNormal fills a calculated-lighting view and an itemized view of the
                ' same line. A positive itemized incentive selects the itemized figures; otherwise
                ' the calculated ones are used.
                CurInfo(iRow).ConvertToNormal(calcinfo, iteminfo)
                If GetItemizedIncentive(iteminfo) > 0 Then
                    RS.Fields("PostDeadlineSavedkWh").Value = GetItemizedKWh(iteminfo)
                    RS.Fields("PostDeadlineIncentive").Value = GetItemizedIncentive(iteminfo)
                Else
                    RS.Fields("PostDeadlineSavedkWh").Value = GetSavedkWh(calcinfo)
                    RS.Fields("PostDeadlineIncentive").Value = GetCalculatedIncentive(calcinfo)
                End If

                RS.Update()
            End If
            RS.Close()
        Next iRow
    End Sub

	''' <summary>
	''' Returns 0 for unused line items instead of reading a grid row that belongs to another item.
	''' </summary>
	Private Function GridValue(ByVal bUsed As Boolean, ByVal iGridRow As Integer, ByVal iCol As Integer) As Double
		If bUsed Then
			GridValue = SafeCDbl(gridSummary.get_TextMatrix(iGridRow, iCol))
		Else
			GridValue = 0
		End If
	End Function

	''' <summary>
	''' Adds one grid row for a used line item, adds its incentive and control figures to the
	''' running totals, and fills columns 1 to 10.
	''' </summary>
	Private Sub DisplayRow(ByRef iRow As Short)

		If iRow < 1 Or iRow > 20 Then Exit Sub
		
		
		If CurInfo(iRow).LightingType > - 1 Then
            ' Inserting at Rows-1 places the new row just above the totals row, so afterwards it
            ' sits at Rows-2.
            gridSummary.AddItem(CStr(iRow), gridSummary.Rows - 1)
			
			
			Dim Newkw As Double
			Dim Oldkw1, Oldkwh1, Oldhour1 As Double
			Dim Oldkw2, Oldkwh2, Oldhour2 As Double
			
			' kW is rounded to 0.1 for display, but kWh is computed from the unrounded kW. For
			' example, 10 fixtures at 100 W over 3000 h, with 10 at 60 W proposed, give 1.0 kW and
			' 3000 kWh against 0.6 kW and 1800 kWh.
			Newkw = CurInfo(iRow).NumFixtures(0) * CurInfo(iRow).WattsPerFix(0) / 1000

            Oldkw1 = Math.Round(Newkw, 1)
            Oldhour1 = CurInfo(iRow).OpHours(0)
            Oldkwh1 = Math.Round(Newkw * Oldhour1)
			
			'This is the proposed quantities
			Newkw = CurInfo(iRow).NumFixtures(1) * CurInfo(iRow).WattsPerFix(1) / 1000

            Oldkw2 = Math.Round(Newkw, 1)
            Oldhour2 = CurInfo(iRow).OpHours(1)
            ' Proposed kWh uses the baseline hours Oldhour1, so the kWh saving reflects only the
            ' change in fixture load.
            Oldkwh2 = Math.Round(Newkw * Oldhour1)
			
			Dim dIncentive As Double, dControlkWh As Double
			' GetPeakIncentive rounds kW before computing kWh, so fTotalIncentive can differ from
			' the sum of columns 7 and 8 shown for the row.
			dIncentive = GetPeakIncentive(CurInfo(iRow))
			fTotalIncentive = fTotalIncentive + dIncentive
			
			
			'estimate time control would have run if peers were not installed
			'Savings kWh = peer kW * (Max possible hours - peer hours)
			
			If CurInfo(iRow).HasOtherControl Then
				' Continuing the example with a control present and 2000 proposed hours: 0.6 kW ×
				' (3000 − 2000) = 600 kWh. When proposed hours are not below baseline hours there
				' is no control saving.
				If Oldhour2 < Oldhour1 Then
					dControlkWh = Math.Round(Oldkw2 * (Oldhour1 - Oldhour2))
				Else
					dControlkWh = 0
				End If
			Else
				dControlkWh = 0
			End If
			
			fTotalControlKWh = fTotalControlKWh + dControlkWh
			fTotalControlIncentive = fTotalControlIncentive + dControlkWh * fIncentRate

            gridSummary.set_TextMatrix(gridSummary.Rows - 2, 1, VB6.Format(Oldkw1, "#,##0.0"))
            gridSummary.set_TextMatrix(gridSummary.Rows - 2, 2, VB6.Format(Oldkwh1, "#,##0"))
            gridSummary.set_TextMatrix(gridSummary.Rows - 2, 3, VB6.Format(Oldkw2, "#,##0.0"))
            gridSummary.set_TextMatrix(gridSummary.Rows - 2, 4, VB6.Format(Oldkwh2, "#,##0"))

            ' Savings are baseline minus proposed and go negative when proposed use is higher.
            ' Column 7 applies the demand rate to kW; columns 8 and 10 apply the energy rate to
            ' kWh.
            gridSummary.set_TextMatrix(gridSummary.Rows - 2, 5, VB6.Format(Oldkw1 - Oldkw2, "#,##0.0"))
            gridSummary.set_TextMatrix(gridSummary.Rows - 2, 6, VB6.Format(Oldkwh1 - Oldkwh2, "#,##0"))
            gridSummary.set_TextMatrix(gridSummary.Rows - 2, 7, VB6.Format((Oldkw1 - Oldkw2) * fDemandRate, "$#,##0.00"))
            gridSummary.set_TextMatrix(gridSummary.Rows - 2, 8, VB6.Format((Oldkwh1 - Oldkwh2) * fIncentRate, "$#,##0.00"))

            gridSummary.set_TextMatrix(gridSummary.Rows - 2, 9, VB6.Format(dControlkWh, "#,##0"))
            gridSummary.set_TextMatrix(gridSummary.Rows - 2, 10, VB6.Format(dControlkWh * fIncentRate, "$#,##0.00"))

        End If

    End Sub
	
	''' <summary>
	''' Fills the totals row from SavingsRes and the control sums, so it must follow LoadData's pass
	''' over the rows.
	''' </summary>
	Private Sub DisplayTotals()


        gridSummary.set_TextMatrix(gridSummary.Rows - 1, 0, "Total")
        gridSummary.set_TextMatrix(gridSummary.Rows - 1, 1, VB6.Format(SavingsRes.dBaselineKW, "#,##0.0"))
        gridSummary.set_TextMatrix(gridSummary.Rows - 1, 2, VB6.Format(SavingsRes.dBaselineKWH, "#,##0"))
        gridSummary.set_TextMatrix(gridSummary.Rows - 1, 3, VB6.Format(SavingsRes.dProposedKW, "#,##0.0"))
        gridSummary.set_TextMatrix(gridSummary.Rows - 1, 4, VB6.Format(SavingsRes.dProposedKWH, "#,##0"))
        gridSummary.set_TextMatrix(gridSummary.Rows - 1, 5, VB6.Format(SavingsRes.dBaselineKW - SavingsRes.dProposedKW, "#,##0.0"))
        gridSummary.set_TextMatrix(gridSummary.Rows - 1, 6, VB6.Format(SavingsRes.dBaselineKWH - SavingsRes.dProposedKWH, "#,##0"))
        gridSummary.set_TextMatrix(gridSummary.Rows - 1, 7, VB6.Format((SavingsRes.dBaselineKW - SavingsRes.dProposedKW) * fDemandRate, "$#,##0.00"))
        gridSummary.set_TextMatrix(gridSummary.Rows - 1, 8, VB6.Format((SavingsRes.dBaselineKWH - SavingsRes.dProposedKWH) * fIncentRate, "$#,##0.00"))

        gridSummary.set_TextMatrix(gridSummary.Rows - 1, 9, VB6.Format(fTotalControlKWh, "#,##0"))
        gridSummary.set_TextMatrix(gridSummary.Rows - 1, 10, VB6.Format(fTotalControlIncentive, "$#,##0.00"))

        ' The payback call receives the measure cost, the kWh incentive only (without the kW
        ' demand incentive) and the kWh saving valued at fElectricRate.
        If iProjectYear >= 2005 And bSimplePayback Then
            Dim fpayback As Double
            fpayback = CalculateSimplePayback(getMeasureCost(iCurMeasureID), (SavingsRes.dBaselineKWH - SavingsRes.dProposedKWH) * fIncentRate, (SavingsRes.dBaselineKWH - SavingsRes.dProposedKWH) * fElectricRate, MeasureType.TYPE_BELRAVEL_PEAK_LIGHTING, CalcMethod.METHOD_MEASURED_SAVINGS)
            lblPaybackCalc.Text = Format(fpayback, "0.0 years")
        End If

    End Sub
	
	''' <summary>
	''' Returns the prescribed measure's LightingMeasure value for an itemized line, or 1 or 0 from
	''' the lamp-type test otherwise. A failed query gives 0.
	''' </summary>
	Private Function IsComprehensive(ByVal info As PeakLightingInfo) As Integer
		Dim rs As ADODB.Recordset
		Dim sSQL As String
		
		Dim calcinfo As CalcLightingInfo
		Dim iteminfo As ItemizedMeasureInfo

        calcinfo = New CalcLightingInfo()
        iteminfo = New ItemizedMeasureInfo()
		
        info.ConvertToNormal(calcinfo, iteminfo)
		If GetItemizedIncentive(iteminfo) > 0 Then
            IsComprehensive = LookupIntegerField("LightingMeasure", "PrescribedMeasureInformation", "ID=" & iteminfo.MeasureIndex, 0, Nothing)
		Else
			
			' Any ComprehensiveLightingTest row that matches both the baseline and the proposed
			' lamp type counts as comprehensive.
			sSQL = "SELECT * FROM ComprehensiveLightingTest WHERE LampTypeIDE=" & calcinfo.LampType(0) & " AND LampTypeIDP=" & calcinfo.LampType(1)
			Try
				rs = WorkingDatabase.Execute(sSQL, Nothing, -1)
				IsComprehensive = CInt(IIf(rs.EOF, 0, 1))
				rs.Close()
			Catch excep As Exception
				IsComprehensive = 0
			End Try
			
		End If
	End Function
	
	''' <summary>
	''' Rounds each kW to 0.1 first, then multiplies both sides by the baseline hours; CInt rounds
	''' halves to even. For example, 20 × 40 W = 0.8 kW and 12 × 32 W = 0.384, rounded to 0.4 kW, at
	''' 2500 h give 2000 − 1000 = 1000 kWh.
	''' </summary>
	Private Function GetSavedkWh(ByVal info As CalcLightingInfo) As Double
		
		Dim dOldkw As Double
		Dim dOldhour As Double
		Dim dOldkwh As Double
		
		Dim dNewkw As Double
		Dim dNewhour As Double
		Dim dNewkwh As Double
		
		dOldkw = Math.Round(info.NumFixtures(0) * info.WattsPerFix(0) / 1000, 1)
		dOldhour = info.OpHours(0)
		dOldkwh = CInt(dOldkw * dOldhour)
		
		dNewkw = Math.Round(info.NumFixtures(1) * info.WattsPerFix(1) / 1000, 1)
		dNewhour = info.OpHours(1)
		dNewkwh = CInt(dNewkw * dOldhour)
		
		GetSavedkWh = dOldkwh - dNewkwh
		
	End Function
	
	Private Function GetCalculatedIncentive(ByVal info As CalcLightingInfo) As Double
        GetCalculatedIncentive = GetSavedkWh(info) * fIncentRate
    End Function
	
	''' <summary>
	''' Uses the same kWh rule as GetSavedkWh and adds the kW reduction at fDemandRate. In that
	''' example the result is 1000 × fIncentRate + 0.4 × fDemandRate.
	''' </summary>
	Private Function GetPeakIncentive(ByVal info As PeakLightingInfo) As Double
		
		Dim dOldkw As Double
		Dim dOldhour As Double
		Dim dOldkwh As Double
		
		Dim dNewkw As Double
		Dim dNewhour As Double
		Dim dNewkwh As Double
		
		dOldkw = Math.Round(info.NumFixtures(0) * info.WattsPerFix(0) / 1000, 1)
		dOldhour = info.OpHours(0)
		dOldkwh = CInt(dOldkw * dOldhour)
		
		dNewkw = Math.Round(info.NumFixtures(1) * info.WattsPerFix(1) / 1000, 1)
		dNewhour = info.OpHours(1)
		dNewkwh = CInt(dNewkw * dOldhour)
        GetPeakIncentive = (dOldkwh - dNewkwh) * fIncentRate + (dOldkw - dNewkw) * fDemandRate

    End Function
	
	''' <summary>
	''' Saved kWh for an itemized line is the quantity times the per-unit energy savings.
	''' </summary>
	Private Function GetItemizedKWh(ByVal info As ItemizedMeasureInfo) As Double
        GetItemizedKWh = info.Quantity * info.EnergySavings
    End Function
	
	''' <summary>
	''' A result of 0, such as from a zero quantity, makes SaveData and IsComprehensive take the
	''' calculated path instead.
	''' </summary>
	Private Function GetItemizedIncentive(ByVal info As ItemizedMeasureInfo) As Double
        GetItemizedIncentive = info.Quantity * info.UnitPrice
    End Function
	
	Private Function MaybeItemized(ByVal iRow As Short) As Boolean
		Dim new_lamp1, new_ballast1 As String
		Dim new_lamp2, new_ballast2 As String
		Dim new_LampsPerFix1, new_LampsPerFix2 As Integer
		Dim new_wattsperfix1, new_wattsperfix2 As Double
		
		new_lamp1 = SafeCStr(LightingTableDefs.Item(SafeCInt(CurInfo(iRow).LampType(1))))
		new_ballast1 = SafeCStr(LightingTableDefs.Item(SafeCInt(CurInfo(iRow).BallastType(1))))
		new_LampsPerFix1 = SafeCInt(LightingTableDefs.Item(SafeCInt(CurInfo(iRow).LampsPerFix(1))))
		new_wattsperfix1 = CurInfo(iRow).WattsPerFix(1)
		
		new_lamp2 = SafeCStr(LightingTableDefs.Item(SafeCInt(CurInfo(iRow).LampType(2))))
		new_ballast2 = SafeCStr(LightingTableDefs.Item(SafeCInt(CurInfo(iRow).BallastType(2))))
		new_LampsPerFix2 = SafeCInt(LightingTableDefs.Item(SafeCInt(CurInfo(iRow).LampsPerFix(2))))
		new_wattsperfix2 = CurInfo(iRow).WattsPerFix(2)

        If new_lamp1 Is Nothing Or
           new_ballast1 Is Nothing Or
           new_lamp2 Is Nothing Or
           new_ballast2 Is Nothing Then

            MaybeItemized = False
        Else
            If new_lamp2.Equals("CF/SCRWN") And (new_lamp1.StartsWith("I") Or (new_lamp1.StartsWith("H") And Not new_lamp1.StartsWith("HPS"))) Then
                'T12 incandescent or halogen
                MaybeItemized = True
            ElseIf new_lamp2.StartsWith("CF") And Not new_lamp2.Equals("CF/SCRWN") And new_ballast2.StartsWith("EB") And (new_lamp1.StartsWith("I") Or (new_lamp1.StartsWith("H") And Not new_lamp1.StartsWith("HPS")) Or new_lamp1.StartsWith("MV")) Then
                'T8 or T12
                MaybeItemized = True
            ElseIf ((new_lamp2.Equals("MH") And new_wattsperfix2 >= 400) Or
                    (new_lamp2.Equals("MH/PS")) Or
                    (new_lamp2.Equals("MV"))) And (new_lamp1.StartsWith("I") Or new_lamp1.StartsWith("MV")) Then
                'MH400 or above or MV
                MaybeItemized = True
            ElseIf new_lamp2.Equals("MH/PS") And new_wattsperfix2 < 400 And (new_lamp1.Equals("MH") And new_wattsperfix1 >= 400) Then
                'MH350
                MaybeItemized = True
            ElseIf new_lamp2.Equals("ELED") And new_lamp1.Equals("EI") Then
                'Ballast upgrade for wall pack
                MaybeItemized = True
            ElseIf (new_lamp2.StartsWith("F/T8") Or new_lamp2.StartsWith("F/T5")) And (new_LampsPerFix2 = 4 Or new_LampsPerFix2 = 6) And new_ballast2.StartsWith("EB") Then
                If new_lamp1.StartsWith("I") Or (new_lamp1.StartsWith("H") And Not new_lamp1.Equals("HPS")) Or new_lamp1.StartsWith("F/T12") Then
                    'T8 or T12
                    MaybeItemized = True
                ElseIf (new_lamp1.StartsWith("MV") Or new_lamp1.StartsWith("HPS") Or new_lamp1.Equals("MH")) And new_wattsperfix1 >= 400 Then
                    MaybeItemized = True
                Else
                    MaybeItemized = False
                End If
            ElseIf new_lamp2.StartsWith("F/T") And new_ballast2.StartsWith("EB") Then
                MaybeItemized = True
            Else
                MaybeItemized = False
            End If
        End If
	End Function
End Class
