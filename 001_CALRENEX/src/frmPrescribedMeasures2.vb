' Shows the second sheet of an itemized measure: a grid of line items with their incentives, costs
' and optional cost-cap adjustments, plus a totals row. RecalcSavings records the current project,
' sponsor, site and measure IDs, then LoadData reloads the measure, recomputes totals, fills the
' grid and persists the results through SaveData. LoadData must run before DisplayTotals or
' SaveData so that the module-level totals are current. The navigation handlers save first and
' then move to the main page, the previous page or the end of the measure.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Public Class frmPrescribedMeasures2
	Inherits System.Windows.Forms.Form
	
	' Prescribed Measures Form - Sheet #2 of 2
	
	Private Shared m_vb6FormDefInstance As frmPrescribedMeasures2
	Private Shared m_InitializingDefInstance As Boolean
	
	''' <summary>
	''' Set by RecalcSavings and read by LoadData and SaveData to pick the records to load and
	''' write.
	''' </summary>
	Private iCurProjID As Short
	Private iCurSponID As Short
	Private iCurSiteID As Short
    Private iCurMeasureID As Short
	
	''' <summary>
	''' Cleared and refilled from storage on every LoadData call, so edits made elsewhere show up on
	''' reload.
	''' </summary>
	Private CurInfo As PrescribedMeasuresFuncs.PrescribedMeasure
	
	Private fTotalIncentive As Double
	Private fTotalCost As Double
	''' <summary>
	''' Holds the summed line-item savings as the baseline values, with the proposed values zeroed,
	''' before it is passed to SaveMeasureResults.
	''' </summary>
	Private SavingsRes As CalcResults.CALC_RESULTS
	Private fElectricRate As Double
	
	''' <summary>
	''' Set only for project years from 2005 onward, from the project's IncludePaybackCalc field.
	''' </summary>
	Private bSimplePayback As Boolean
	
	' additional values for cost cap calculations
	Private fTotalCostAdj As Double
	Private fTotalAdjIncentive As Double
	
	' variables for NPV calcs
	Private mLife As Integer
	Private mSalValE As Double
	Private mSalValP As Double
	
	'Customer Type added for Small Energy Projects V#5, Nov 2011
    Dim pCustomerType As Boolean ''Public - belong to CustomerFuncs 
	Dim pUtilityRate As Double ''Public - belong to CustomerFuncs
	Dim pDiscRate As Double ''Public - belong to CustomerFuncs
	
	''' <summary>
	''' Creates the form on first use and again whenever the previous instance was disposed, so
	''' callers never get a closed form back.
	''' </summary>
	Public Shared Property DefInstance() As frmPrescribedMeasures2
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmPrescribedMeasures2()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmPrescribedMeasures2)
			m_vb6FormDefInstance = Value
		End Set
	End Property
    
    ''' <summary>
    ''' Recomputes and saves the measure, then shows the form; in step mode it also reports the
    ''' total and finishes the measure without waiting for the user.
    ''' </summary>
    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
        If iAppState = ApplicationState.APP_CALC Then SpcNavBar1.NextEnabled = False 'No Next Button in Calculator Mode
        
        ' Retrieve Savings for this Measure
        SetFormHeader(Me, "Itemized (Express Efficiency) Measure - " & LookupMeasureTypeStr(iMeasID), "Sheet 2 of 2")
        ' bUnload is False so the form stays open for display.
        RecalcSavings(iProjID, iSponID, iSiteID, iMeasID, False)
        
        Dim mInfo As EndUseType
        mInfo = GetEndUseID(iMeasID)
        
        lblPBPlabel.Visible = False
        lblNPVLable.Visible = False
        lblIRRlabel.Visible = False

        lblPBP.Visible = False
        lblNPV.Visible = False
        lblIRR.Visible = False
        
        Me.Visible = True
        Me.Refresh()
        
        ' if we're in step mode, display the total incentive then move on
        If iEntryMode = DataEntryMode.MODE_STEP Then
            Dim strMsg As String
            strMsg = "Your total estimated incentive is:"
            strMsg = strMsg & vbCrLf & vbTab & gridSummary.TextMatrix(gridSummary.Rows - 1, 4)
            strMsg = strMsg & vbCrLf & vbCrLf & "Press OK to continue."
            MsgBox(strMsg, MsgBoxStyle.Information, "CALRENEX")
            ' Runs the same path as the Finish button, which may stop if CheckRequired fails.
            cmdOK_Click(Me, New System.EventArgs())
        End If
    End Sub
	
	''' <summary>
	''' Any caller can use this to refresh and persist a measure's totals; with bUnload True it
	''' closes the form afterwards.
	''' </summary>
	Public Sub RecalcSavings(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short, ByRef bUnload As Boolean)
		iCurProjID = iProjID
		iCurSponID = iSponID
		iCurSiteID = iSiteID
		iCurMeasureID = iMeasID
		
		SetFormHeader(Me, "Savings Summary - " & LookupMeasureTypeStr(iCurMeasureID), "Sheet 2 of 2")
		
		Call LoadData()
		If bUnload Then Me.Close()
	End Sub
	
	Private Sub LoadData()
        Dim numlineitems As Short
		Dim ikW As Double
		Dim ikWh As Double
		Dim iTherms As Double
		
		Dim fIncentive As Double
        Dim fCap As Double
		
		' For earlier project years the electric rate is not fetched, so fElectricRate keeps
		' whatever value it held before.
		If iProjectYear >= 2005 Then
			bSimplePayback = (LookupIntegerField("IncludePaybackCalc", "Project", "ID=" & CStr(iCurProjID), 0, Nothing) > 0)
			fElectricRate = getElectricRate(iCurProjID)
		Else
			bSimplePayback = False
		End If
		
		fTotalIncentive = 0
		fTotalCost = 0
		fTotalCostAdj = 0
		fTotalAdjIncentive = 0
		ikWh = 0
		ikW = 0
		iTherms = 0
		
		' clear current values
		Call CurInfo.Initialize()
		
        Call LoadPMMeasure(iCurMeasureID, CurInfo)
        
        ' remove line item rows from any earlier load, keeping the two header rows and the totals row
        Do While gridSummary.Rows > 3
            gridSummary.RemoveItem(2)
        Loop
        
        ' Totals are summed over all twenty slots, while DisplayRow adds a grid row only for slots
        ' with a positive MeasureIndex.
        For numlineitems = 1 To 20
            fTotalIncentive = fTotalIncentive + CurInfo.LineItems(numlineitems).Incentive
            fTotalCost = fTotalCost + CurInfo.LineItems(numlineitems).TotalCost
            ' Per-unit energy, demand and therm savings are scaled by quantity, for example 50 kWh
            ' times 4 units gives 200 kWh.
            ikWh = ikWh + (CurInfo.LineItems(numlineitems).EnergySavings * CurInfo.LineItems(numlineitems).Quantity)
            ikW = ikW + (CurInfo.LineItems(numlineitems).DemandReduction * CurInfo.LineItems(numlineitems).Quantity)
            iTherms = iTherms + (CurInfo.LineItems(numlineitems).ThermSavings * CurInfo.LineItems(numlineitems).Quantity)
            
            fCap = 0
            ' Calculator mode skips the cost cap, so fCap stays 0 and the adjusted incentive
            ' equals the raw incentive.
            If iAppState <> ApplicationState.APP_CALC Then
                ' compute cost cap
                fIncentive = CurInfo.LineItems(numlineitems).TotalCost * getUtilityCostsCap(CalcMethod.METHOD_PRESCRIBED, iDefaultProgramType)
                If CurInfo.LineItems(numlineitems).Incentive > fIncentive Then
                    fCap = CurInfo.LineItems(numlineitems).Incentive - fIncentive
                End If
                ' add to totals
                fTotalCostAdj = fTotalCostAdj + fCap
            End If
            ' In the example above this adds 600 minus 100, which is 500.
            fTotalAdjIncentive = fTotalAdjIncentive + (CurInfo.LineItems(numlineitems).Incentive - fCap)
            
            Call DisplayRow(numlineitems)
        Next numlineitems
		
		SavingsRes.dBaselineHourFL = 0
		SavingsRes.dBaselineHourMod = 0
		SavingsRes.dBaselineKW = ikW
		SavingsRes.dBaselineKWH = ikWh
		SavingsRes.dBaselineTherms = iTherms
		
		SavingsRes.dProposedHourFL = 0
		SavingsRes.dProposedHourMod = 0
		SavingsRes.dProposedKW = 0
		SavingsRes.dProposedKWH = 0
		SavingsRes.dProposedTherms = 0
		
		' The grid rows are already in place here, and DisplayTotals then writes into the last
		' row.
		Call SaveData()
		Call DisplayTotals()
	End Sub
	
	''' <summary>
	''' Inserts one grid row for a filled slot, recomputing that slot's cap in the same way as
	''' LoadData so the row matches the totals.
	''' </summary>
	Private Sub DisplayRow(ByRef iRow As Short)
		If iRow < 1 Or iRow > 20 Then Exit Sub
		If CurInfo.LineItems(iRow).MeasureIndex <= 0 Then Exit Sub

        Dim fIncentive As Double
        Dim fCap As Double
		
		' AddItem at index Rows-1 inserts above the totals row, so the new row sits at Rows-2
		' afterwards.
		gridSummary.AddItem(CStr(iRow), gridSummary.Rows - 1)
		gridSummary.TextMatrix(gridSummary.Rows - 2, 1) = CurInfo.LineItems(iRow).MeasureName
		gridSummary.TextMatrix(gridSummary.Rows - 2, 2) = Format(CurInfo.LineItems(iRow).UnitPrice, "Currency")
		gridSummary.TextMatrix(gridSummary.Rows - 2, 3) = CStr(CurInfo.LineItems(iRow).Quantity)
		gridSummary.TextMatrix(gridSummary.Rows - 2, 4) = Format(CurInfo.LineItems(iRow).Incentive, "Currency")
        If iAppState <> ApplicationState.APP_CALC Then
            gridSummary.TextMatrix(gridSummary.Rows - 2, 5) = Format(CurInfo.LineItems(iRow).TotalCost, "Currency")
            fCap = 0
            ' compute cost cap
            fIncentive = CurInfo.LineItems(iRow).TotalCost * getUtilityCostsCap(CalcMethod.METHOD_PRESCRIBED, iDefaultProgramType)
            If CurInfo.LineItems(iRow).Incentive > fIncentive Then
                fCap = CurInfo.LineItems(iRow).Incentive - fIncentive
            End If
            ' The cap columns are shown only when the cap applies per measure; otherwise they are
            ' hidden by the Load handler and filled with N/A.
            If CostCapAppliesTo(iDefaultProgramType, False) <> CostCapType.MEASURE Then
                gridSummary.TextMatrix(gridSummary.Rows - 2, 6) = "N/A"
                gridSummary.TextMatrix(gridSummary.Rows - 2, 7) = "N/A"
            Else
                gridSummary.TextMatrix(gridSummary.Rows - 2, 6) = Format(fCap, "Currency")
                gridSummary.TextMatrix(gridSummary.Rows - 2, 7) = Format(CurInfo.LineItems(iRow).Incentive - fCap, "Currency")
            End If
        Else
            gridSummary.TextMatrix(gridSummary.Rows - 2, 5) = "N/A"
            gridSummary.TextMatrix(gridSummary.Rows - 2, 6) = "N/A"
            gridSummary.TextMatrix(gridSummary.Rows - 2, 7) = Format(CurInfo.LineItems(iRow).Incentive, "Currency")
        End If
		
    End Sub

    ''' <summary>
    ''' Fills the last grid row, which LoadData keeps through every reload.
    ''' </summary>
    Private Sub DisplayTotals()
        gridSummary.TextMatrix(gridSummary.Rows - 1, 0) = "Total"
        gridSummary.TextMatrix(gridSummary.Rows - 1, 1) = ""
        gridSummary.TextMatrix(gridSummary.Rows - 1, 2) = ""
        gridSummary.TextMatrix(gridSummary.Rows - 1, 3) = ""
        gridSummary.TextMatrix(gridSummary.Rows - 1, 4) = Format(fTotalIncentive, "Currency")
        If iAppState <> ApplicationState.APP_CALC Then
            gridSummary.TextMatrix(gridSummary.Rows - 1, 5) = Format(fTotalCost, "Currency")
            If CostCapAppliesTo(iDefaultProgramType, False) <> CostCapType.MEASURE Then
                gridSummary.TextMatrix(gridSummary.Rows - 1, 6) = ""
                gridSummary.TextMatrix(gridSummary.Rows - 1, 7) = ""
            Else
                gridSummary.TextMatrix(gridSummary.Rows - 1, 6) = Format(fTotalCostAdj, "Currency")
                gridSummary.TextMatrix(gridSummary.Rows - 1, 7) = Format(fTotalAdjIncentive, "Currency")
            End If
        Else
            gridSummary.TextMatrix(gridSummary.Rows - 1, 5) = "N/A"
            gridSummary.TextMatrix(gridSummary.Rows - 1, 6) = "N/A"
            ' In calculator mode no cap is subtracted, so this equals fTotalIncentive.
            gridSummary.TextMatrix(gridSummary.Rows - 1, 7) = Format(fTotalAdjIncentive, "Currency")
        End If
    End Sub

    ''' <summary>
    ''' Persists the line items, the summed savings with the total incentive, and the summed cost
    ''' into the Measure table's Cost field.
    ''' </summary>
    Private Sub SaveData()
        ' save changed data
        Call SavePMMeasure(iCurMeasureID, CurInfo)

        ' update the database with the savings info
        Call SaveMeasureResults(iCurMeasureID, SavingsRes, fTotalIncentive)

        Dim rs As ADODB.Recordset
        rs = New ADODB.Recordset
        ' The pessimistic lock holds the row while Cost is written.
        rs.Open("SELECT * FROM Measure WHERE ID=" & CStr(iCurMeasureID), WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
        ' If no Measure row has this ID, the cost is not written.
        If Not rs.EOF Then
            rs.Fields("Cost").Value = fTotalCost
            rs.Update()
        End If
        rs.Close()
    End Sub

    Private Sub frmPrescribedMeasures2_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Call PositionForm(Me, False)
    End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        Call SavePosition(Me, False)
    End Sub

    ''' <summary>
    ''' Sets up two header rows: row 0 is merged so its repeated "Savings" cells show as one
    ''' caption, and row 1 names the columns.
    ''' </summary>
    Private Sub frmPrescribedMeasures2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)

        gridSummary.MergeRow(0) = True
        gridSummary.TextMatrix(0, 0) = ""
        gridSummary.TextMatrix(0, 1) = "Savings"
        gridSummary.TextMatrix(0, 2) = "Savings"
        gridSummary.TextMatrix(0, 3) = "Savings"
        gridSummary.TextMatrix(0, 4) = "Savings"
        gridSummary.TextMatrix(1, 0) = "Line Item"
        gridSummary.TextMatrix(1, 1) = "Measure"
        gridSummary.TextMatrix(1, 2) = "$/Unit"
        gridSummary.TextMatrix(1, 3) = "Quantity"
        gridSummary.TextMatrix(1, 4) = "Incentive"
        gridSummary.TextMatrix(1, 5) = "Total Cost"
        gridSummary.TextMatrix(1, 6) = "Cost Adj."
        gridSummary.TextMatrix(1, 7) = "Adj. Incentive"
        gridSummary.ColWidth(1) = 4450
        gridSummary.ColWidth(2) = 900
        gridSummary.ColWidth(3) = 800
        gridSummary.ColWidth(4) = 1000
        gridSummary.ColWidth(5) = 1100
        ' A width of 0 hides the cost-cap columns unless the cap applies per measure.
        If CostCapAppliesTo(iDefaultProgramType, False) <> CostCapType.MEASURE Then
            gridSummary.ColWidth(6) = 0
            gridSummary.ColWidth(7) = 0
        Else
            gridSummary.ColWidth(6) = 1100
            gridSummary.ColWidth(7) = 1100
        End If

        Call PositionForm(Me, False)
        SetToolTips(Me)
    End Sub

    ''' <summary>
    ''' Intercepts the window's close command so that HandleQueryUnload can cancel it.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        ' WM_SYSCOMMAND with SC_CLOSE
        If (m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32() And 65520) = SC_CLOSE) Then
            If Not HandleQueryUnload(Me) Then Exit Sub
        End If
        MyBase.WndProc(m)
    End Sub

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
        Call HandleHelpButton(Me, "")
    End Sub

    ''' <summary>
    ''' Saves before leaving so that the measure's totals are stored.
    ''' </summary>
    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
        ' handle going back to main form
        Call SaveData()
        Call SavePosition(Me, False)
        Call GotoMainPage(Me)
    End Sub
    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
        ' handle going to the next form
        cmdOK_Click(Me, New System.EventArgs())
    End Sub
    ''' <summary>
    ''' Writes the working database back with CopyFromWorkingDB while the measure stays open.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        ' save changes - measure should remain active
        Call SaveData()
        Call CopyFromWorkingDB(Nothing)
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
        ' handle going to the prev form
        Call SaveData()
        Call SavePosition(Me, False)
        Call GotoPrevPage(Me)
    End Sub

    ''' <summary>
    ''' Used by the Finish button, the Next button and step mode; it saves and closes the measure
    ''' only after CheckRequired passes.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
        ' handle ending the current measure

        If Not CheckRequired(Me) Then Exit Sub

        Call SaveData()
        Call SavePosition(Me, False)
        Call EndMeasure(Me, iCurMeasureID)
    End Sub
End Class
