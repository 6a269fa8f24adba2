' Shows the savings sheet for a pump-off controller measure. It loads the measure's well line
' items and works out baseline and post-retrofit demand, hours and energy for each well. It lists
' them in a flex grid under two heading rows, above a totals row, and stores the summed results.
' RecalcSavings sets the current IDs and incentive rate, then LoadData adds up totals into
' SavingsRes while DisplayRow recomputes each row on its own for display, so the two calculation
' chains must stay in step. DisplayTotals and SaveData read SavingsRes and fIncentRate and must
' run after the totals are built.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Public Class frmPumpOffController2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared default instance, rebuilt on first use or after the form is disposed;
    ''' m_InitializingDefInstance is true only while the constructor runs.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmPumpOffController2
    Private Shared m_InitializingDefInstance As Boolean

    ''' <summary>
    ''' The four IDs are copied in by RecalcSavings, and every later step reads them rather than
    ''' taking parameters.
    ''' </summary>
    Private iCurProjID As Short
    Private iCurSponID As Short
    Private iCurSiteID As Short
    Private iCurMeasureID As Short
    Private CurInfo As PumpOffControllerMeasure

    ''' <summary>
    ''' Incentive paid per kWh saved; row, total and saved incentives are all kWh savings multiplied
    ''' by this rate.
    ''' </summary>
    Private fIncentRate As Double
    Private fTotalIncentive As Double
    Private fTotalCost As Double
    ''' <summary>
    ''' Filled only at the end of LoadData, then read by DisplayTotals and SaveData.
    ''' </summary>
    Private SavingsRes As CALC_RESULTS
    Private fElectricRate As Double
    Private bSimplePayback As Boolean
    ''' <summary>
    ''' Cleared at the start of each LoadData pass and set by DisplayRow when any well's volumetric
    ''' efficiency exceeds 100; it drives the warning label.
    ''' </summary>
    Private bPRagreaterPRt As Boolean

    Private mLife As Integer
    Private mSalValE As Double
    Private mSalValP As Double
    Private pCustomerType As Boolean
    Private pUtilityRate As Double
    Private pDiscRate As Double

    Public Shared Property DefInstance() As frmPumpOffController2
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmPumpOffController2()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmPumpOffController2)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
        ' In calculation mode the Next button is disabled on this sheet.
        If iAppState = ApplicationState.APP_CALC Then
            SpcNavBar1.NextEnabled = False
        End If

        ' Passing False keeps the form open so the freshly computed grid can be shown.
        Call RecalcSavings(iProjID, iSponID, iSiteID, iMeasID, False)
        Visible = True
        Refresh()

        ' In step mode the message reads columns 7 and 8 of the totals row (Rows - 1), which
        ' DisplayTotals has just filled, and then finishes the measure automatically.
        If iEntryMode = DataEntryMode.MODE_STEP Then
            Dim sStr As String
            sStr = "Your total estimated savings and incentive are:"
            sStr = sStr & vbCrLf & vbTab & gridSummary.get_TextMatrix(gridSummary.Rows - 1, 7) & " kWh/year"
            sStr = sStr & vbCrLf & vbTab & gridSummary.get_TextMatrix(gridSummary.Rows - 1, 8)
            sStr = sStr & vbCrLf & vbCrLf & "Press OK to continue."
            MsgBox(sStr, MsgBoxStyle.Information, "CALRENEX")
            cmdOK_Click(Me, New EventArgs())
        End If

    End Sub

    ''' <summary>
    ''' Callers can pass bUnload True to recompute and save results without leaving the form open.
    ''' </summary>
    Public Sub RecalcSavings(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short, ByRef bUnload As Boolean)

        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID

        Dim myType As MeasureType
        myType = LookupMeasureType(iCurMeasureID)

        Dim sStr As String, sheetNum As Short
        sheetNum = SheetsPerMeasure(myType, CalcMethod.METHOD_MEASURED_SAVINGS)
        sStr = LookupMeasureTypeStr(iCurMeasureID)
        SetFormHeader(Me, sStr & " - Savings", "Sheet 2 of " & sheetNum)

        ' The rate must be fetched before LoadData, because both the row incentives and the saved
        ' incentive use it.
        fIncentRate = getMeasureIncentiveRate(iMeasID)

        LoadData()
        If bUnload Then Me.Close()

    End Sub

    Private Sub LoadData()
        Dim fAvgMotorHP, fBaseKWHours, fPostKW, fPostKWHours, fPostKWH As Double
        Dim i As Short
        Dim fKWHSavings As Double
        Dim fTotalBaseKW As Double = 0.0
        Dim fTotalBaseKWH As Double = 0.0
        Dim fTotalAnnOpHours As Double = 0.0
        Dim fTotalPostKW As Double = 0.0
        Dim fTotalPostKWH As Double = 0.0
        Dim fTotalPredAnnRunHours As Double = 0.0

        ' Reset before any rows are drawn so a warning from an earlier pass does not carry over.
        bPRagreaterPRt = False
        lblMsgWarning.Visible = False

        Dim fPredAnnualRunHours As Double

        Dim fActualOpHours As Double


        'If the project year is 2005 or later, then check the IncludePaybackCalc
        '	flag to see if the project design calls for the simple payback calculation
        If GlobalVars.iProjectYear >= 2005 Then
            bSimplePayback = (LookupIntegerField("IncludePaybackCalc", "Project", "ID=" & CStr(iCurProjID), 0, Nothing) > 0)
            fElectricRate = getElectricRate(iCurProjID)
        Else
            bSimplePayback = False
        End If
        ' The payback, NPV and IRR labels are hidden on every pass, whatever bSimplePayback holds.
        lblPBPlabel.Visible = False
        lblNPVLable.Visible = False
        lblIRRlabel.Visible = False
        lblPBP.Visible = False
        lblNPV.Visible = False
        lblIRR.Visible = False

        'Change the column widths
        gridSummary.set_ColWidth(1, 1250)
        gridSummary.set_ColWidth(2, 800)
        gridSummary.set_ColWidth(3, 1100)
        gridSummary.set_ColWidth(4, 1250)
        gridSummary.set_ColWidth(5, 800)
        gridSummary.set_ColWidth(6, 1100)
        gridSummary.set_ColWidth(7, 950)
        gridSummary.set_ColWidth(8, 950)

        LoadPOCMeasure(iCurMeasureID, CurInfo)

        ' Remove line item rows left from an earlier pass, keeping the two heading rows and the
        ' total row.
        Do While gridSummary.Rows > 3
            ' Removing index 2 each time shifts the later rows up, so 2 heading rows, 4 items and
            ' a total row (7 rows) take 4 removals.
            gridSummary.RemoveItem(2)
        Loop

        ' Line items are indexed from 1. An invalid item is left out of the totals but still gets
        ' a zero row from DisplayRow.
        For i = 1 To CurInfo.WellsPerField
            If isValidMeasure(CurInfo.LineItems(i)) = True Then
                fAvgMotorHP = GetAveragePowerDemand(CurInfo.LineItems(i).MotorHP)
                fBaseKWHours = GetBaselineEnergyConsumption(fAvgMotorHP, CurInfo.LineItems(i).AnnualHours)
                fPredAnnualRunHours = GetVolumetricEfficiency(CurInfo.LineItems(i))
                fPostKWHours = GetPercentageRuntime(fPredAnnualRunHours)
                fPostKWH = GetPostEnergyConsumption(fPostKWHours, fBaseKWHours)
                ' fPostKWHours holds a runtime percentage, so 60 percent of 8,000 annual hours
                ' gives 4,800 actual operating hours.
                fActualOpHours = (fPostKWHours * CurInfo.LineItems(i).AnnualHours) / 100
                fPostKW = GetPostPowerDemand(fAvgMotorHP, fBaseKWHours, fPostKWH)

                If fPredAnnualRunHours > 100 Then ' Percent runtime will be on the margin.
                    ' When predicted runtime passes 100 percent, post energy is set to baseline,
                    ' so that well's kWh savings and incentive are zero and post demand is
                    ' recomputed from the equal values.
                    fPostKWH = fBaseKWHours
                    fPostKW = GetPostPowerDemand(fAvgMotorHP, fBaseKWHours, fPostKWH)
                End If

                fTotalBaseKWH += fBaseKWHours
                fTotalAnnOpHours += CurInfo.LineItems(i).AnnualHours
                fTotalBaseKW += fAvgMotorHP
                fTotalPostKWH += fPostKWH
                fTotalPredAnnRunHours += fActualOpHours
                fTotalPostKW += fPostKW
                fKWHSavings = fBaseKWHours - fPostKWH
                fTotalIncentive += (fKWHSavings * fIncentRate)

            End If
            DisplayRow(i)

        Next i

        'Put values into the CCT record for saving the results later
        SavingsRes.dBaselineHourFL = 0
        SavingsRes.dBaselineHourMod = fTotalAnnOpHours
        SavingsRes.dBaselineKW = fTotalBaseKW
        SavingsRes.dBaselineKWH = fTotalBaseKWH
        SavingsRes.dBaselineTherms = 0
        SavingsRes.dProposedHourFL = 0
        SavingsRes.dProposedHourMod = fTotalPredAnnRunHours
        SavingsRes.dProposedKW = fTotalPostKW
        SavingsRes.dProposedKWH = fTotalPostKWH
        SavingsRes.dProposedTherms = 0

        ' Totals are drawn before saving, and both read the SavingsRes values set just above.
        DisplayTotals()
        SaveData()

        lblMsgWarning.Visible = bPRagreaterPRt

    End Sub

    '
    ' Description: Dumps the desired line item to the flex grid
    '
    '
    Private Sub DisplayRow(ByRef iRow As Short)
        Dim fAvgMotorHP, fBaseKWH, fPostKW, fPostKWHours, fPostKWH As Double
        Dim bPRTout As Boolean

        ' Row numbers outside 1 to WellsPerField are ignored, with no grid row added.
        If iRow < 1 Or iRow > CurInfo.WellsPerField Then Exit Sub

        gridSummary.AddItem(CStr(iRow), gridSummary.Rows - 1)

        Dim iCol As Integer
        Dim fActualOpHours As Double
        Dim fKWHSavings, fIncentive As Double
        If isValidMeasure(CurInfo.LineItems(iRow)) = True Then
            Dim fVolEfficiency As Double
            fAvgMotorHP = GetAveragePowerDemand(CurInfo.LineItems(iRow).MotorHP)
            fBaseKWH = GetBaselineEnergyConsumption(fAvgMotorHP, CurInfo.LineItems(iRow).AnnualHours)
            fVolEfficiency = GetVolumetricEfficiency(CurInfo.LineItems(iRow))
            fPostKWHours = GetPercentageRuntime(fVolEfficiency)

            fPostKWH = GetPostEnergyConsumption(fPostKWHours, fBaseKWH)
            fActualOpHours = (fPostKWHours * CurInfo.LineItems(iRow).AnnualHours) / 100

            ' Besides capping post energy at baseline, this marks the row for highlighting and
            ' sets the form-wide warning flag.
            If fVolEfficiency > 100 Then ' Percent runtime will be on the margin.
                fPostKWH = fBaseKWH
                bPRTout = True
                bPRagreaterPRt = True
            End If

            fPostKW = GetPostPowerDemand(fAvgMotorHP, fBaseKWH, fPostKWH)

            fKWHSavings = fBaseKWH - fPostKWH
            fIncentive = fKWHSavings * fIncentRate

        Else ' EMPTY LINE ITEM
            ' An empty item shows zeros in every computed column, but column 2 still shows its
            ' stored annual hours.
            fAvgMotorHP = 0
            fBaseKWH = 0
            fPostKW = 0
            fActualOpHours = 0
            fPostKWH = 0
            fKWHSavings = 0
            fIncentive = 0

        End If

        gridSummary.set_TextMatrix(gridSummary.Rows - 2, 1, VB6.Format(fAvgMotorHP, "#,##0.0"))
        gridSummary.set_TextMatrix(gridSummary.Rows - 2, 2, VB6.Format(CurInfo.LineItems(iRow).AnnualHours, "#,##0"))
        gridSummary.set_TextMatrix(gridSummary.Rows - 2, 3, VB6.Format(fBaseKWH, "#,##0"))
        gridSummary.set_TextMatrix(gridSummary.Rows - 2, 4, VB6.Format(fPostKW, "#,##0.0"))
        gridSummary.set_TextMatrix(gridSummary.Rows - 2, 5, VB6.Format(fActualOpHours, "#,##0"))
        gridSummary.set_TextMatrix(gridSummary.Rows - 2, 6, VB6.Format(fPostKWH, "#,##0"))
        gridSummary.set_TextMatrix(gridSummary.Rows - 2, 7, VB6.Format(fKWHSavings, "#,##0"))
        gridSummary.set_TextMatrix(gridSummary.Rows - 2, 8, VB6.Format(fIncentive, "Currency"))

        ' Flagged rows are painted yellow across columns 1 to 8, one cell at a time, by moving Col
        ' and ColSel together.
        If bPRTout Then ' Percent runtime will be on the margin.
            gridSummary.FillStyle = MSFlexGridLib.FillStyleSettings.flexFillRepeat
            gridSummary.Row = gridSummary.Rows - 2
            For iCol = 1 To 8
                gridSummary.Col = iCol
                gridSummary.ColSel = iCol
                gridSummary.CellBackColor = Color.Yellow
            Next iCol
        End If

    End Sub

    ''' <summary>
    ''' The totals-row incentive is total savings times the rate, so it matches the sum of the row
    ''' incentives before currency rounding. The hours columns are left blank.
    ''' </summary>
    Private Sub DisplayTotals()
        With gridSummary
            .set_TextMatrix(.Rows - 1, 0, "Total")
            .set_TextMatrix(.Rows - 1, 1, VB6.Format(SavingsRes.dBaselineKW, "#,##0.0"))
            .set_TextMatrix(.Rows - 1, 2, "")
            .set_TextMatrix(.Rows - 1, 3, VB6.Format(SavingsRes.dBaselineKWH, "#,##0"))
            .set_TextMatrix(.Rows - 1, 4, VB6.Format(SavingsRes.dProposedKW, "#,##0.0"))
            .set_TextMatrix(.Rows - 1, 5, "")
            .set_TextMatrix(.Rows - 1, 6, VB6.Format(SavingsRes.dProposedKWH, "#,##0"))
            .set_TextMatrix(.Rows - 1, 7, VB6.Format(SavingsRes.dBaselineKWH - SavingsRes.dProposedKWH, "#,##0"))
            .set_TextMatrix(.Rows - 1, 8, VB6.Format((SavingsRes.dBaselineKWH - SavingsRes.dProposedKWH) * fIncentRate, "Currency"))
        End With

    End Sub

    Private Sub SaveData()
        ' The incentive saved with the results is derived from the totals the same way
        ' DisplayTotals does it.
        Call SaveMeasureResults(iCurMeasureID, SavingsRes, (SavingsRes.dBaselineKWH - SavingsRes.dProposedKWH) * fIncentRate)
    End Sub

    Private Sub frmPumpOffController2_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        PositionForm(Me, False)
    End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate

        SavePosition(Me, False)

    End Sub

    ''' <summary>
    ''' Row 0 repeats the same caption across neighbouring columns so MergeRow joins them into group
    ''' headings. Row 1 is made twice as tall for the longer column captions.
    ''' </summary>
    Private Sub frmPumpOffController2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        gridSummary.set_MergeRow(0, True)
        gridSummary.set_RowHeight(1, gridSummary.get_RowHeight(1) * 2)
        gridSummary.set_TextMatrix(0, 0, "")
        gridSummary.set_TextMatrix(0, 1, "Baseline Energy Usage")
        gridSummary.set_TextMatrix(0, 2, "Baseline Energy Usage")
        gridSummary.set_TextMatrix(0, 3, "Baseline Energy Usage")

        gridSummary.set_TextMatrix(0, 4, "Proposed Energy Usage")
        gridSummary.set_TextMatrix(0, 5, "Proposed Energy Usage")
        gridSummary.set_TextMatrix(0, 6, "Proposed Energy Usage")
        gridSummary.set_TextMatrix(0, 7, "Savings")
        gridSummary.set_TextMatrix(0, 8, "Savings")

        gridSummary.set_TextMatrix(1, 0, "Line Item")
        gridSummary.set_TextMatrix(1, 1, "Energy Demand (kW)")
        gridSummary.set_TextMatrix(1, 2, "Hours of Operation")
        gridSummary.set_TextMatrix(1, 3, "Energy Usage (kWh)")
        gridSummary.set_TextMatrix(1, 4, "Energy Demand (kW)")
        gridSummary.set_TextMatrix(1, 5, "Hours of Operation")
        gridSummary.set_TextMatrix(1, 6, "Energy Usage (kWh)")
        gridSummary.set_TextMatrix(1, 7, "kWh Saved")
        gridSummary.set_TextMatrix(1, 8, "Incentive Payment")

        PositionForm(Me, False)
        SetToolTips(Me)

    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

        ' Only the system-menu close is intercepted; masking with &HFFF0 drops the low four bits
        ' Windows uses internally. If HandleQueryUnload returns False, the message is swallowed
        ' and the form stays open.
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And &HFFF0) = SC_CLOSE Then
            If Not HandleQueryUnload(Me) Then Return
        End If
        MyBase.WndProc(m)

    End Sub

    Private Sub cmdHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.HelpClicked
        HandleHelpButton(Me, "")
    End Sub

    Private Sub cmdMainPage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.HomeClicked
        ' Results are saved before going home, as they are on every navigation path here except
        ' Help.
        SaveData()
        SavePosition(Me, False)
        GotoMainPage(Me)
    End Sub

    Private Sub cmdNextPage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.NextClicked
        cmdOK_Click(Me, New EventArgs())
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.SaveClicked
        SaveData()
        ' Saving also copies the working database out, after this measure's results are written.
        CopyFromWorkingDB(Nothing)
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.BackClicked
        SaveData()
        SavePosition(Me, False)
        GotoPrevPage(Me)
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.FinishClicked
        ' Nothing is saved and the measure is not ended unless CheckRequired passes.
        If Not CheckRequired(Me) Then Return
        SaveData()
        SavePosition(Me, False)
        EndMeasure(Me, iCurMeasureID)
    End Sub

End Class
