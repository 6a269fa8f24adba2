' Dialog that asks for a date, with OK, Cancel and an optional manual page. Callers set sHelpRef,
' show the form through DefInstance and read iResult once it hides. Hiding instead of closing
' keeps the instance and its picker value available for that read. Each activation resets the
' result to Cancel, and Deactivate pulls the form back to the front unless the help viewer is
' open.
Option Strict Off
Option Explicit On
Friend Class frmDateInputPrompt
	Inherits System.Windows.Forms.Form
	
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmDateInputPrompt
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Lazily creates the shared instance, and builds a new one once the old form has been
	''' disposed. The initializing flag is raised only while the constructor runs.
	''' </summary>
	Public Shared Property DefInstance() As frmDateInputPrompt
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmDateInputPrompt()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmDateInputPrompt)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region 
	
	Public iResult As Short  ' 1 = OK, 2 = Cancel
	
	Public sHelpRef As String
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		iResult = 2
        Me.Hide()
	End Sub
	
	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click
		
		Dim sHelpCmd As String
		Dim iGotoPageNum As Short
		Dim s() As String
		
		'UPGRADE_WARNING: Couldn't resolve default property of object frmHelpViewer.LoadFile. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		'UPGRADE_WARNING: Couldn't resolve default property of object frmHelpViewer.ShowPage. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If sHelpRef <> "" Then
			
			' sHelpRef holds a file name relative to the manual folder, optionally followed by a
			' comma and a page number. For example, "name,12" loads name and shows page 12.
			s = Split(sHelpRef, ",")
			sHelpCmd = s(0)
			frmHelpViewer.DefInstance.LoadFile(GlobalVars.sManualDir & sHelpCmd)
			If UBound(s) > 0 Then
				iGotoPageNum = SafeCInt(s(1))
				frmHelpViewer.DefInstance.ShowPage(iGotoPageNum)
			End If
			frmHelpViewer.DefInstance.Show()
			SetWindowAbove(Me, frmHelpViewer.DefInstance)
		End If
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		iResult = 1
        Me.Hide()
	End Sub
	
	Private Sub frmDateInputPrompt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		' Defaults to Cancel every time the form becomes active, so only cmdOK can leave a 1 for
		' the caller.
		iResult = 2
		If sHelpRef = "" Then
			cmdHelp.Enabled = False
		Else
			cmdHelp.Enabled = True
		End If
	End Sub
	
	Private Sub frmDateInputPrompt_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
		' While the dialog is visible, it beeps and shows itself again rather than let focus go
		' elsewhere. Losing focus to the help viewer is allowed.
		If Me.Visible And GlobalVars.bHelpViewerVisible = False Then
			Beep()
			Me.Show()
		End If
	End Sub
	
	Private Sub frmDateInputPrompt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		SetFormColors(Me)
		Me.Text = "CALRENEX"
		PositionForm(Me, True)
		' A help reference set before the first Show is kept. An empty value disables Help on
		' activation.
		If sHelpRef Is Nothing Then sHelpRef = ""
        ' For application-level submittals of this application type, the picker's latest
        ' selectable date is capped.
        If iSubmitLevel = GlobalVars.SubmittalLevel.SUBMIT_APP And iApplicationType = GlobalVars.ApplicationType.BELRAVEL_PEAK_LIGHTING Then
            DateTimePicker1.MaxDate = New Date(2005, 8, 31)
        End If
	
	End Sub
	
	Private Sub frmDateInputPrompt_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
        ' Stores the window position on close, using the same flag that PositionForm receives in
        ' Load.
        SavePosition(Me, True)
	End Sub
End Class
