' Shows the second sheet of the wet cleaning measure. It loads the measure from the working
' database into a WetCleaningMeasure, runs that object's savings calculation at the measure's
' incentive rate, and writes the kW, kWh and incentive results into labels. DoFormDisplay is the
' display entry point. RecalcSavings lets a calling form rerun load, calculate and save without
' showing anything. The Back, Home, Finish and Save handlers write the object back before moving
' on through FormStack, and the shared DefInstance keeps one default form.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports AESC_LayoutEngine.AESC_LayoutEngine
Friend Class frmWetCleaning2
	Inherits System.Windows.Forms.Form
	
	' Form for Dry to Wet Cleaning Code Sheet 2
	
	Private Shared m_vb6FormDefInstance As frmWetCleaning2
	''' <summary>
	''' True only while DefInstance builds a new form, so the constructor registers that form as the
	''' default instance.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean
	
	' variables used to configure the form appearance and navigation
	Private iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID As Short
	Private fIncentRate As Double
	Private SavingsRes As CalcResults.CALC_RESULTS2
    ' the access object and table objects we are working with
    Private m_WetCleaningData As WetCleaningMeasure
    Public m_PrevForm As System.Windows.Forms.Form
	
	' Simple payback variables
	Private fElectricRate As Double
	
	Private bSimplePayback As Boolean
	Private mLife As Integer
	Private mSalValE As Double
	Private mSalValP As Double
	
	Private pCustomerType As Boolean
	Private pUtilityRate As Double
	Private pDiscRate As Double

	Public Sub New()
		MyBase.New()
		' The default slot is claimed only when empty, and then only during DefInstance or when
		' this form type holds the assembly entry point; the empty Catch swallows any failure of
		' that check.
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
		InitializeComponent()
	End Sub

	Public Shared Property DefInstance() As frmWetCleaning2
		Get
			' A disposed form is replaced, so after Close a later DefInstance call returns a fresh
			' form.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmWetCleaning2()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmWetCleaning2)
			m_vb6FormDefInstance = Value
		End Set
	End Property

    Public Property WetCleaningData() As WetCleaningMeasure
        Get
            WetCleaningData = m_WetCleaningData
        End Get
        Set(ByVal Value As WetCleaningMeasure)
            m_WetCleaningData = Value
        End Set
    End Property
    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)

        ' In the APP_CALC state Next is disabled, and SpcNavBar1_NextClicked also returns early in
        ' that state.
        If iAppState = ApplicationState.APP_CALC Then SpcNavBar1.NextEnabled = False
        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID

		fIncentRate = getMeasureIncentiveRate(iMeasID)
		
		LoadData()
		
		Dim iTotalSteps As Integer = SheetsPerMeasure(MeasureType.MEASURE_WET_CLEAN, CalcMethod.METHOD_MEASURED_SAVINGS)
		Dim strMeasureType As String = MeasureTypeIDToStr(MeasureType.MEASURE_WET_CLEAN)
		
		' The total rows add the early retirement kWh and bonus to the base figures, and are shown
		' only for early retirement measures in projects before 2005.
		If (m_WetCleaningData.HasEarlyRetirement) And (iProjectYear < 2005) Then
			lblTotalSaveKWh.Visible = True
			lblTotalSavingsDesc.Visible = True
			lblTotalSavingsDesc.Text = "Total Savings (" & m_WetCleaningData.Results.RemainingLife & " years remaining useful life)"

			lblTotalIncentiveDesc.Visible = True
			lblTotalIncentive.Visible = True
			lblTotalIncentiveDesc.Text = "Total Incentive (" & m_WetCleaningData.Results.RemainingLife & " years remaining useful life)"
			
		Else
			lblTotalSavingsDesc.Visible = False
			lblTotalSaveKWh.Visible = False
			
			lblTotalIncentiveDesc.Visible = False
			lblTotalIncentive.Visible = False
		End If
		
		SetFormHeader(Me, strMeasureType, "Sheet 2 of " & iTotalSteps)
		' replace placeholders with real data
		lblIncentiveDesc.Text = "Incentive  (@ " & Format(fIncentRate, "$###,###,##0.00#") & " kWh/yr)"
		
		' run the calculations on the data the user has entered
		CalcSavings()
		
		' The payback, NPV and IRR labels are hidden on every display.
		lblPBPlabel.Visible = False
		lblNPVLable.Visible = False
		lblIRRlabel.Visible = False
		lblPBP.Visible = False
		lblNPV.Visible = False
		lblIRR.Visible = False
		
		' The form is shown and repainted before the step mode message box, so the figures the box
		' quotes are already on screen.
		Me.Visible = True
		Me.Refresh()
		
		' In step mode the message is built from the label text, and the form then finishes itself
		' as if Finish were pressed; that still stops if CheckRequired fails.
		If iEntryMode = DataEntryMode.MODE_STEP Then
			Dim sMsg As String
			sMsg = "Your total estimated savings and incentive are:"
			sMsg = sMsg & vbCrLf & vbTab & lblSaveKW.Text & " kW"
			sMsg = sMsg & vbCrLf & vbTab & lblSaveKWh.Text & " kWh/year"
			sMsg = sMsg & vbCrLf & vbTab & lblIncentive.Text
			sMsg = sMsg & vbCrLf & vbCrLf & "Press OK to continue."
			MsgBox(sMsg, MsgBoxStyle.Information, "CALRENEX")
			
			cmdOK_Click(Me, New System.EventArgs())
		End If
		
	End Sub
	
	''' <summary>
	''' Only the project and measure IDs are refreshed, and the sponsor and site IDs keep their
	''' earlier values; LoadData always leaves an object, so the save follows unless the calculation
	''' throws.
	''' </summary>
	Public Sub RecalcSavings(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short, ByRef bUnload As Boolean)
        ' recalculates the savings from the calling form
        iCurProjID = iProjID
        iCurMeasureID = iMeasID
        fIncentRate = getMeasureIncentiveRate(iMeasID)
        LoadData()
        If (CalcSavings()) Then
            SaveData()
        End If
        If bUnload Then
            Me.Close()
        End If

    End Sub
	
    ''' <summary>
    ''' Back saves without CheckRequired, so incomplete entries are kept.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
        SaveData()

        SavePosition(Me, False)
        FormStack.GotoPrevPage(Me)
    End Sub
	
    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
        HandleHelpButton(Me, "")
    End Sub
	
    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
        SaveData()
        SavePosition(Me, False)
        FormStack.GotoMainPage(Me)
    End Sub
	
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
        ' If the required check fails, nothing is saved and the form stays open.
        If CheckRequired(Me) = False Then Exit Sub

        SaveData()
        SavePosition(Me, False)
        FormStack.EndMeasure(Me, iCurMeasureID)

    End Sub
    Private Sub SpcNavBar1_NextClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.NextClicked
        If iAppState = ApplicationState.APP_CALC Then Exit Sub
        cmdOK_Click(sender, e)
    End Sub
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        SaveData()
        ' The object is written to the working database, that database is copied out, and the form
        ' reloads so it matches what was stored.
        CopyFromWorkingDB(Nothing)
        LoadData()
    End Sub
	
	Private Sub Form_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		Call SetFormColors(Me)
		
		Call PositionForm(Me, False)
	End Sub
	Private Sub Form_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
		Call SavePosition(Me, False)
	End Sub
	
	Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Call PositionForm(Me, False)
		
		Call FormStack.SetToolTips(Me)
		
	End Sub
	
	Protected Overrides Sub WndProc(ByRef m As Message)
		Const WM_SYSCOMMAND As Int32 = &H112
		Const SC_CLOSE As Int32 = &HF060 

        ' The low four bits of wParam are masked off before comparing with SC_CLOSE; when
        ' HandleQueryUnload returns False the message is not passed on, so the window stays open.
        If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32 And &HFFF0) = SC_CLOSE Then
			If Utils.HandleQueryUnload(Me) = False Then
				Exit Sub
			End If
			
		End If
		MyBase.WndProc(m)
	End Sub
	
    Public Sub LoadData()
        ' copy the data from the access db
        ' into our object
        If m_WetCleaningData Is Nothing Then
            m_WetCleaningData = New WetCleaningMeasure
        End If

        ' Each call reloads from the database and overwrites any unsaved values in the object.
        m_WetCleaningData.LoadFromDatabase(iCurMeasureID, WorkingDatabase)

        ' For 2005 and later, payback is included when Project.IncludePaybackCalc is above 0, with
        ' 0 as the default.
        If iProjectYear >= 2005 Then
            bSimplePayback = (LookupIntegerField("IncludePaybackCalc", _
                "Project", "ID=" & iCurProjID, 0, Nothing) > 0)
            fElectricRate = getElectricRate(iCurProjID)
        Else
            bSimplePayback = False
        End If

    End Sub
	
	Private Sub SaveData()
		
		' save the data in our object
        If m_WetCleaningData Is Nothing Then Exit Sub

        m_WetCleaningData.SaveToDatabase(iCurMeasureID, WorkingDatabase)
   
    End Sub
	
	' Calculates savings and returns true if successful,
	' false otherwise
	Private Function CalcSavings() As Boolean
		
        ' Returns the default False and leaves the labels unchanged when no object is loaded.
        If m_WetCleaningData Is Nothing Then Exit Function

        ' The rate is set before the calculation so that the results use the current measure's
        ' rate.
        m_WetCleaningData.IncentiveRate = fIncentRate
        m_WetCleaningData.CalcSavings()

        SavingsRes = m_WetCleaningData.Results()

        lblBaseKW.Text = Format(SavingsRes.BaselineKW, "#,###,##0.0")
        lblPropKW.Text = Format(SavingsRes.ProposedKW, "#,###,##0.0")
        lblSaveKW.Text = Format(SavingsRes.SavedKW, "#,###,##0.0")

        lblBaseKWh.Text = Format(SavingsRes.BaselineKWH, "#,###,##0")
        lblPropKWh.Text = Format(SavingsRes.ProposedKWH, "#,###,##0")
        lblSaveKWh.Text = Format(SavingsRes.SavedKWH, "#,###,##0")

        ' For example, SavedKWH 1200 plus EarlyRetirementKWH 300 shows "1,500".
        lblTotalSaveKWh.Text = Format(SavingsRes.SavedKWH + SavingsRes.EarlyRetirementKWH, "#,##0")
        lblIncentive.Text = Format(SavingsRes.Incentive, "$0.00")
        ' For example, an incentive of 250 plus a bonus of 50 shows "$300.00".
        lblTotalIncentive.Text = Format(SavingsRes.Incentive + SavingsRes.EarlyRetirementBonus, "$#,##0.00")

        CalcSavings = True
		
    End Function
End Class
