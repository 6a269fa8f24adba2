' Shows a help document in the Pdf1 control, with footer buttons to page back and forth, print and
' close. One default instance is kept in a shared field. DefInstance creates it on demand, and the
' constructor registers itself as the default when DefInstance is building it or when this form is
' the entry point's type. Load sets colours, position, titles and tooltips and raises
' bHelpViewerVisible. Closing unloads the document and Closed clears the flag.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class frmHelpViewer
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        ' Only the first instance becomes the default; forms made later with New stay separate
        ' from it.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    ' The empty Catch swallows any failure here, such as a missing entry point,
                    ' and leaves the default unset.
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
    Private Shared m_vb6FormDefInstance As frmHelpViewer
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As frmHelpViewer
        Get
            ' A default that was closed and disposed is replaced, so the next access yields a new
            ' viewer.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                ' This flag tells the constructor to store itself as the default during this New.
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmHelpViewer
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmHelpViewer)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNextPage.Click
        Pdf1.gotoNextPage()
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
        Me.Close()
    End Sub

    Private Sub cmdPreviousPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPreviousPage.Click
        Pdf1.gotoPreviousPage()
    End Sub


    Private Sub cmdPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint.Click
        Pdf1.printWithDialog()
    End Sub

    Private Sub frmHelpViewer_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated

    End Sub

    Private Sub frmHelpViewer_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        SetFormColors(Me)
        PositionForm(Me, False)

        Text = "CALRENEX Help"

        Me.Icon = frmStartScreen.DefInstance.Icon
        Me.lblFormTitle.Text = "Help"
        Me.lblSheetID.Text = ""
        Me.lblProjName.Text = ""
        Me.lblProjSponsor.Text = ""
        Me.lblSubmitLevel.Text = ""

        ' The toolbar is hidden because the footer buttons provide paging and printing.
        Pdf1.setShowToolbar(False)

        SetToolTips(Me)

        ' Set here and cleared in Closed.
        bHelpViewerVisible = True

    End Sub

    Public Sub ShowPage(ByRef iPage As Short)
        Pdf1.setCurrentPage(iPage)
    End Sub

    Public Sub LoadFile(ByRef sFile As String)
        Pdf1.LoadFile(sFile)
        ' The toolbar is hidden again after each load, matching the setting made in Load.
        Pdf1.setShowToolbar(False)
    End Sub

    Private Sub frmHelpViewer_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        bHelpViewerVisible = False
    End Sub

    Private Sub frmHelpViewer_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Loading an empty path releases the current document before the form is destroyed.
        Pdf1.LoadFile("")  ' unload file
    End Sub
    Protected Overrides Sub ScaleCore(ByVal x As Single, ByVal y As Single)
        MyBase.ScaleCore(x, y)
        ' resize PDF control but only within the boundary of the form (and without toolbar at bottom)
        Me.Pdf1.Width = Me.ClientSize.Width - 2 * Me.Pdf1.Left
        Me.Pdf1.Height = Me.fraFooter1.Top - 2 * Me.Pdf1.Top
    End Sub

    Private Sub fraFooter1_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles fraFooter1.Layout
        ' When the footer lays out, the control instead fills the full client width and everything
        ' down to the footer's top, replacing the ScaleCore margins.
        Pdf1.Width = Me.ClientRectangle.Width
        Pdf1.Height = Me.fraFooter1.Top
    End Sub
End Class
