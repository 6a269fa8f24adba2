' Collects a recipient, subject, body and a semicolon-separated attachment list, then sends them
' as one e-mail through an smsObject. DefInstance creates a shared default instance on demand and
' reuses it until it is disposed. After the form closes, callers read bCancelled to learn whether
' OK or Cancel ended the dialog.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Public Class frmAppEmail
	Inherits System.Windows.Forms.Form

	Private Shared m_vb6FormDefInstance As frmAppEmail
	Private Shared m_InitializingDefInstance As Boolean

	Public bCancelled As Boolean

	Public Sub New()
		MyBase.New()
		' An instance becomes the shared default only while DefInstance is building it, or when
		' this form is the entry point's declaring type; other instances stay independent.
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
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub

	Public Shared Property DefInstance() As frmAppEmail
		Get
			' A closed form may already be disposed, so a new instance replaces it rather than
			' handing back an unusable one.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				' The flag makes the constructor store the new instance as the default.
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmAppEmail()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmAppEmail)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	
	Private Sub frmAppEmail_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Utils2.SetFormColors(Me)
        Utils.PositionForm(Me, True)
        txtBody.Text = ""

	End Sub
	
	Private Sub frmAppEmail_Closed(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Closed
        Utils.SavePosition(Me, True)
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        Dim objMAPI As SimpleMAPISenderFuncs.smsObject
        Dim arrAttachments() As String
        Dim vAttachment As Object

        objMAPI = New SimpleMAPISenderFuncs.smsObject

        If Trim(txtTo.Text) = "" Then
            MsgBox("Enter a valid E-Mail for the To field.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "CALRENEX")
            txtTo.Focus()
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        ' For example, "a.txt;;b.txt" splits into three pieces, and the empty middle piece is
        ' skipped by the Trim check.
        arrAttachments = Split(txtAttachment.Text, ";")
        For Each vAttachment In arrAttachments
            If Trim(vAttachment) <> "" Then
                Try
                    objMAPI.AttachFile(CStr(vAttachment))
                Catch ex As Exception
                    MsgBox("Unable to attach file: " & CStr(vAttachment) & vbCrLf & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "CALRENEX")
                End Try
            End If
        Next

        ' The handler calls Logoff only when Logon succeeded and Logoff has not already run.
        Dim bLoggedOn As Boolean = False
        Try
            objMAPI.Logon("", "")
            bLoggedOn = True
            objMAPI.Recipient = txtTo.Text
            objMAPI.Subject = txtSubject.Text
            objMAPI.Body = txtBody.Text
            objMAPI.SendMessage()
            objMAPI.Logoff()
            bLoggedOn = False
        Catch ex As Exception
            MsgBox("Error: Unable to send e-mail. Make sure e-mail entered is valid." & vbCrLf & ex.Message)
            If bLoggedOn Then
                Try
                    objMAPI.Logoff()
                Catch
                End Try
            End If
        End Try

        ' This runs after success and failure alike, so bCancelled is False even when sending
        ' failed.
        Me.Cursor = Cursors.Default
        bCancelled = False
        Me.Close()
	End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		bCancelled = True
		Me.Close()
	End Sub
	
	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click
        Utils.HandleHelpButton(Me, "")
	End Sub
End Class
