' Shows a prompt whose OK and Cancel buttons record 1 or 2 in iResult and then hide the form, so
' the caller can read the result afterwards. A shared default instance is created on demand and
' replaced once disposed. sHelpRef, set by the caller before the form is shown, controls whether
' Help is enabled and which manual file and page it opens. While visible, the form takes focus
' back unless the help viewer is showing.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frmMultiTextInputPrompt
	Inherits System.Windows.Forms.Form
	
	Public iResult As Short
	Public sHelpRef As String
	
	Public Sub New()
		MyBase.New()
		' The first instance, either built by DefInstance or of the entry point's own type,
		' becomes the shared default; any failure in that reflection check is ignored.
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
	
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmMultiTextInputPrompt
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmMultiTextInputPrompt
		Get
			' A disposed default is replaced, so callers never receive a closed form.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				' The flag tells the constructor to store the new instance as the default.
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmMultiTextInputPrompt()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmMultiTextInputPrompt)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        ' Hiding rather than closing keeps the form alive so iResult can still be read.
        iResult = 2
        Me.Hide()
		
	End Sub
	
	'----------------------------------------------------
	
	
	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click
		Dim iHelpPage As Short
        ' sHelpRef "a,3" loads sManualDir & "a" and shows page 3; with no comma only the file is
        ' loaded.
        If sHelpRef <> "" Then
            Dim sHelpArray() As String
            Dim sCurrentHelpFile As String

            sHelpArray = Split(sHelpRef, ",")
            sCurrentHelpFile = sHelpArray(0)

            frmHelpViewer.DefInstance.LoadFile((sManualDir & sCurrentHelpFile))

            If UBound(sHelpArray) > 0 Then
                iHelpPage = SafeCInt(sHelpArray(1))
                frmHelpViewer.DefInstance.ShowPage(iHelpPage)
            End If

            frmHelpViewer.DefInstance.Show()
            SetWindowAbove(Me, frmHelpViewer.DefInstance)
        End If
		
	End Sub
	
	'----------------------------------------------------
	
	
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        iResult = 1
        Me.Hide()
		
	End Sub
	'----------------------------------------------------
	Private Sub frmMultiTextInputPrompt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        ' Every activation resets the result to cancel, so the caller sees 1 only after OK.
        iResult = 2
        If sHelpRef = "" Then
            cmdHelp.Enabled = False
        Else
            cmdHelp.Enabled = True
        End If
		
	End Sub
	
	
	Private Sub frmMultiTextInputPrompt_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
        ' The prompt takes focus back, except while the help viewer is open.
        If Me.Visible = True And bHelpViewerVisible = False Then
            Beep()
            Me.Activate()
        End If
	End Sub
	
	
	Private Sub frmMultiTextInputPrompt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        PositionForm(Me, True)
        ' Load runs on first display and keeps any sHelpRef the caller set before it; an unset
        ' one becomes empty.
        If sHelpRef Is Nothing Then sHelpRef = ""
	End Sub
	
	Private Sub frmMultiTextInputPrompt_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
        ' Stores the position that PositionForm applies in Load.
        SavePosition(Me, True)
	End Sub
End Class
