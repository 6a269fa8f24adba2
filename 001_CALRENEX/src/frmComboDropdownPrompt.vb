Option Strict Off
Option Explicit On

Friend Class frmComboDropdownPrompt
	Inherits System.Windows.Forms.Form
	'History:
	
	'Mod 1646 changed the name values of the editables
	
	'Displays a verbose static text field label for a command button prompt
	'Set Me.lblPrompt.Text to load at runtime
	
	'Mod 20020428-i: Set up the form for Manhelp mod 1646
	
    Public iResultItem As Short
	Public sManHelpRef As String
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        iResultItem = MsgBoxResult.Cancel
		Me.Hide()
	End Sub
	
	'Displays the Help File for the current function
	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click
		
		Dim sDestPage As Short
		Dim sManHelpRefArray() As String = Nothing
		Dim sManHelpFile As String = Nothing
		If sManHelpRef <> "" Then
			' The reference reads "file,page"; fields after the second are ignored, and with no
			' page only the file opens.
			sManHelpRefArray = Split(sManHelpRef, ",")
			sManHelpFile = sManHelpRefArray(0)
			frmHelpViewer.DefInstance.LoadFile(sManualDir & sManHelpFile)
			If UBound(sManHelpRefArray) > 0 Then
				sDestPage = SafeCInt(sManHelpRefArray(1))
				frmHelpViewer.DefInstance.ShowPage(sDestPage)
			End If
			frmHelpViewer.DefInstance.Show()
			SetWindowAbove(Me, frmHelpViewer.DefInstance)
		End If
		
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		
		iResultItem = MsgBoxResult.Ok
		' Hiding keeps the instance, so the caller can still read iResultItem.
		Me.Hide()
		
	End Sub
	
    ''' <summary>
    ''' Every activation resets the result to Cancel, so any exit other than OK reports Cancel.
    ''' </summary>
    Private Sub frmComboDropdownPrompt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		
		' Set default response to 2 (Cancel) whenever the form is activated
		iResultItem = MsgBoxResult.Cancel
		
		' Help is enabled only while a help reference is set.
		If sManHelpRef = "" Then
			cmdHelp.Enabled = False
		Else
			cmdHelp.Enabled = True
		End If
		
	End Sub
	
    Private Sub frmComboDropdownPrompt_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
		
		'Work around a known VB bug whereby a modal form can get 'lost' behind
		'   the main form in some circumstances
		If Me.Visible And Not bHelpViewerVisible Then
			' Skipped while the help viewer is shown, so the viewer can stay in front of this
			' dialog.
			Beep()
			Me.Show()
		End If
		
	End Sub
	
    Private Sub frmComboDropdownPrompt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		SetFormColors(Me)
		Me.Text = "CALRENEX"
		PositionForm(Me, True)
		
		'20020428-i
		If sManHelpRef Is Nothing Then sManHelpRef = ""
		
	End Sub
	
    Private Sub frmComboDropdownPrompt_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
		
		SavePosition(Me, True)
		
	End Sub
	
	Private Shared m_vb6FormDefInstance As frmComboDropdownPrompt
	Public Shared Property DefInstance() As frmComboDropdownPrompt
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				' The flag makes the constructor register this form as the default instance.
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmComboDropdownPrompt()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set
			m_vb6FormDefInstance = Value
		End Set
	End Property
	Private Shared m_InitializingDefInstance As Boolean
End Class
