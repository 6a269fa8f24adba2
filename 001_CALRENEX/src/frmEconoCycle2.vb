' Shows the third sheet of an economizer-cycle measure: it loads the measure's stored calculation
' results from the working database, derives kWh savings and the incentive, shows them in labels
' and writes them back. PrepCommonVars must run first, because it sets the measure ID and
' incentive rate that LoadData and CalcSavings use. LoadData must come before CalcSavings and
' SaveData, since it creates the Results object they both use. DoFormDisplay is the interactive
' path and RecalcSavings recomputes without showing the form. Each navigation button saves the
' results before it leaves the page.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Friend Class frmEconoCycle2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Backing field for DefInstance, which creates the form lazily and creates it again whenever
    ''' the cached one has been disposed.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmEconoCycle2
    ''' <summary>
    ''' Holds True only while DefInstance is running the constructor.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean

    Private iCurProjID As Short
    Private iCurSponID As Short
    Private iCurSiteID As Short
    Private iCurMeasureID As Short
    Private iCurBuilding As Short
    Private iEconoType As Short
    Private fIncentRate As Double
    Private iSheets As Integer

    ''' <summary>
    ''' Stays Nothing until LoadData runs, so SaveData or CalcSavings called before LoadData would
    ''' have no object to work on.
    ''' </summary>
    Private Results As CalcResults.CALC_RESULTS2

    Private fElectricRate As Double
    Private bSimplePayback As Boolean
    Private mLife As Integer
    Private mSalValE As Double
    Private mSalValP As Double
    Private pCustomerType As Boolean
    Private pUtilityRate As Double
    Private pDiscRate As Double

    Public Shared Property DefInstance() As frmEconoCycle2
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmEconoCycle2()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmEconoCycle2)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    ''' <summary>
    ''' Back saves the results and the window position before moving to the previous page, so edits
    ''' are kept.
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
    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
        cmdOK_Click(eventSender, eventArgs)
    End Sub
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
        ' If a required field is missing, the form stays open and nothing is saved.
        If Not CheckRequired(Me) Then Exit Sub
        SaveData()
        SavePosition(Me, False)
        EndMeasure(Me, iCurMeasureID) 'Save measure and move to next measure or exit
    End Sub
    ''' <summary>
    ''' Saves into the working database and then copies from it, unlike the other buttons, which
    ''' only save.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        SaveData()
        CopyFromWorkingDB(Nothing)
    End Sub
    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
        ' In calculation state the Next button is disabled, leaving Finish as the way forward.
        If iAppState = ApplicationState.APP_CALC Then
            SpcNavBar1.NextEnabled = False
        End If
        PrepCommonVars(iProjID, iSponID, iSiteID, iMeasID)

        SetFormHeader(Me, MeasureTypeIDToStr(MeasureType.TYPE_ECONO_CYCLE), "Sheet 3 of " & iSheets)

        ' Set the caption
        lblIncentiveDesc.Text = "Incentive  (@ $" & VB6.Format(fIncentRate, "###,###,##0.00#") & " kWh/yr)"

        LoadData()

        ' The payback, NPV and IRR labels are hidden here even though LoadData reads the payback
        ' flag.
        lblPBPlabel.Visible = False
        lblNPVLable.Visible = False
        lblIRRlabel.Visible = False
        lblPBP.Visible = False
        lblNPV.Visible = False
        lblIRR.Visible = False

        ' CalcSavings writes SavedKWH and Incentive into Results, and SaveData stores them. In the
        ' code shown CalcSavings always returns True, so the save always happens.
        If CalcSavings() Then SaveData()  ' to catch any corrections
        Me.Visible = True
        Me.Refresh()

        ' In step mode the user sees the totals and the form then advances through cmdOK_Click,
        ' which can still stop at CheckRequired.
        If iEntryMode = DataEntryMode.MODE_STEP Then
            Dim smsg As String = "Your total estimated savings and incentive are:"
            smsg = smsg & vbCrLf & vbTab & lblSaveKWh.Text & " kWh/year"
            smsg = smsg & vbCrLf & vbTab & lblIncentive.Text
            smsg = smsg & vbCrLf & vbCrLf & "Press OK to continue."
            MsgBox(smsg, MsgBoxStyle.Information, "CALRENEX")
            cmdOK_Click(Me, New System.EventArgs())
        End If
    End Sub
    Public Sub RecalcSavings(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short, ByRef bUnload As Boolean)
        ' RunEngage runs before LoadData so that the results loaded afterward are the ones it
        ' produced.
        PrepCommonVars(iProjID, iSponID, iSiteID, iMeasID)
        RunEngage(iCurMeasureID, Me)
        LoadData()
        If CalcSavings() Then SaveData()
        If (bUnload = True) Then Me.Close()
    End Sub
    Private Sub frmEconoCycle2_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        PositionForm(Me, False)
    End Sub
    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        SavePosition(Me, False)
    End Sub
    Private Sub frmEconoCycle2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        PositionForm(Me, False)
        SetToolTips(Me)
    End Sub
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        'Track mouse clicks on the X to close the window
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And &HFFF0) = SC_CLOSE Then
            ' When HandleQueryUnload returns False the close command is dropped, so the window
            ' stays open.
            If Not HandleQueryUnload(Me) Then Exit Sub
        End If
        MyBase.WndProc(m)
    End Sub

    Private Sub LoadData()
        Results = New CalcResults.CALC_RESULTS2
        Results.LoadMeasureResults(iCurMeasureID, WorkingDatabase)

        ' For projects before 2005 payback stays off and fElectricRate is left unchanged.
        If iProjectYear >= 2005 Then
            ' Any positive value of the project's IncludePaybackCalc turns simple payback on.
            bSimplePayback = (LookupIntegerField("IncludePaybackCalc", "Project", "ID=" & iCurProjID, 0, Nothing) > 0)
            fElectricRate = IncentiveFuncs.getElectricRate(iCurProjID)
        Else    'FY04 behavior
            bSimplePayback = False
        End If
    End Sub
    Private Sub SaveData()
        Results.SaveMeasureResults(iCurMeasureID, WorkingDatabase)

    End Sub
    Private Function CalcSavings() As Boolean
        ' A failing line is skipped and the function still returns True.
        On Error Resume Next
        lblBaseKWh.Text = VB6.Format(Results.BaselineKWH, "#,##0")
        lblPropKWh.Text = VB6.Format(Results.ProposedKWH, "#,##0")
        ' This label shows the raw difference, which can be negative, while the stored SavedKWH
        ' below never goes below zero.
        lblSaveKWh.Text = VB6.Format(Results.BaselineKWH - Results.ProposedKWH, "#,##0")
        ' The presumption is that the RUNTIMES will be edited down instead of the BASE KW readings
        If (Results.BaselineKWH > Results.ProposedKWH) Then
            Results.SavedKWH = Results.BaselineKWH - Results.ProposedKWH
            Results.Incentive = fIncentRate * (Results.BaselineKWH - Results.ProposedKWH)
        Else
            Results.SavedKWH = 0
            Results.Incentive = 0
        End If
        lblIncentive.Text = VB6.Format(Results.Incentive, "$#,##0.00")

        Return True
    End Function

    Private Sub PrepCommonVars(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID

        ' The sheet count is used only in the "Sheet 3 of" header.
        iSheets = SheetsPerMeasure(9, CalcMethod.METHOD_MEASURED_SAVINGS)
        ' The per-kWh rate is used in CalcSavings and in the incentive caption.
        fIncentRate = IncentiveFuncs.getMeasureIncentiveRate(iCurMeasureID)
    End Sub
End Class
