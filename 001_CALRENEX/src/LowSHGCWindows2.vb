' Shows the third sheet of the measured-savings workflow for a low-SHGC window measure. It reads
' the stored baseline and proposed results for one measure, derives kW, kWh and therm savings and
' the incentive, fills the form's labels and writes the results back. Callers enter through
' DoFormDisplay, which calls RecalcSavings; that stores the IDs, looks up the install type and
' both incentive rates, then runs LoadData, CalcSavings and SaveData in that order, since
' CalcSavings reads the SavingsRes and rates set earlier and may zero therm fields that SaveData
' later uses. The navigation-bar handlers save again before moving to another page, and the shared
' DefInstance hands out one reusable form.
#Region "Imports"
Imports CALRENEX.LowSHGCWindowsMeasureFuncs
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports ADODB
#End Region

Public Class LowSHGCWindows2
#Region "Upgrade Support"

    Private Shared m_vb6FormDefInstance As LowSHGCWindows2
    Private Shared m_InitializingDefInstance As Boolean

    ''' <summary>
    ''' Creates a new form when none exists or the last one was disposed, so callers always get a
    ''' live instance; the initializing flag is true only while the constructor runs.
    ''' </summary>
    Public Shared Property DefInstance() As LowSHGCWindows2
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New LowSHGCWindows2()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As LowSHGCWindows2)
            m_vb6FormDefInstance = Value
        End Set
    End Property

#End Region
#Region "Module-Level Variables"

    'Holds database and state information
    Private iCurProjID As Short
    Private iCurSponID As Short
    Private iCurSiteID As Short
    Private iCurMeasureID As Short

    Private fKWhIncentRate As Double  'Electric Incentive rate
    Private fThermIncentRate As Double 'Gas incentive rate

    'Holds measure information
    Private PeakIncentive As Single

    'Holds savings results
    Private MeasInfo As LowSHGCWindowsMeasure
    Private SavingsRes As CalcResults.CALC_RESULTS
    Private iInstType As GlobalVars.InstallType

    Private fCurRate As Double
    Private fCurAnnHrs As Double

    'Quantity field for multiple end uses
    Private iCurQty As Short
    Private iCurType As Short

    'Flag for displaying simple payback
    Private fElectricRate As Double, bSimplePayback As Boolean

#End Region
#Region "File Data Declaration"

    'Hold ECM File data
    Private mLife As Integer
    Private mSalValE As Double
    Private mSalValP As Double

    'Data read in from Financial Analysis Data Files
    Private pCustomerType As Boolean 'vs3-3
    Private pUtilityRate As Double 'Utility rate selected
    Private pDiscRate As Double


#End Region
    ''' <summary>
    ''' In calculation state Next is disabled before recalculating, and the payback, NPV and IRR
    ''' labels are hidden whatever bSimplePayback holds. In step mode the message box reads label
    ''' text that CalcSavings just wrote, so RecalcSavings must run first; after OK it calls
    ''' cmdOK_Click directly, which checks required fields, saves and ends the measure.
    ''' </summary>
    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)


        If iAppState = GlobalVars.ApplicationState.APP_CALC Then

            SpcNavBar1.NextEnabled = False

        End If

        RecalcSavings(iProjID, iSponID, iSiteID, iMeasID)

        lblPBPlabel.Visible = False
        lblNPVLable.Visible = False
        lblIRRlabel.Visible = False
        lblPBP.Visible = False
        lblNPV.Visible = False
        lblIRR.Visible = False

        Me.Visible = True
        Me.Refresh()

        If iEntryMode = GlobalVars.DataEntryMode.MODE_STEP Then

            Dim sMsg As String
            sMsg = "Your total estimated savings and incentive are:"
            sMsg = sMsg + vbNewLine & vbTab & lblSaveKW.Text & " kW"
            sMsg = sMsg + vbNewLine & vbTab & lblSaveKWh.Text & " kWh/year"
            sMsg = sMsg + vbNewLine & vbTab & lblIncentive.Text
            sMsg = sMsg + vbNewLine & vbNewLine & "Press OK to continue."

            MsgBox(sMsg, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "CALRENEX")

            cmdOK_Click(Me, New System.EventArgs())

        End If

    End Sub
    ''' <summary>
    ''' The IDs are copied into fields so the later button handlers act on the same measure. The
    ''' therm incentive rate comes from the boiler measure type, not from this measure. If
    ''' SheetsPerMeasure returns 3, the header reads "Sheet 3 of 3". CalcSavings returns True on
    ''' every path shown, so SaveData always runs; passing bUnload as True closes the form after
    ''' saving, so results can be recalculated without leaving the form open.
    ''' </summary>
    Public Sub RecalcSavings(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short, Optional ByRef bUnload As Boolean = False)

        Dim strMeasure As String
        Dim iNumSheets As Short

        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID

        iInstType = LookupMeasureInstallType(iCurMeasureID)
        fKWhIncentRate = getMeasureIncentiveRate(iCurMeasureID)
        fThermIncentRate = getMeasureTypeIncentiveRate(GlobalVars.MeasureType.TYPE_BOILER)

        '1)determine # of sheets
        iNumSheets = SheetsPerMeasure(LookupMeasureType(iCurMeasureID), GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)

        '3)set formheader
        strMeasure = LookupMeasureTypeStr(iCurMeasureID)
        SetFormHeader(Me, strMeasure, "Sheet 3 of " & iNumSheets)

        '4)load objects
        LoadData()

        '5)calculate and update savings
        If CalcSavings() = True Then
            '6)save results
            SaveData()
        End If

        If bUnload = True Then
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' SavingsRes takes the base results from the working database, and MeasInfo is created once
    ''' and then reloaded on every call. PeakIncentive is reset to 0 first so that a negative
    ''' end-use ID leaves no value from an earlier measure. For project years before 2005 the
    ''' payback flag is forced off and fElectricRate is not refreshed.
    ''' </summary>
    Private Sub LoadData()
        Dim iEndUse As Short
        Dim oResults As New CalcResults.CALC_RESULTS2
        oResults.LoadMeasureResults(iCurMeasureID, GlobalVars.WorkingDatabase)
        SavingsRes = oResults.BaseResults

        If MeasInfo Is Nothing Then
            MeasInfo = New LowSHGCWindowsMeasure()
        End If
        MeasInfo.LoadFromDatabase(iCurMeasureID)


        'If end use has peak savings, load it
        PeakIncentive = 0
        iEndUse = GetEndUseID(iCurMeasureID)
        If iEndUse >= 0 Then
            PeakIncentive = getDemandIncentive(iEndUse)
        End If

        'check payback period flag 
        If (iProjectYear >= 2005) Then
            bSimplePayback = (LookupIntegerField("IncludePaybackCalc", "Project", "ID=" & iCurProjID, 0, Nothing) > 0)
            fElectricRate = getElectricRate(iCurProjID)
        Else
            bSimplePayback = False
        End If
    End Sub

    Private Sub SaveData()
        ' The saved incentive is recomputed from SavingsRes rather than read from the labels, and
        ' these differences are floored at zero as they are in CalcSavings. Therms zeroed in
        ' CalcSavings for BELRAVEL are already zero here, so that utility saves no gas incentive.
        SaveMeasureResults(iCurMeasureID, SavingsRes, fKWhIncentRate * System.Math.Max(SavingsRes.dBaselineKWH - SavingsRes.dProposedKWH, 0) + fThermIncentRate * System.Math.Max(SavingsRes.dBaselineTherms - SavingsRes.dProposedTherms, 0))

    End Sub

    ''' <summary>
    ''' Each saving is floored at zero, so a proposed value above baseline gives zero saving and
    ''' zero incentive. Example: baseline 12,000 kWh and proposed 10,500 give 1,500 kWh; at 0.10 per
    ''' kWh that is $150.00, and 400 minus 350 therms at 1.00 adds $50.00, for a total of $200.00.
    ''' </summary>
    Private Function CalcSavings() As Boolean

        'Declare variables for computations
        Dim dProposedKW, dBaseKW, dKWSav As Double
        Dim dProposedKWh, dBaseKWh, dKWhSav As Double
        Dim fIncentive, fIncentiveKWh, fIncentiveTherm As Double

        Dim dProposedTherm, dBaseTherm, dThermSav As Double

        ' The therm fields of SavingsRes itself are cleared, not just local copies, so the zeros
        ' carry into SaveData and into what is saved for this utility.
        If iDefaultUtility = GlobalVars.Utility.BELRAVEL Then
            SavingsRes.dBaselineTherms = 0
            SavingsRes.dProposedTherms = 0
        End If

        dBaseKW = SavingsRes.dBaselineKW
        dProposedKW = SavingsRes.dProposedKW
        dKWSav = System.Math.Max(dBaseKW - dProposedKW, 0)

        dBaseKWh = SavingsRes.dBaselineKWH
        dProposedKWh = SavingsRes.dProposedKWH
        dKWhSav = System.Math.Max(dBaseKWh - dProposedKWh, 0)

        dBaseTherm = SavingsRes.dBaselineTherms
        dProposedTherm = SavingsRes.dProposedTherms
        dThermSav = System.Math.Max(dBaseTherm - dProposedTherm, 0)

        fIncentiveKWh = dKWhSav * fKWhIncentRate
        fIncentiveTherm = dThermSav * fThermIncentRate
        fIncentive = fIncentiveKWh + fIncentiveTherm

        ' kW is shown with one decimal and kWh as whole numbers, both with thousands separators.
        lblBaseKW.Text = VB6.Format(dBaseKW, "###,###,##0.0")
        lblPropKW.Text = VB6.Format(dProposedKW, "###,###,##0.0")
        lblSaveKW.Text = VB6.Format(dKWSav, "###,###,##0.0")

        lblBaseKWh.Text = VB6.Format(dBaseKWh, "###,###,##0")
        lblPropKWh.Text = VB6.Format(dProposedKWh, "###,###,##0")
        lblSaveKWh.Text = VB6.Format(dKWhSav, "###,###,##0")

        lblBaseTherm.Text = VB6.Format(dBaseTherm, "#,##0")
        lblPropTherm.Text = VB6.Format(dProposedTherm, "#,##0")
        lblSaveTherm.Text = VB6.Format(dThermSav, "#,##0")

        lblIncentiveKWh.Text = VB6.Format(fIncentiveKWh, "$###,###,##0.00")
        lblIncentiveTherm.Text = VB6.Format(fIncentiveTherm, "$###,###,##0.00")
        lblIncentive.Text = VB6.Format(fIncentive, "$###,###,##0.00")

        ' The rates are joined with default string conversion, so they appear unformatted, unlike
        ' the dollar amounts above.
        lblIncentiveDesc.Text = "Incentive (@ $" & fKWhIncentRate & "/kWh and $" & fThermIncentRate & "/Therm)"

        ' Both retrofit types show the baseline hour modifier and new installs show N/A; any other
        ' install type leaves the label's previous text.
        Select Case iInstType
            Case GlobalVars.InstallType.RETROFIT
                lblHours.Text = VB6.Format(SavingsRes.dBaselineHourMod, "#,##0")
            Case GlobalVars.InstallType.RETROFIT_INCREASED_LOAD
                lblHours.Text = VB6.Format(SavingsRes.dBaselineHourMod, "#,##0")
            Case GlobalVars.InstallType.NEW_INSTALL
                lblHours.Text = "N/A"
        End Select
        lblPropHours.Text = VB6.Format(SavingsRes.dProposedHourMod, "#,##0")


        CalcSavings = True

    End Function

#Region "Form Event Procedures"

    Private Sub LowSHGCWindows2_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        PositionForm(Me, False)
    End Sub

    Private Sub LowSHGCWindows2_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate
        SavePosition(Me, False)
    End Sub

    Private Sub LowSHGCWindows2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        PositionForm(Me, False)
        Call FormStack.SetToolTips(Me)
    End Sub

#End Region
#Region "Form Toolbar Procedures"

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
        HandleHelpButton(Me, "")
    End Sub

    ''' <summary>
    ''' Results are saved before going to the main page, so they persist even though Finish was not
    ''' pressed.
    ''' </summary>
    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked

        SaveData()
        SavePosition(Me, False)
        FormStack.GotoMainPage(Me)
    End Sub

    ''' <summary>
    ''' SaveData writes only to the working database; CopyFromWorkingDB then copies the working data
    ''' into the database.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        'Save all data.
        SaveData()
        'Copy all data to the database.
        CopyFromWorkingDB(Nothing)
    End Sub

    ''' <summary>
    ''' Back also saves first, so returning to the previous sheet keeps these results.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked

        SaveData()
        SavePosition(Me, False)
        FormStack.GotoPrevPage(Me)
    End Sub

    ''' <summary>
    ''' When CheckRequired fails nothing is saved and the form stays open.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
        If CheckRequired(Me) = False Then
            Exit Sub
        End If
        SaveData()
        SavePosition(Me, False)
        FormStack.EndMeasure(Me, iCurMeasureID)
    End Sub

    ''' <summary>
    ''' Intercepts the system close command from the title bar or system menu. The low four bits of
    ''' WParam are masked off because Windows uses them internally. When HandleQueryUnload returns
    ''' False the message is dropped and the form stays open; every other message passes through
    ''' unchanged.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        Const WM_SYSCOMMAND As Integer = &H112
        Const SC_CLOSE As Integer = &HF060

        If m.Msg = WM_SYSCOMMAND AndAlso _
           (m.WParam.ToInt32() And &HFFF0) = SC_CLOSE Then
            If Not HandleQueryUnload(Me) Then
                Return
            Else
                MyBase.WndProc(m)
            End If
        Else
            MyBase.WndProc(m)
        End If
    End Sub

#End Region
#Region "Control Procedures"

    ''' <summary>
    ''' Next does the same as Finish: it checks required fields, saves and ends the measure.
    ''' </summary>
    Private Sub SpcNavBar1_NextClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.NextClicked
        cmdOK_Click(sender, e)
    End Sub

#End Region

End Class
