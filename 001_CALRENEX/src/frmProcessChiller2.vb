' Shows the second sheet of a process chiller measure: baseline, proposed and saved kW and kWh,
' plus the incentive. DoFormDisplay stores the IDs and loads stored results into SavingsRes. It
' then has ProcessChillerMeasure recalculate them, fills the labels and writes the new results
' back. Total-savings lines appear only for early retirement in projects before 2005. The nav bar
' buttons save results before navigating, and in step entry mode the form shows a summary and then
' acts as if Finish was pressed. DefInstance keeps one shared default form, recreated once
' disposed.
Partial Friend Class frmProcessChiller2
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Set by DoFormDisplay; RecalcSavings updates only the project and measure IDs. iCurMeasureID
	''' chooses which results are loaded and saved.
	''' </summary>
	Private iCurProjID As Short
	Private iCurSponID As Short
	Private iCurSiteID As Short
	Private iCurMeasureID As Short

	''' <summary>
	''' Given to the measure as IncentiveRate before every calculation and shown in the incentive
	''' caption.
	''' </summary>
	Private fIncentRate As Double
	Private bHasEarlyRet As Boolean
	Private iYearBuilt As Short
	Private iCoolCategory As GlobalVars.CoolSystemERCategory
	''' <summary>
	''' LoadData fills this from the working database, and CalcSavings then replaces it with the
	''' measure's Results. SaveData writes whichever object is current.
	''' </summary>
	Private SavingsRes As CALC_RESULTS2
	Dim m_ProcessChillerMeasure As New ProcessChillerMeasure
	''' <summary>
	''' Together with bSimplePayback, given a value by LoadData only when the project year is 2005
	''' or later.
	''' </summary>
	Dim fElectricRate As Double
	Private bSimplePayback As Boolean
    'SPC Variables
    Private mLife As Integer
    Private mSalValE As Double
    Private mSalValP As Double
    Dim pCustomerType As Boolean
    Dim pUtilityRate As Double
    Dim pDiscRate As Double

    Public Sub New()
        MyBase.New()
        ' Becomes the default instance when DefInstance is constructing it, or when this form is
        ' the start-up form. The Try swallows any failure from the entry-point check, such as
        ' having no entry point.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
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

#Region "Upgrade Support"
	Private Shared m_vb6FormDefInstance As frmProcessChiller2
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmProcessChiller2
		Get
			' A disposed default form is replaced. The flag tells the constructor to register the
			' new form as the default.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmProcessChiller2
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region 

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
        ' Results are saved before position and navigation, so leaving the sheet keeps the latest
        ' calculation.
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

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
        ' If required fields fail the check, nothing is saved and the form stays open.
        If Not CheckRequired(Me) Then Return
        SaveData()
        SavePosition(Me, False)
        EndMeasure(Me, iCurMeasureID)
    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        SaveData()
        ' Writes results to the working database first, so the copy includes them.
        CopyFromWorkingDB(Nothing)
    End Sub

    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
        Dim iNumSheets As Short
        Dim strMeasureName As String
        Me.SpcNavBar1.NextEnabled = False

        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID

        ' Count used in the header text "Sheet 2 of N".
        iNumSheets = SheetsPerMeasure(GlobalVars.MeasureType.MEAS_ECM_PROCESS_CHILLER, GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
        strMeasureName = MeasureTypeIDToStr(GlobalVars.MeasureType.MEAS_ECM_PROCESS_CHILLER)

        ' Loads before the header is set, so bHasEarlyRet reflects the stored results.
        Call LoadData()
        lblPBPlabel.Visible = False
        lblNPVLable.Visible = False
        lblIRRlabel.Visible = False
        lblPBP.Visible = False
        lblNPV.Visible = False
        lblIRR.Visible = False

        If bHasEarlyRet Then
            strMeasureName = "Early Retirement of " & strMeasureName
        End If

        Call SetFormHeader(Me, strMeasureName, "Sheet 2 of " & iNumSheets)
        fIncentRate = getMeasureIncentiveRate(iMeasID)
        ' A rate of 0.125 gives "Annual Incentive  (@ $0.125 kWh/yr)", and 0.09 gives "$0.09".
        lblIncentiveDesc.Text = "Annual Incentive  (@ $" & Format(fIncentRate, "###,###,##0.00#") & " kWh/yr)"

        ' Passing False keeps the form open. The call reloads, recalculates and saves only if the
        ' calculation succeeded.
        Call RecalcSavings(iProjID, iSponID, iSiteID, iMeasID, False)

        ' RemainingLife comes from the measure's results after the recalculation above.
        If bHasEarlyRet And iProjectYear < 2005 Then

            lblTotalSaveKWh.Visible = True
            lblTotalSavingsDesc.Visible = True
            lblTotalSavingsDesc.Text = "Total Savings (" & m_ProcessChillerMeasure.Results.RemainingLife & " years remaining useful life)"

            lblTotalIncentiveDesc.Visible = True
            lblTotalIncentive.Visible = True
            lblTotalIncentiveDesc.Text = "Total Incentive (" & m_ProcessChillerMeasure.Results.RemainingLife & " years remaining useful life)"
        Else
            lblTotalSaveKWh.Visible = False
            lblTotalSavingsDesc.Visible = False
            lblTotalIncentiveDesc.Visible = False
            lblTotalIncentive.Visible = False
        End If

        Me.Visible = True
        Me.Refresh()

        ' Finish goes through CheckRequired, so the form stays open if required data is missing.
        If GlobalVars.iEntryMode = GlobalVars.DataEntryMode.MODE_STEP Then
            Dim sMsg As String
            sMsg = "Your total estimated savings and incentive are:"
            sMsg = sMsg & vbCrLf & vbTab & lblSaveKW.Text & " kW"
            sMsg = sMsg & vbCrLf & vbTab & lblSaveKWh.Text & " kWh/year"
            sMsg = sMsg & vbCrLf & vbTab & lblIncentive.Text
            sMsg = sMsg & vbCrLf & vbCrLf & "Press OK to continue."
            MsgBox(sMsg, MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "CALRENEX")
            cmdOK_Click(Me, New System.EventArgs())
        End If
    End Sub

    ''' <summary>
    ''' May run without DoFormDisplay, for example to refresh stored results and close the form at
    ''' once when bUnload is True.
    ''' </summary>
    Public Sub RecalcSavings(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short, ByRef bUnload As Boolean)
        iCurProjID = iProjID
        iCurMeasureID = iMeasID
        fIncentRate = getMeasureIncentiveRate(iMeasID)
        Call LoadData()
        If (CalcSavings() = True) Then
            SaveData()
        End If
        If bUnload Then Me.Close()
    End Sub

    Private Sub frmProcessChiller2_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        PositionForm(Me, False)
    End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        SavePosition(Me, False)
    End Sub

    Private Sub frmProcessChiller2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        PositionForm(Me, False)
        Call SetToolTips(Me)
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' The low four bits of wParam are masked off before comparing with SC_CLOSE. Returning
        ' early swallows the close request.
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And &HFFF0) = SC_CLOSE Then
            'If user is closing with the Close button in the upper-right,
            ' don't let it happen if this returns False.
            If Not HandleQueryUnload(Me) Then
                Exit Sub
            End If
        End If
        MyBase.WndProc(m)
    End Sub

    Private Sub LoadData()

        ' A new object each load keeps a previous measure's values from carrying over.
        SavingsRes = New CALC_RESULTS2

        SavingsRes.LoadMeasureResults(iCurMeasureID, WorkingDatabase)

        iYearBuilt = SavingsRes.YearBuilt
        bHasEarlyRet = SavingsRes.HasEarlyRetirement
        ' Negative IDs skip the calculation and leave the loaded results as they are.
        If iCurMeasureID >= 0 Then
            Call CalcSavings()
        End If
        ' A missing project row returns the default 0, so payback is off.
        If (iProjectYear >= 2005) Then
            bSimplePayback = LookupIntegerField("IncludePaybackCalc", "Project", "ID=" & iCurProjID, 0, Nothing) > 0
            fElectricRate = getElectricRate(iCurProjID)
        Else
            bSimplePayback = False
        End If
    End Sub

    Private Sub SaveData()
        SavingsRes.SaveMeasureResults(iCurMeasureID, WorkingDatabase)
    End Sub

    Private Function CalcSavings() As Boolean
        On Error GoTo CalcFailed

        ' The measure object is created with the form, so this normally holds.
        If (Not m_ProcessChillerMeasure Is Nothing) Then
            m_ProcessChillerMeasure.IncentiveRate = fIncentRate
            m_ProcessChillerMeasure.CalcSavings(iCurMeasureID)
            ' From here SaveData writes the freshly calculated values.
            SavingsRes = m_ProcessChillerMeasure.Results

            lblBaseKW.Text = Format(SavingsRes.BaselineKW, "#,###,##0.0")
            lblPropKW.Text = Format(SavingsRes.ProposedKW, "#,###,##0.0")
            lblSaveKW.Text = Format(SavingsRes.SavedKW, "#,###,##0.0")
            lblBaseKWh.Text = Format(SavingsRes.BaselineKWH, "#,###,##0")
            lblPropKWh.Text = Format(SavingsRes.ProposedKWH, "#,###,##0")
            lblSaveKWh.Text = Format(SavingsRes.SavedKWH, "#,###,##0")
            ' SavedKWH 12000 plus EarlyRetirementKWH 3000 shows "15,000".
            lblTotalSaveKWh.Text = Format(SavingsRes.SavedKWH + SavingsRes.EarlyRetirementKWH, "#,##0")
            ' "$0.00" has no thousands separator: 1234.5 shows "$1234.50", while the total below
            ' shows "$1,234.50".
            lblIncentive.Text = Format(SavingsRes.Incentive, "$0.00")
            lblTotalIncentive.Text = Format(SavingsRes.Incentive + SavingsRes.EarlyRetirementBonus, "$#,##0.00")
        End If
        ' This returns False when a line above fails. The labels not yet reached keep their
        ' earlier text.
        CalcSavings = True
        Exit Function
CalcFailed:
        CalcSavings = False
    End Function
End Class
