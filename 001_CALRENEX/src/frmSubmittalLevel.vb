Option Strict Off
Option Explicit On

Friend Class frmSubmittalLevel
	Inherits System.Windows.Forms.Form
	Private Shared m_vb6FormDefInstance As frmSubmittalLevel
	Private Shared m_InitializingDefInstance As Boolean
	Dim iLastCompleted As SubmittalLevel

	Public Sub New()
		MyBase.New()
		' While DefInstance is building, the new form becomes the default; otherwise only an
		' instance of the start-up form's type does.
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
		InitializeComponent()
	End Sub

	Public Shared Property DefInstance() As frmSubmittalLevel
		Get
			' A closed and disposed default is replaced with a fresh form on next access.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmSubmittalLevel()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmSubmittalLevel)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	
    ''' <summary>
    ''' Back returns to the main page, the same as Home.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
		SavePosition((Me), False)
		GotoMainPage((Me))
	End Sub
	
    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
		HandleHelpButton((Me), "")
	End Sub
	
    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
		SavePosition((Me), False)
		GotoMainPage((Me))
	End Sub
	
    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
		'do nothing
	End Sub
	
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
		Dim frmNextForm As System.Windows.Forms.Form
        Dim iAns As Short
		Dim bStepByStep As Boolean
        Dim i As Short

		'get the submittal level to enter
		For i = 1 To 4
			If optSubmittal(i).Checked = True Then
				' The option index is stored as the level, so the optSubmittal indices must match
				' the SubmittalLevel values tested in the Select blocks below.
				iSubmitLevel = i
				Exit For
			End If
		Next 
		' i is the checked index here; if no option is checked, the loop leaves i at 5 and
		' iSubmitLevel keeps its earlier value.
		If iLastCompleted >= i Then
            iAns = MsgBox("You have already completed this section.  Continue?", MsgBoxStyle.YesNo, "CALRENEX")
			If iAns = MsgBoxResult.No Then
				Exit Sub
			End If
		End If
		
		' Both Complete Application and Step-by-Step start guided entry; only Screen Edit gives
		' page mode.
		bStepByStep = optMethod(0).Checked Or optMethod(1).Checked
		
		' The hybrid mode overrides the method choice, whose frame is hidden for this application
		' type anyway.
		If iApplicationType = ApplicationType.BELRAVEL_PEAK_LIGHTING Then
            iEntryMode = DataEntryMode.MODE_BELRAVEL_HYBRID
		ElseIf bStepByStep Then 
            iEntryMode = DataEntryMode.MODE_STEP
        Else
            iEntryMode = DataEntryMode.MODE_PAGE
		End If
		
        'Save the current position of the form so it can be restored
        SavePosition((Me), False)
		If iApplicationType = ApplicationType.NORMAL_SPC Or iApplicationType = ApplicationType.JALNORIA_DR Then
			'go to the submittal level.
			Select Case iSubmitLevel
				Case SubmittalLevel.SUBMIT_PRELIM, SubmittalLevel.SUBMIT_APP
					frmNextForm = frmApplicationScope.DefInstance
				Case SubmittalLevel.SUBMIT_INSTALL
					frmNextForm = frmInstallScope.DefInstance
				Case SubmittalLevel.SUBMIT_1YEAR
					frmNextForm = frmYear1Scope.DefInstance
			End Select
		Else
			' Operating Report is hidden for these types in GetProjectInfo, so only these cases
			' can be picked.
			Select Case iSubmitLevel
				Case SubmittalLevel.SUBMIT_PRELIM, SubmittalLevel.SUBMIT_APP
                    frmNextForm = frmApplicationScope.DefInstance
				Case SubmittalLevel.SUBMIT_INSTALL
					frmNextForm = frmInstallScope.DefInstance
				Case Else
					'nothing to do here
			End Select
		End If
		
		frmNextForm.Show()
		' The form is pushed and hidden before guided entry starts, so input steps run with the
		' next form on top.
		PushForm((Me))
		Me.Visible = False
		
        'if step or hybrid, we will begin inputs automatically
		If bStepByStep Or iEntryMode = DataEntryMode.MODE_BELRAVEL_HYBRID Then
            CallDoInputSteps(frmNextForm)
		End If
	End Sub
	
    Private Sub frmSubmittalLevel_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        PositionForm((Me), False)
	End Sub
    ''' <summary>
    ''' The saved position is what PositionForm restores on the next Activated.
    ''' </summary>
    Private Sub Form_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        SavePosition(Me, False)
    End Sub
    Private Sub frmSubmittalLevel_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        SetFormHeader(Me, "Select Submittal Level", "")
        ' Finish does nothing on this screen, so the button is disabled.
        SpcNavBar1.FinishEnabled = False
        SpcNavBar1.SaveEnabled = False
        GetProjectInfo()
        Me.Refresh()
        PositionForm(Me, False)
        SetToolTips((Me))
    End Sub

    Private Sub GetProjectInfo()
        Dim iProjectID As Short
        Dim bIsCalculated As Boolean

        iProjectID = LookupIntegerField("ID", "Project", "", -1, Nothing)

        'Get the last completed submittal level and set the submittal level to complete
        iLastCompleted = LookupLastSubmittal(iProjectID)

        'disable the Entry mode field if this is not a normal SPC app
        If iApplicationType = ApplicationType.NORMAL_SPC Or iApplicationType = ApplicationType.JALNORIA_DR Then
            lblEntryMethod.Visible = True
            Frame1.Visible = True
            _optSubmittal_4.Visible = True
        Else
            lblEntryMethod.Visible = False
            Frame1.Visible = False
            _optSubmittal_4.Visible = False
        End If

        'disable the install report choice until the application report has been completed
        'check to see if calculated interior project or custom
        bIsCalculated = (ProjectID2ApproachType(iProjectID) = GlobalVars.Approach.APPROACH_CALCULATED)
        ' Installation Report stays disabled until the application level is completed.
        Me.optSubmittal(3!).Enabled = iLastCompleted >= SubmittalLevel.SUBMIT_APP
        If iProjectYear = 2001 Then
            Me.optSubmittal(4!).Enabled = (iLastCompleted >= SubmittalLevel.SUBMIT_INSTALL)
        Else
            ' Outside 2001 projects, the operating report is also blocked for the calculated
            ' approach.
            Me.optSubmittal(4!).Enabled = (iLastCompleted >= SubmittalLevel.SUBMIT_INSTALL) And Not bIsCalculated
        End If
    End Sub

    'Handle the close button
    'Implement HandleQueryUnload just in case the Form Unload event is not handled directly because of some other condidition
    '       Such a situatio would be the case of the Main Windows EXIT selection
    Protected Overloads Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        'Only intercept the CLOSE button and NOT the minimize or maximize buttons
        If (m.Msg = WM_SYSCOMMAND) AndAlso ((m.WParam.ToInt32 And &HFFF0) = SC_CLOSE) Then
            'If the user cancels a close form request they have clicked on Ye Olde close button 
            'then simply return and do NOT pass the event messages on up the event tree
            If Not HandleQueryUnload(Me) Then
                Return
            End If
        End If

        MyBase.WndProc(m)
    End Sub
End Class
