' Shows a prompt whose outcome the caller reads from iResult: 1 after OK, or 2 after Cancel or any
' close that keeps the default set on activation. Before showing it, callers may set sHelpRef to a
' comma-separated help file name with an optional page number. While the prompt is visible, losing
' focus beeps and calls Show again, unless bHelpViewerVisible is set.
Option Strict Off
Option Explicit On
Friend Class frmCheckInputPrompt
	Inherits System.Windows.Forms.Form
	Public iResult As Short
	Public sHelpRef As String
	
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmCheckInputPrompt
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Creates a new instance when none exists or the previous one was disposed, so a closed prompt
	''' is rebuilt on its next use.
	''' </summary>
	Public Shared Property DefInstance() As frmCheckInputPrompt
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmCheckInputPrompt()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmCheckInputPrompt)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		iResult = 2

		Me.Hide()
	End Sub
	
	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click
		Dim vHelp() As String
		Dim sInfo As String
		
		Dim hLevel As Short
		
		' Example: "x,3" loads sManualDir & "x" and shows page 3, while "x" alone loads the file
		' and shows no particular page.
		If sHelpRef <> "" Then
			vHelp = Split(sHelpRef, ",")
			
			sInfo = vHelp(0)
			
			frmHelpViewer.DefInstance.LoadFile((sManualDir & sInfo))
			
			If UBound(vHelp) > 0 Then
				hLevel = SafeCInt(vHelp(1))
				frmHelpViewer.DefInstance.ShowPage((hLevel))
			End If
			
			frmHelpViewer.DefInstance.Show()
			SetWindowAbove(Me, frmHelpViewer.DefInstance)
		End If
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		iResult = 1

		Me.Hide()
	End Sub
	
	Private Sub frmCheckInputPrompt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		' Resets the result to Cancel on each activation, so a prompt hidden without OK reports 2.
		iResult = 2
		
		' disable help button if there's no help ref

		cmdHelp.Enabled = (sHelpRef <> "")
	End Sub
	
	Private Sub frmCheckInputPrompt_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
		If Me.Visible And Not bHelpViewerVisible Then
			Beep()
			Me.Show()
		End If
	End Sub
	
	Private Sub frmCheckInputPrompt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		SetFormColors(Me)
		
		Me.Text = "CALRENEX"
		
		PositionForm(Me, True)

		' set up form
		
		If sHelpRef Is Nothing Then sHelpRef = ""
	End Sub
	
	Private Sub frmCheckInputPrompt_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
		' Stores the position here so the PositionForm call at load can restore it later.
		SavePosition(Me, True)
	End Sub
End Class
