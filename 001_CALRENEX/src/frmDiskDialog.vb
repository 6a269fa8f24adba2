' Presents a drive picker dialog: OK stores the chosen drive as a root path in sDrive, and both
' buttons record iResult and hide the form rather than close it, so the caller can read those
' fields after the form is shown. DefInstance lazily creates a shared instance, and creates a new
' one once the old one is disposed.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frmDiskDialog
    Inherits System.Windows.Forms.Form
    Private Shared m_vb6FormDefInstance As frmDiskDialog
    ''' <summary>
    ''' True only while DefInstance is constructing, so that the constructor registers that new form
    ''' as the default instance.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean
    Public iResult As MsgBoxResult
    Public sDrive As String

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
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

    Public Shared Property DefInstance() As frmDiskDialog
        Get
            ' A hidden form stays reusable, but a disposed one is replaced.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmDiskDialog()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmDiskDialog)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    Private Sub CancelButton_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CancelButton_Renamed.Click
        iResult = MsgBoxResult.Cancel
        Me.Hide()
    End Sub

    Private Sub frmDiskDialog_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        PositionForm(Me, True)
    End Sub

    Private Sub OKButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OKButton.Click
        ' Keeps only the first character of the drive text, so a value starting with "d" becomes
        ' "d:\".
        sDrive = VB.Left(Drive1.Drive, 1) & ":\"
        iResult = MsgBoxResult.Ok
        Me.Hide()
    End Sub
End Class
