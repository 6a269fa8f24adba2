Option Strict Off
Option Explicit On

Public Class SteamTrap3
    Inherits System.Windows.Forms.Form
    '----------------------------------------------------------------
    'MODULE:    SteamTrap3
    '
    'FUNCTION:  Carrier for the values computed by the Steam Trap
    '           project-specific module. The primary purpose of this class
    '           is to present the values in a form suitable for inclusion
    '           in the project summary report.
    '
    'NOTES:     1.  the savings values are displayed in this routine, so
    '               no OCX properties are returned to the invoking routine
    '
    'HISTORY:   08/11/2006
    '
    '----------------------------------------------------------------

    Private iCurProjID As Short 'project ID for current setting
    Private iCurSponID As Short 'sponsor ID for current setting
    Private iCurSiteID As Short
    Private iCurMeasureID As Short 'the measure ID for current setting
    Private MeasInfo As SteamTrapMeasureFuncs.SteamTrapMeasure

    Private fIncentRate As Double
    Private fTotalIncentive As Double
    Private fTotalCost As Double

    Private SavingsRes As CalcResults.CALC_RESULTS

    Private fElectricRate As Double
    Private bSimplePayback As Boolean

    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)

        On Error GoTo 0

        ' Next stays disabled on this sheet; the measure ends through Finish (cmdOK_Click →
        ' EndMeasure).
        Me.SpcNavBar1.NextEnabled = False
        Call RecalcSavings(iProjID, iSponID, iSiteID, iMeasID, False)

        Me.Visible = True
        Me.Refresh()

        If iEntryMode = DataEntryMode.MODE_STEP Then
            Dim strMsg As String
            strMsg = "Your total estimated savings and incentive are:"
            ' Reads the totals row that DisplayTotals fills. Column 6 holds total therms and
            ' column 7 the total incentive.
            strMsg = strMsg & vbNewLine & vbTab & gridSummary.get_TextMatrix(gridSummary.Rows - 1, 6) & " therms/year"
            strMsg = strMsg & vbNewLine & vbTab & gridSummary.get_TextMatrix(gridSummary.Rows - 1, 7)
            strMsg = strMsg & vbNewLine & vbNewLine & "Press OK to continue."
            MsgBox(strMsg, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "CALRENEX")
            ' In step mode the page does not wait for input. After the message it runs the Finish
            ' path, which still stops if CheckRequired fails.
            Call cmdOK_Click(Me, New System.EventArgs())
        End If
    End Sub

    'Assumes that the database has been opened with OpenProjectDB
    'If called repeatedly, no need to reset the frame position -- just invoke this
    '   method instead of calling DoFormDisplay and it will recalc savings
    Public Sub RecalcSavings(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short, ByRef bUnload As Boolean)
        Dim eMeasureType As MeasureType
        Dim sTitle As String
        Dim iNumSheets As Short

        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID

        'set up form header
        eMeasureType = LookupMeasureType(iCurMeasureID)
        iNumSheets = SheetsPerMeasure(eMeasureType, CalcMethod.METHOD_MEASURED_SAVINGS)
        sTitle = LookupMeasureTypeStr(iCurMeasureID)
        ' This page is always sheet 3; the sheet count comes from the measured-savings method.
        Call SetFormHeader(Me, sTitle & " - Savings", "Sheet 3 of " & CStr(iNumSheets))

        'get incentive rate
        fIncentRate = getMeasureIncentiveRate(iMeasID)

        Call LoadData()

        ' With bUnload set, the savings are recomputed and saved without leaving the form open.
        If bUnload Then
            Me.Close()
        End If
    End Sub

    Private Sub LoadData()
        On Error GoTo ErrorHandler

        ' FlexGrid column widths are in twips; columns 0–7 match the headers set in Load.
        gridSummary.set_ColWidth(0, 800)
        gridSummary.set_ColWidth(1, 1200)
        gridSummary.set_ColWidth(2, 1200)
        gridSummary.set_ColWidth(3, 1200)
        gridSummary.set_ColWidth(4, 1200)
        gridSummary.set_ColWidth(5, 1200)
        gridSummary.set_ColWidth(6, 1200)
        gridSummary.set_ColWidth(7, 1200)

        If MeasInfo Is Nothing Then
            MeasInfo = New SteamTrapMeasureFuncs.SteamTrapMeasure()
        End If
        ' The same MeasInfo object is reused across recalcs and reloaded from the database each
        ' time.
        Call MeasInfo.LoadFromDatabase(iCurMeasureID)

        ' Remove trap rows left from an earlier pass, keeping the header rows and the totals row.
        Do While gridSummary.Rows - 1 > gridSummary.FixedRows
            gridSummary.RemoveItem(gridSummary.Rows - 2)
        Loop

        Dim rw As Short
        For rw = 1 To MeasInfo.NumSteamTrapTypes
            'if this is the blank trap type, we've completed all rows
            If MeasInfo.Item(rw - 1).SteamTrapType = "" Then
                Exit For
            End If
            DisplayRow(rw)
        Next
        Call DisplayTotals()
        Call SaveData()
        bModified = True
        Exit Sub

' Any error ends LoadData silently, so DisplayTotals and SaveData are skipped for that pass.
ErrorHandler:
    End Sub

    Private Sub DisplayRow(ByRef iRow As Short)
        'find the steam trap type values and display

        Dim fBaseLeak, fTotalLeak, fBaseTherm As Double
        Dim fIncentive, fRate As Double
        Dim sUnits As String
        Dim fSavgTherms As Double

        ' display the Title values
        If iRow < 1 Or iRow > MeasInfo.NumSteamTrapTypes Then Exit Sub
        ' AddItem inserts before the last row, so the totals row always stays last and the new
        ' line lands at Rows - 2, which is the row the cells below write to.
        gridSummary.AddItem(CStr(iRow), (gridSummary.Rows - 1))

        ' grab values from the Trap Type object
        fBaseLeak = MeasInfo.Item(iRow - 1).LeakageRatePerTrap
        fTotalLeak = MeasInfo.Item(iRow - 1).TotalLeakageRate
        fBaseTherm = MeasInfo.Item(iRow - 1).AnnualThermsSavings
        fRate = fIncentRate
        sUnits = "$/therm"
        fSavgTherms = MeasInfo.Item(iRow - 1).ThermsSavings
        fIncentive = MeasInfo.Item(iRow - 1).EnergyIncentiveAmount(iCurMeasureID)

        ' display
        gridSummary.set_TextMatrix((gridSummary.Rows - 2), 1, Format(fBaseLeak, "#,##0.0"))
        gridSummary.set_TextMatrix((gridSummary.Rows - 2), 2, Format(fTotalLeak, "#,##0.0"))
        gridSummary.set_TextMatrix((gridSummary.Rows - 2), 3, Format(fBaseTherm, "#,##0.0"))
        gridSummary.set_TextMatrix((gridSummary.Rows - 2), 4, Format(fRate, "#,##0.0"))
        gridSummary.set_TextMatrix((gridSummary.Rows - 2), 5, sUnits)
        gridSummary.set_TextMatrix((gridSummary.Rows - 2), 6, Format(fSavgTherms, "#,##0.0"))
        gridSummary.set_TextMatrix((gridSummary.Rows - 2), 7, Format(fIncentive, "Currency"))


    End Sub

    Private Sub DisplayTotals()
        'find the rows for the final savings/cost computations
        Dim rw As Short

        ' reset values
        SavingsRes.dBaselineHourFL = 0.0#
        SavingsRes.dBaselineHourMod = 0.0#
        SavingsRes.dBaselineKW = 0.0#
        SavingsRes.dBaselineKWH = 0.0#
        SavingsRes.dBaselineTherms = 0.0#
        SavingsRes.dProposedHourFL = 0.0#
        SavingsRes.dProposedHourMod = 0.0#
        SavingsRes.dProposedKW = 0.0#
        SavingsRes.dProposedKWH = 0.0#
        SavingsRes.dProposedTherms = 0.0#

        ' Set value 
        For rw = 0 To MeasInfo.NumSteamTrapTypes - 1
            ' if cnt is blank, we've processed all of the items
            If (MeasInfo.Item(rw).SteamTrapType = "") Then Exit For
            ' Only per-row therm savings are summed into dBaselineTherms. The proposed fields stay
            ' 0, so total savings equal this sum. Example: rows of 100.0 and 250.5 give 350.5
            ' therms/year.
            SavingsRes.dBaselineTherms = SavingsRes.dBaselineTherms + MeasInfo.Item(rw).ThermsSavings
        Next rw

        ' grid summary display
        ' Explicitly pass values for Base, Proposed, Savings fields
        gridSummary.set_TextMatrix((gridSummary.Rows - 1), 0, "Total")
        gridSummary.set_TextMatrix((gridSummary.Rows - 1), 6, Format(SavingsRes.dBaselineTherms - SavingsRes.dProposedTherms, "#,##0.0"))
        ' The total incentive is summed therms times fIncentRate, not the sum of column 7.
        ' Example: 350.5 × 0.50 = $175.25.
        gridSummary.set_TextMatrix((gridSummary.Rows - 1), 7, Format((SavingsRes.dBaselineTherms - SavingsRes.dProposedTherms) * fIncentRate, "Currency"))
    End Sub

    'NOTE: iCurMeasureID has to be set before calling this procedure
    Private Sub SaveData()
        ' Saves whatever DisplayTotals last computed. The navigation handlers call this without
        ' recalculating.
        Call SaveMeasureResults(iCurMeasureID, SavingsRes, (SavingsRes.dBaselineTherms - SavingsRes.dProposedTherms) * fIncentRate)
    End Sub

    Private Sub SteamTrap3_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Call PositionForm(Me, False)
    End Sub

    Private Sub SteamTrap3_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
        Call SavePosition(Me, False)
    End Sub

    Private Sub SteamTrap3_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        On Error GoTo 0

        Call SetFormColors(Me)

        'set up the column headers
        gridSummary.set_MergeCol(0, True)
        gridSummary.set_MergeCol(1, True)
        gridSummary.set_MergeCol(2, True)
        gridSummary.set_MergeCol(3, True)
        ' Merging rows 0 and 1 lets columns 0–3 span both header rows, while the repeated
        ' "Applicable Incentive" text in row 0 merges across columns 4–7.
        gridSummary.set_MergeRow(0, True)
        gridSummary.set_MergeRow(1, True)
        ' Tripled height leaves room for the two-level header text in row 1.
        gridSummary.set_RowHeight(1, gridSummary.get_RowHeight(1) * 3)

        gridSummary.set_TextMatrix(0, 0, "Line Item")
        gridSummary.set_TextMatrix(0, 1, "Est. Leakage Rate/Trap (lbs/hr)")
        gridSummary.set_TextMatrix(0, 2, "Total Leakage Rate (lbs/hr)")
        gridSummary.set_TextMatrix(0, 3, "Annual Therms Savings")
        gridSummary.set_TextMatrix(0, 4, "Applicable Incentive")
        gridSummary.set_TextMatrix(0, 5, "Applicable Incentive")
        gridSummary.set_TextMatrix(0, 6, "Applicable Incentive")
        gridSummary.set_TextMatrix(0, 7, "Applicable Incentive")

        gridSummary.set_TextMatrix(1, 0, "Line Item")
        gridSummary.set_TextMatrix(1, 1, "Est. Leakage Rate/Trap (lbs/hr)")
        gridSummary.set_TextMatrix(1, 2, "Total Leakage Rate (lbs/hr)")
        gridSummary.set_TextMatrix(1, 3, "Annual Therms Savings")
        gridSummary.set_TextMatrix(1, 4, "Rate")
        gridSummary.set_TextMatrix(1, 5, "Units")
        gridSummary.set_TextMatrix(1, 6, "Therms Savings")
        gridSummary.set_TextMatrix(1, 7, "Energy Incent. Amount ($)")

        Call PositionForm(Me, False)
    End Sub

    Private Sub cmdHelp_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
        Call HandleHelpButton(Me, "")
    End Sub

    Private Sub cmdMainPage_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
        Call SaveData()
        Call SavePosition(Me, False)
        Call GotoMainPage(Me)
    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        Call SaveData()
        Call CopyFromWorkingDB(Nothing)
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
        Call SaveData()
        Call SavePosition(Me, False)
        Call GotoPrevPage(Me)
        ' Close runs after GotoPrevPage has been called.
        Me.Close()
    End Sub

    Private Sub cmdNextPage_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked

    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
        If Not CheckRequired(Me) Then Exit Sub

        Call SaveData()
        Call SavePosition(Me, False)
        Call EndMeasure(Me, iCurMeasureID)
    End Sub

    Protected Overrides Sub WndProc(ByRef m As Message)
        'We need to override this method so that we can capture the QueryUnload value when the
        'user clicks the x (close) box
        Const WM_SYSCOMMAND As Integer = &H112
        Const SC_CLOSE As Integer = &HF060
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32() And &HFFF0) = SC_CLOSE Then
            ' Returning without calling the base WndProc drops the close command, so the form
            ' stays open when HandleQueryUnload declines.
            If Not HandleQueryUnload(Me) Then
                Return
            End If
        End If
        MyBase.WndProc(m)
    End Sub

#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As SteamTrap3
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As SteamTrap3
        Get
            ' A disposed instance is replaced by a new form, so a closed page can be shown again
            ' through DefInstance.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                ' The flag is true only while the constructor runs.
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New SteamTrap3()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As SteamTrap3)
            m_vb6FormDefInstance = Value
        End Set
    End Property

#End Region
End Class
