' Shows and stores the calculated electric savings and incentive for one cooling-unit measure, and
' routes the user on from there. DoFormDisplay and RecalcSavings both run the same chain:
' PrepCommonVars sets the current IDs, measure type, size category and incentive rate, then
' LoadData reads a fresh CALC_RESULTS2, then CalcSavings derives the saved kW, kWh and incentive
' and fills the labels, and SaveData writes the results back to WorkingDatabase. All steps share
' the Results object and the current-ID fields, so PrepCommonVars must run before LoadData, and
' LoadData before CalcSavings or SaveData. The navigation handlers save first and then move to
' another form.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports Microsoft.VisualBasic.Compatibility

Friend Class frmHVACClgUnit2a
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Default instance handed out by DefInstance; the constructor can also claim it.
	''' </summary>
	Private Shared m_vb6FormDefInstance As frmHVACClgUnit2a
	''' <summary>
	''' True only while the DefInstance getter is building a new form, so the constructor knows to
	''' register itself.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean

	Private iCurProjID As Short
	Private iCurSponID As Short
	Private iCurSiteID As Short
	Private iCurMeasureID As Short
	Private iCurBuilding As Short
	''' <summary>
	''' Incentive per kWh for the measure, set in PrepCommonVars and multiplied by SavedKWH in
	''' CalcSavings.
	''' </summary>
	Private fIncentRate As Double
	
	''' <summary>
	''' Copied from Results in LoadData; it picks the savings basis in CalcSavings and which total
	''' and standard rows DoFormDisplay shows.
	''' </summary>
	Private bHasEarlyRet As Boolean
	
	Private iYearBuilt As Short
	
	''' <summary>
	''' Replaced with a new object on every LoadData; SaveData and CalcSavings act on whatever
	''' LoadData last read.
	''' </summary>
	Private Results As CALC_RESULTS2

	Private iType As MeasureType
	''' <summary>
	''' Read through a lookup chain in PrepCommonVars; the small and medium packaged categories can
	''' switch savings to the standard-unit basis.
	''' </summary>
	Private iCoolCategory As CoolSystemERCategory
	Private fElectricRate As Double
	''' <summary>
	''' Set from the project only for project years 2005 and later; otherwise forced False.
	''' </summary>
	Private bSimplePayback As Boolean
	
	Private sTitle As String
	Private iSheet As Integer
	''' <summary>
	''' PrepCommonVars sets iSheet equal to this count, so with 3 sheets the header reads "Sheet 3
	''' of 3".
	''' </summary>
	Private iSheets As Integer

    Private mLife As Integer
    Private mSalValE, mSalValP As Double

    Private pCustomerType As Boolean
    Private pUtilityRate As Double
    Private pDiscRate As Double

    ''' <summary>
    ''' Claims the default instance only if none exists yet, and then only while DefInstance is
    ''' building it or when this form's type holds the program entry point.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    ' If EntryPoint is Nothing, the empty Catch swallows the resulting error and
                    ' no default instance is set.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        InitializeComponent()
    End Sub

    Public Shared Property DefInstance() As frmHVACClgUnit2a
        Get
            ' A disposed form cannot be shown again, so the getter builds a new one when the
            ' stored instance was closed.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmHVACClgUnit2a()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmHVACClgUnit2a)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    ''' <summary>
    ''' After validation and saving, this form hides and goes on the form stack only when the
    ''' comparison form reports that it displayed.
    ''' </summary>
    Private Sub cmdDoComparison_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        If Not CheckRequired(Me) Then Exit Sub

        SaveData()
        SavePosition(Me, False)
        If frmCalcSavingsComparison.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID) Then

            PushForm(Me)
            Me.Visible = False

        End If

    End Sub

    ''' <summary>
    ''' Back saves without CheckRequired, so incomplete entries are still stored before the previous
    ''' page opens.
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
    ''' Next and Finish share one path, including the required-field check.
    ''' </summary>
    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
        cmdOK_Click(eventSender, eventArgs)
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
        If Not CheckRequired(Me) Then Exit Sub

        SaveData()

        Call SavePosition(Me, False)

        ' Only 2001 projects go on to the peak form. This form is pushed and hidden before that
        ' form loads its data, so it can be returned to.
        If (iProjectYear = 2001) Then
            Call frmPeak.DefInstance.Show()

            PushForm(Me)
            Me.Visible = False

            Call frmPeak.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
        Else
            EndMeasure(Me, iCurMeasureID)
        End If

    End Sub

    ''' <summary>
    ''' Results are written to the working database before CopyFromWorkingDB runs, so the copy
    ''' includes them.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked

        SaveData()

        Call CopyFromWorkingDB(Nothing)
    End Sub

    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
        ' Compute and report primary measure savings

        If iAppState = ApplicationState.APP_CALC Then SpcNavBar1.NextEnabled = False

        ' Must come first, because LoadData and CalcSavings depend on the IDs, type, category and
        ' rate it sets.
        PrepCommonVars(iProjID, iSponID, iSiteID, iMeasID)

        ' Report incentive rate
        lblIncentiveDesc.Text = "Annual Incentive  (@ $" & VB6.Format(fIncentRate, "###,###,##0.00#") & " kWh/yr)"

        LoadData()
        ' Payback, NPV and IRR rows stay hidden here no matter what LoadData read for
        ' bSimplePayback.
        lblPBPlabel.Visible = False

        lblNPVLable.Visible = False

        lblIRRlabel.Visible = False

        lblPBP.Visible = False

        lblNPV.Visible = False

        lblIRR.Visible = False

        ' Results are saved right after recalculation, so the stored savings match what is shown.
        If CalcSavings() Then
            SaveData()
        End If

        ' Penalize early retirement

        If bHasEarlyRet Then
            sTitle = "Early Retirement of " & sTitle

            ' Before 2005 an early-retirement measure shows lifetime totals built from
            ' RemainingLife in CalcSavings; later years hide them.
            If (iProjectYear < 2005) Then

                lblTotalSaveKWh.Visible = True
                lblTotalSavingsDesc.Visible = True
                lblTotalSavingsDesc.Text = "Total Savings (" & CStr(Results.RemainingLife) & " years remaining useful life)"
                lblTotalIncentiveDesc.Visible = True
                lblTotalIncentive.Visible = True
                lblTotalIncentiveDesc.Text = "Total Incentive (" & CStr(Results.RemainingLife) & " years remaining useful life)"

            Else
                lblTotalSaveKWh.Visible = False
                lblTotalSavingsDesc.Visible = False
                lblTotalIncentiveDesc.Visible = False
                lblTotalIncentive.Visible = False

            End If
            lblStd.Visible = True
            lblStdKWh.Visible = True

        Else  ' do not penalize early retirement
            lblTotalSaveKWh.Visible = False
            lblTotalSavingsDesc.Visible = False
            lblTotalIncentiveDesc.Visible = False
            lblTotalIncentive.Visible = False
            lblStd.Visible = False
            lblStdKWh.Visible = False

        End If

        ' HasUpstream is set by CalcSavings when savings are measured against the standard unit;
        ' from 2004 on the proposed row is then hidden.
        If iProjectYear >= 2004 AndAlso Results.HasUpstream = True Then
            lblProp.Visible = False
            lblPropKWh.Visible = False
        Else
            lblProp.Visible = True
            lblPropKWh.Visible = True
        End If

        SetFormHeader(Me, sTitle, "Sheet " & iSheet & " of " & iSheets)
        Me.Visible = True
        Me.Refresh()

        ' In step mode the user sees a summary and the form then advances by itself through the
        ' same path as Finish.
        If iEntryMode = DataEntryMode.MODE_STEP Then
            Dim sMsg As String
            sMsg = "Your total estimated savings and incentive are:"
            sMsg = sMsg & vbCrLf & vbTab & lblSaveKW.Text & " kW"
            sMsg = sMsg & vbCrLf & vbTab & lblSaveKWh.Text & " kWh/year"
            sMsg = sMsg & vbCrLf & vbTab & lblIncentive.Text
            sMsg = sMsg & vbCrLf & vbCrLf & "Press OK to continue."
            Call MsgBox(sMsg, MsgBoxStyle.OKOnly Or MsgBoxStyle.Information, "CALRENEX")

            cmdOK_Click(Me, New System.EventArgs())

        End If
    End Sub

    ''' <summary>
    ''' Same load-calculate-save chain as DoFormDisplay but without setting up the display. LoadData
    ''' runs after RunEngage, so it reads whatever RunEngage left in the working database. With
    ''' bUnload set, the form closes afterwards.
    ''' </summary>
    Public Sub RecalcSavings(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short, ByRef bUnload As Boolean)
        ' Prepare common variables
        PrepCommonVars(iProjID, iSponID, iSiteID, iMeasID)

        ' Call Engage here for now
        RunEngage(iCurMeasureID, Me)

        ' Compute and report primary measure savings
        LoadData()

        If CalcSavings() Then

            SaveData()
        End If

        If bUnload Then
            Me.Close()
        End If
    End Sub

    Private Sub frmHVACClgUnit2_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated

        PositionForm(Me, False)

    End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        SavePosition(Me, False)
    End Sub

    Private Sub frmHVACClgUnit2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        SetFormColors(Me)
        PositionForm(Me, False)

        SetToolTips(Me)
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

        ' The low four bits of wParam are masked off, as Windows requires, before comparing with
        ' SC_CLOSE; a False from HandleQueryUnload cancels the close.
        If ((m.Msg = WM_SYSCOMMAND) AndAlso ((m.WParam.ToInt32 And &HFFF0) = SC_CLOSE)) AndAlso Not HandleQueryUnload(Me) Then
            Exit Sub

        End If

        MyBase.WndProc(m)

    End Sub

    Private Sub LoadData()
        Results = New CALC_RESULTS2

        Results.LoadMeasureResults(iCurMeasureID, WorkingDatabase)

        iYearBuilt = Results.YearBuilt
        bHasEarlyRet = Results.HasEarlyRetirement
        If (iProjectYear >= 2005) Then
            ' Any value above 0 in the project's IncludePaybackCalc field turns payback on; a
            ' missing row falls back to 0 and leaves it off.
            bSimplePayback = LookupIntegerField("IncludePaybackCalc", "Project", "ID=" & iCurProjID, 0, Nothing) > 0
            fElectricRate = getElectricRate(iCurProjID)
        Else
            bSimplePayback = False

        End If
    End Sub

    ''' <summary>
    ''' Needs Results from a prior LoadData; before that it is Nothing.
    ''' </summary>
    Private Sub SaveData()
        Results.SaveMeasureResults(iCurMeasureID, WorkingDatabase)

    End Sub

    ''' <summary>
    ''' With On Error Resume Next a failing statement is skipped and the function still returns
    ''' True.
    ''' </summary>
    Private Function CalcSavings() As Boolean

        On Error Resume Next
        lblBaseKW.Text = VB6.Format(Results.BaselineKW, "#,##0.0")
        lblBaseKWh.Text = VB6.Format(Results.BaselineKWH, "#,##0")

        lblStdKW.Text = VB6.Format(Results.StandardKW, "#,##0.0")
        lblStdKWh.Text = VB6.Format(Results.StandardKWH, "#,##0")

        lblPropKW.Text = VB6.Format(Results.ProposedKW, "#,##0.0")
        lblPropKWh.Text = VB6.Format(Results.ProposedKWH, "#,##0")

        ' Small and medium packaged units of the HVAC or chiller VSD types retired early measure
        ' savings against the standard rather than the proposed unit. Without early retirement the
        ' baseline already is the standard unit and the engine gives no standard figures, so the
        ' proposed unit stays the basis. The HasUpstream flag set here later hides the proposed row.
        If (iCoolCategory = CoolSystemERCategory.CAT_SMALL_PACKAGED Or iCoolCategory = CoolSystemERCategory.CAT_MEDIUM_PACKAGED) And _
            (iType = MeasureType.TYPE_HVAC Or iType = MeasureType.TYPE_CHILLER_VSD) And bHasEarlyRet Then
            Results.HasUpstream = True
            Results.SavedKW = Results.BaselineKW - Results.StandardKW
            Results.SavedKWH = Results.BaselineKWH - Results.StandardKWH
        Else
            Results.HasUpstream = False
            Results.SavedKW = Results.BaselineKW - Results.ProposedKW
            Results.SavedKWH = Results.BaselineKWH - Results.ProposedKWH
        End If
        ' And binds tighter than Or, so this reads (early retirement And proposed kWh above
        ' standard) Or proposed kWh at or below 0. A proposed figure of 0 kWh zeroes savings even
        ' without early retirement.
        If (bHasEarlyRet And (Results.ProposedKWH > Results.StandardKWH) Or Results.ProposedKWH <= 0) Then
            Results.SavedKW = 0
            Results.SavedKWH = 0
        End If
        ' Example: a rate of 0.08 and 10,000 saved kWh give an incentive of $800.00.
        Results.Incentive = fIncentRate * Results.SavedKWH

        ' Before 2005, early retirement adds RemainingLife minus 1 further years. With 5 years and
        ' 10,000 kWh that is 40,000 kWh, so the total label shows 50,000.
        If bHasEarlyRet And iProjectYear < 2005 Then
            Results.EarlyRetirementKWH = Results.SavedKWH * (Results.RemainingLife - 1)
            Results.EarlyRetirementTherms = 0
            Results.EarlyRetirementBonus = Results.Incentive * (Results.RemainingLife - 1)
        Else
            Results.EarlyRetirementKWH = 0
            Results.EarlyRetirementTherms = 0
            Results.EarlyRetirementBonus = 0
        End If

        lblSaveKW.Text = VB6.Format(Results.SavedKW, "#,##0.0")
        lblSaveKWh.Text = VB6.Format(Results.SavedKWH, "#,##0")
        lblIncentive.Text = VB6.Format(Results.Incentive, "$#,##0.00")

        ' Both totals equal the first-year figures whenever the early-retirement amounts were
        ' zeroed above.
        lblTotalSaveKWh.Text = Format(Results.SavedKWH + Results.EarlyRetirementKWH, "#,##0")
        lblTotalIncentive.Text = Format(Results.Incentive + Results.EarlyRetirementBonus, "$#,##0.00")

        lblHours.Text = Format(Results.ProposedHourMod, "#,##0")

        CalcSavings = True

    End Function

    ''' <summary>
    ''' Picks the standard-efficiency column name from the year built, only for early retirement
    ''' from project year 2004 on. Example: built in 1990 is not below 1988 but is below 1992, so
    ''' the result is "StandardEff1988"; 2004 or later falls back to "StandardEff".
    ''' </summary>
    Private Function GenEfficiencyField() As String

        If iProjectYear <= 2003 Then
            GenEfficiencyField = "StandardEff"
        Else
            If Not bHasEarlyRet Then
                GenEfficiencyField = "StandardEff"
            Else
                If (iYearBuilt < 1986) Then
                    GenEfficiencyField = "StandardEff1977"
                Else
                    If (iYearBuilt < 1988) Then
                        GenEfficiencyField = "StandardEff1986"
                    Else
                        If (iYearBuilt < 1992) Then
                            GenEfficiencyField = "StandardEff1988"
                        Else
                            If (iYearBuilt < 1995) Then
                                GenEfficiencyField = "StandardEff1992"
                            Else
                                If (iYearBuilt < 1999) Then
                                    GenEfficiencyField = "StandardEff1995"
                                Else
                                    If (iYearBuilt < 2001) Then
                                        GenEfficiencyField = "StandardEff1999"
                                    Else
                                        If (iYearBuilt < 2004) Then
                                            GenEfficiencyField = "StandardEff2001"
                                        Else
                                            GenEfficiencyField = "StandardEff"
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' The IDs are copied into fields so the later calls and the navigation handlers all act on the
    ''' same measure.
    ''' </summary>
    Private Sub PrepCommonVars(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID

        ' The chain below runs from the measure's HVACDetail row to its UnitType and then to that
        ' CoolSystemType's category; each missing link falls back to 0.
        iType = LookupMeasureType(iCurMeasureID)
        ' The size category of the unit type chosen on frmHVACClgUnit1 decides the savings basis.
        iCoolCategory = LookupIntegerField("EarlyRetirementCategory", "CoolSystemType", "ID=" & LookupIntegerField("UnitType", "HVACDetail", _
            "ID=" & LookupIntegerField("HVACDetail", "HVACMeasure", "ID=" & iCurMeasureID, 0, Nothing), 0, Nothing), 0, Nothing)
        ' The sheet count depends on the measure type under the measured-savings method.
        iSheets = SheetsPerMeasure(iType, CalcMethod.METHOD_MEASURED_SAVINGS)
        sTitle = MeasureTypeIDToStr(iType)

        iSheet = iSheets

        ' Reads the rate with the iMeasID argument, which equals iCurMeasureID set above.
        fIncentRate = getMeasureIncentiveRate(iMeasID)


    End Sub

End Class
