' Prompt form that records the button that dismissed it in iResult and hides instead of closing,
' so the caller can read the result afterwards. DefInstance lazily creates one shared instance and
' replaces it once disposed. Each activation resets the result to cancel and enables Help only
' when sHelpRef is non-empty.
Option Strict Off
Option Explicit On
Partial Friend Class frmComboInputPrompt
	Inherits System.Windows.Forms.Form
	
	Private Shared m_vb6FormDefInstance As frmComboInputPrompt
	Private Shared m_InitializingDefInstance As Boolean
	
	Public iResult As Short
	Public sHelpRef As String
	
	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			' This flag is true only while the DefInstance getter is constructing, so that
			' instance becomes the default. Otherwise an instance becomes the default only when
			' this type declares the assembly's entry point, and any failure of that check is
			' ignored.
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
	
	Public Shared Property DefInstance() As frmComboInputPrompt
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmComboInputPrompt()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmComboInputPrompt)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		iResult = vbCancel
		hide()
	End Sub
	
	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click
		'********************************************************************************************
		'Description:  Show the help page for this screen
		'
		'Parameters: NA
		'Returns:    NA
		'********************************************************************************************
		Dim sHelpValues() As String
		Dim sDocName As String
		Dim iIdx As Short
		If sHelpRef <> "" Then
			' sHelpRef holds "document,page". For example, "guide.pdf,12" loads sManualDir &
			' "guide.pdf" and then shows page 12. With no comma, only the document loads.
			sHelpValues = Split(sHelpRef, ",")
			sDocName = sHelpValues(0)
			frmHelpViewer.DefInstance.LoadFile(sManualDir & sDocName)
			If UBound(sHelpValues) > 0 Then
				iIdx = SafeCInt(sHelpValues(1))
				frmHelpViewer.DefInstance.ShowPage(iIdx)
			End If
			frmHelpViewer.DefInstance.Show()
			SetWindowAbove(Me, frmHelpViewer.DefInstance)
		End If
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		iResult = vbOK
		hide()
	End Sub
	
	Private Sub frmComboInputPrompt_Activated(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Activated
		' Because the result resets here, leaving the form by any route other than OK reports
		' cancel.
		iResult = vbCancel
		' Help is enabled only while a help reference is set.
		cmdHelp.Enabled = (sHelpRef <> "")
	End Sub
	
	Private Sub frmComboInputPrompt_Deactivate(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Deactivate
		' While the form is shown, it reclaims focus with a beep unless bHelpViewerVisible is set.
		If Visible = True And bHelpViewerVisible = False Then
			Beep()
			show()
		End If
    End Sub

    Private Sub frmComboInputPrompt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        Text = "CALRENEX"
        PositionForm(Me, True)
        ' Any help reference set before the first Show is kept; an unset one becomes empty.
        If sHelpRef Is Nothing Then sHelpRef = ""

    End Sub

    Private Sub frmComboInputPrompt_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
        ' Hiding through OK or Cancel does not raise Closed, so the position is saved only on a
        ' real close.
        SavePosition(Me, True)
    End Sub

End Class
