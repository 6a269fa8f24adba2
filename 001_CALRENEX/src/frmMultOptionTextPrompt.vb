' A prompt form offering two options, where the second option enables a project-name text box. A
' caller shows it, and the OK or Cancel button writes iResult and hides the form rather than
' closing it, so the caller can still read iResult and the controls afterwards. The form is
' reached through DefInstance, which builds a new form whenever the stored one is missing or
' disposed. The Help button opens frmHelpViewer using sHelpRef.
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Friend Class frmMultOptionTextPrompt
	Inherits System.Windows.Forms.Form

	Private Shared m_vb6FormDefInstance As frmMultOptionTextPrompt
	Private Shared m_InitializingDefInstance As Boolean

	''' <summary>
	''' 1 means OK and 2 means cancel; each activation resets it to 2.
	''' </summary>
	Public iResult As Short
	Public sHelpRef As String

	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			' True only while the DefInstance getter is building the form, so that new form
			' becomes the default instance.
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

	Public Shared Property DefInstance() As frmMultOptionTextPrompt
		Get
			' A disposed form cannot be shown again, so a fresh one replaces it.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmMultOptionTextPrompt()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmMultOptionTextPrompt)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		
		iResult = 2
		Me.Hide()
	End Sub
	
	'UPGRADE_WARNING: Event cmdHelp.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click
		Dim intPage As Short
		Dim strSplit() As String
		Dim strPage As String
		
		' sHelpRef takes the form "file[,page]", so "guide,3" loads sManualDir & "guide" and then
		' shows page 3.
		If sHelpRef <> "" Then
			strSplit = Split(sHelpRef, ",")
			strPage = strSplit(0)
			
			Call frmHelpViewer.DefInstance.LoadFile(sManualDir & strPage)
			
			' With no comma, UBound is 0 and only the file is loaded.
			If UBound(strSplit) > 0 Then
				intPage = SafeCInt(strSplit(1))
				Call frmHelpViewer.DefInstance.ShowPage(intPage)
			End If
			
			Call frmHelpViewer.DefInstance.Show()
			SetWindowAbove(Me, frmHelpViewer.DefInstance)
		End If
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		
		iResult = 1
		Me.Hide()
	End Sub
	
	Private Sub frmMultOptionTextPrompt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		
		' Any way of leaving the form other than OK therefore reads as cancel.
		iResult = 2
		
		If sHelpRef = "" Then
			cmdHelp.Enabled = False
		Else
			cmdHelp.Enabled = True
		End If
	End Sub
	
	Private Sub frmMultOptionTextPrompt_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
		' While the prompt is visible it keeps taking focus back, beeping, unless the help viewer
		' is open, so help can be read beside it.
		If Me.Visible And Not bHelpViewerVisible Then
			Call Beep()
			Call Me.Show()
		End If
	End Sub
	
	Private Sub frmMultOptionTextPrompt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		Call SetFormColors(Me)
		Me.Text = "CALRENEX"
		Call PositionForm(Me, True)

		' Set here because Activated and cmdHelp_Click read sHelpRef.
		If sHelpRef Is Nothing Then sHelpRef = "" 'set default
	End Sub
	
	Private Sub frmMultOptionTextPrompt_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
		Call SavePosition(Me, True)
	End Sub
	
	Private Sub optUserInput1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optUserInput1.CheckedChanged
		' The first option disables the project-name box; the second re-enables it.
		If eventSender.Checked Then
			txtProjectName.Enabled = False
			txtProjectName.BackColor = System.Drawing.ColorTranslator.FromOle(&H8000000F)
		End If
	End Sub
	
	Private Sub optUserInput2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optUserInput2.CheckedChanged
		If eventSender.Checked Then
			txtProjectName.Enabled = True
			txtProjectName.BackColor = System.Drawing.ColorTranslator.FromOle(&H80000005)
		End If
	End Sub
End Class
