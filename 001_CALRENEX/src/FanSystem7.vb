Option Strict Off
Option Explicit On
''' <summary>
''' Results of a fan-system measure: baseline, proposed and saved kW and kWh from
''' FanSystemMeasure.CalculateResults, and the incentive at the measure's rate.
''' </summary>
Friend Class FanSystem7
    Inherits System.Windows.Forms.Form

    Private iCurProjID As Short
    Private iCurSponID As Short
    Private iCurSiteID As Short
    Private iCurMeasureID As Short
    ''' <summary>
    ''' Incentive rate per kWh of yearly savings from getMeasureIncentiveRate. RecalcSavings sets it
    ''' before DoFormDisplay builds the label text from it.
    ''' </summary>
    Private fIncentRate As Double
    Private _MeasureInfo As FanSystemMeasure
    ''' <summary>
    ''' Rebuilt by every CalcSavings and written by SaveData. Its BaseResults supply the baseline,
    ''' proposed and saved figures shown on the labels.
    ''' </summary>
    Private SavingsRes As CalcResults.CALC_RESULTS2

#Region "Upgrade Support"
    Private Shared m_vb6FormDefInstance As FanSystem7
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As FanSystem7
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New FanSystem7()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As FanSystem7)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
        ' In the calculation state Next is disabled, which leaves Finish, Back and Home as the
        ' ways off this sheet.
        If (iAppState = ApplicationState.APP_CALC) Then SpcNavBar1.NextEnabled = False
        lblSiteName.Text = LookupStringField("Name", "Site", "ID=" & iSiteID, "", Nothing)
        lblMeasureName.Text = LookupStringField("Name", "Measure", "ID=" & iMeasID, "", Nothing)
        ' bUnload is False here, so the form stays open to show the figures it has just computed
        ' and saved.
        RecalcSavings(iProjID, iSponID, iSiteID, iMeasID, False)
        lblIncentiveDesc.Text = "Incentive  (@ $" & Format(fIncentRate, "0.00") & " kWh/yr)"
        Me.Visible = True
        Me.Refresh()
        ' In step mode the totals appear in a message box, and the measure is then finished at
        ' once through cmdOK_Click, which still runs CheckRequired.
        If (iEntryMode = DataEntryMode.MODE_STEP) Then
            MsgBox("Your total estimated savings and incentive are:" & vbCrLf & vbTab & lblSaveKW.Text & " kW" & _
                   vbCrLf & vbTab & lblSaveKWh.Text & " kWh/year" & vbCrLf & vbTab & lblIncentive.Text & _
                   vbCrLf & vbCrLf & "Press OK to continue.", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "CALRENEX")
            Call cmdOK_Click(Me, New System.EventArgs())
        End If
    End Sub

    ''' <summary>
    ''' Reloads the measure, recalculates and saves the results (GenMeasureFuncs.UpdateAllSavings
    ''' calls it by name).
    ''' </summary>
    Public Sub RecalcSavings(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short, ByRef bUnload As Boolean)
        ' The IDs are stored first because LoadData and SaveData read iCurMeasureID.
        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID
        fIncentRate = getMeasureIncentiveRate(iMeasID)
        LoadData()
        Call Utils.SetFormHeader(Me, MeasureTypeIDToStr(53), "Sheet 9")
        ' The calculation must run before SaveData, which writes SavingsRes; saving first would
        ' store results from an earlier run, or empty ones.
        CalcSavings()
        SaveData()
        ' With bUnload True the form closes once the results are saved, for callers that need only
        ' the recalculation and not the display.
        If (bUnload) Then Me.Close()
    End Sub

    Private Sub LoadData()
        _MeasureInfo = New FanSystemMeasure
        _MeasureInfo.LoadFromDB(iCurMeasureID, WorkingDatabase)
    End Sub

    Private Sub SaveData()
        SavingsRes.SaveMeasureResults(iCurMeasureID, WorkingDatabase)
    End Sub

    Private Sub CalcSavings()
        ' A fresh result set is built each time, so nothing from an earlier calculation survives.
        SavingsRes = New CalcResults.CALC_RESULTS2
        _MeasureInfo.CalculateResults()
        SavingsRes.BaseResults = _MeasureInfo.Results
        lblBaseKW.Text = Format(SavingsRes.BaselineKW, "0.0")
        lblBaseKWh.Text = Format(SavingsRes.BaselineKWH, "#,##0")
        lblPropKW.Text = Format(SavingsRes.ProposedKW, "0.0")
        lblPropKWh.Text = Format(SavingsRes.ProposedKWH, "#,##0")
        lblSaveKW.Text = Format(SavingsRes.SavedKW, "0.0")
        lblSaveKWh.Text = Format(SavingsRes.SavedKWH, "#,##0")
        ' The hours label shows the proposed hour total, which CalculateResults sums over all
        ' modes.
        lblHours.Text = Format(SavingsRes.ProposedHourMod, "#,##0")
        ' Example: a rate of 0.08 with 17,000 saved kWh gives an incentive of 1,360, shown as
        ' $1,360.00.
        SavingsRes.Incentive = fIncentRate * SavingsRes.SavedKWH
        lblIncentive.Text = Format(SavingsRes.Incentive, "$#,##0.00")
    End Sub

    Private Sub FanSystem7_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        PositionForm(Me, False)
        SetToolTips(Me)
    End Sub

    Private Sub FanSystem7_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        PositionForm(Me, False)
    End Sub

    Private Sub FanSystem7_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        SavePosition(Me, False)
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' Same window-menu Close check as FanSystem4: the close is dropped when HandleQueryUnload
        ' returns False.
        If m.Msg = &H112 AndAlso (m.WParam.ToInt32() And &HFFF0) = &HF060 Then
            If HandleQueryUnload(Me) = False Then Exit Sub
        End If
        MyBase.WndProc(m)
    End Sub

    Private Sub cmdHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.HelpClicked
        HandleHelpButton(Me, "")
    End Sub

    Private Sub cmdMainPage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.HomeClicked
        SaveData()
        SavePosition(Me, False)
        GotoMainPage(Me)
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.SaveClicked
        ' Stores the current results, runs CopyFromWorkingDB and reloads the measure without
        ' recalculating.
        SaveData()
        CopyFromWorkingDB(Nothing)
        LoadData()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.BackClicked
        SaveData()
        SavePosition(Me, False)
        GotoPrevPage(Me)
    End Sub

    Private Sub cmdNextPage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.NextClicked
        ' Next does the same as Finish.
        Call cmdOK_Click(sender, e)
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.FinishClicked
        ' While CheckRequired reports a missing field, nothing is saved and the measure is not
        ' ended.
        If (CheckRequired(Me) = False) Then Exit Sub
        SaveData()
        SavePosition(Me, False)
        Call EndMeasure(Me, iCurMeasureID)
    End Sub
End Class
