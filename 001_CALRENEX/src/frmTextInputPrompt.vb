Option Strict Off
Option Explicit On

Friend Class frmTextInputPrompt
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' 1 means OK and 2 means Cancel.
	''' </summary>
	Public iResult As Short 'holds what the user clicked
    ''' <summary>
    ''' An empty value disables the Help button.
    ''' </summary>
    Public sHelpRef As String 'comma-delimited string showing doc and page for online help

	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					' If this form is the program's startup type, it becomes the default instance.
					' A library host has no EntryPoint, and the resulting exception is swallowed.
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
	Private Shared m_vb6FormDefInstance As frmTextInputPrompt
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmTextInputPrompt
		Get
			' A disposed instance is replaced, so values left on a closed form are lost on the
			' next access.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				' The flag makes the constructor register the new object as the default instance.
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmTextInputPrompt()
				m_InitializingDefInstance = False
			End if
			DefInstance = m_vb6FormDefInstance
		End Get
		Set
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region 
	
	'----------------------------------------------
	
	'Description:   Handles a Cancel button click by closing the form.
	'               Sets the form's "result" value to 2 (Cancel).
	
	'Date: 15 Nov 2005
	'Modification history:
	'***************************************************************************************************************************************************************************************
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		iResult = 2
		Me.Hide()
	End Sub
	
	'----------------------------------------------
	
	'Description:   Handles a Help button click by opening
	'               this form's help reference
	'Date: 17 Jan 2006
	'Modification history:
	'***************************************************************************************************************************************************************************************
    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click
        Dim sHelpPage As String
        Dim sHref() As String

        If sHelpRef <> "" Then
            ' For example, "guide.htm,12" loads sManualDir & "guide.htm" and then page 12. Without
            ' a comma only the file loads, and fields after the second are ignored.
            sHref = Split(sHelpRef, ",")
            sHelpPage = sHref(0)
            Call frmHelpViewer.DefInstance.LoadFile(sManualDir & sHelpPage)
            If UBound(sHref) > 0 Then
                Call frmHelpViewer.DefInstance.ShowPage(SafeCInt(sHref(1)))
            End If
            frmHelpViewer.DefInstance.Show()
            ' Called after Show so the viewer is visible before being ordered above this form.
            Call SetWindowAbove(Me, frmHelpViewer.DefInstance)
        End If

    End Sub
	
	'----------------------------------------------
	
	'Description:   Handles an OK button click by closing the form.
	'               Sets the form's "result" value to 1 (OK).
	
	'Date: 15 Nov 2005
	'Modification history:
	'***************************************************************************************************************************************************************************************
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		iResult = 1
		' Hide keeps the form alive so the caller can still read iResult. It does not raise
		' Closed.
		Me.Hide()
	End Sub
	
	'----------------------------------------------
	
	'Description:   Handles an Activated event by intializing the
	'               "result" variable to 2 (Cancel).
	
	'Date: 15 Nov 2005
	'Modification history:
	'***************************************************************************************************************************************************************************************
	

	Private Sub frmTextInputPrompt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		' Reset on every activation, so any exit other than OK reads as Cancel.
		iResult = 2

        'Grey out Help button if no topic specified
        If sHelpRef = "" Then
            cmdHelp.Enabled = False
        Else
            cmdHelp.Enabled = True
        End If
	End Sub


	Private Sub frmTextInputPrompt_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
        'Do not allow form to be deactivated unless help is being shown
        If Me.Visible = True And bHelpViewerVisible = False Then
            ' The Visible check lets OK and Cancel hide the form without it being pulled back in
            ' front.
            Call Beep()
            Me.Activate()
        End If
	End Sub
	'----------------------------------------------
	
	'Description:   Handles a Load event by initializing the form's
	'               colors, title bar, formatting properties, and position.
	'Date: 15 Nov 2005
	'Modification history:
	'25 Jan 2009 Clears the help ref so help is disabled by default when this form is used
	'***************************************************************************************************************************************************************************************
	
	Private Sub frmTextInputPrompt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		'Set form's default colors and properties
		Call SetFormColors(Me)
		
		'Set form title bar
		Me.Text = "CALRENEX"
		
        'Set form position and margins
        Call PositionForm(Me, True)

        'Clear the help ref unless the caller set one
        If sHelpRef Is Nothing Then sHelpRef = ""
	End Sub
	'----------------------------------------------
	
	'Description:   Handles a Closed event by
	'               saving the ClientArea and WindowState
	'               settings in the database.
	'Date: 23 Nov 2005
	'Modification history:
	'***************************************************************************************************************************************************************************************
	
	Private Sub frmTextInputPrompt_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
		' Runs only on a real close, never on Hide from OK or Cancel.
		Call SavePosition(Me, True)
	End Sub
End Class
