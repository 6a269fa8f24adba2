' Declares the controls, state fields and construction logic of a Windows Forms form. Every
' control field except ToolTip1 is declared WithEvents, so Handles clauses can bind to its events.
' The constructor first decides whether this instance becomes the shared default instance, and
' only then builds the controls through InitializeComponent. Dispose releases the components
' container before the base form releases its own resources.
Imports Engage_API.clsRestSharpLib
Imports Engage_API.classes
Imports System.Security.Cryptography

Partial Friend Class frmApplicationScope
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cmdEditUtility As System.Windows.Forms.Button
    Public WithEvents lblMessage As System.Windows.Forms.Label
    Public WithEvents picMessage As System.Windows.Forms.Panel
    Public WithEvents cmdEditProjType As System.Windows.Forms.Button
    Public WithEvents cmdExpressEntry As System.Windows.Forms.Button
    Public WithEvents cmdEditProjName As System.Windows.Forms.Button
    Public WithEvents cmdGenSubmittal As System.Windows.Forms.Button
    Public WithEvents cmdEditMeasure As System.Windows.Forms.Button
    Public WithEvents cmdEditSite As System.Windows.Forms.Button
    Public WithEvents cmdEditCustomer As System.Windows.Forms.Button
    Public WithEvents cmdEditSponsor As System.Windows.Forms.Button
    Public WithEvents cmbNumMeasure As System.Windows.Forms.ComboBox
    Public WithEvents cmbNumSite As System.Windows.Forms.ComboBox
    Public WithEvents cmbNumCust As System.Windows.Forms.ComboBox
    Public WithEvents lblSheetID As System.Windows.Forms.Label
    Public WithEvents lblFormTitle As System.Windows.Forms.Label
    Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
    Public WithEvents lblProjSponsor As System.Windows.Forms.Label
    Public WithEvents lblProjName As System.Windows.Forms.Label
    Public WithEvents fraHeader As System.Windows.Forms.GroupBox
    Public WithEvents lblUtility As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents lblProjType As System.Windows.Forms.Label
    Public WithEvents lblProjectType As System.Windows.Forms.Label
    Public WithEvents lblInstallReport As System.Windows.Forms.Label
    Public WithEvents lblProjectName As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents lblSponsorName As System.Windows.Forms.Label
    Public WithEvents lblCustName As System.Windows.Forms.Label
    Public WithEvents lblCustomer As System.Windows.Forms.Label
    Public WithEvents cmdImportMeasure As System.Windows.Forms.Button
    Public WithEvents cmdEditInstallDate As System.Windows.Forms.Button
    Public WithEvents lblAnticipatedInstallDate As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents lblNumMeasure As System.Windows.Forms.Label
    Public WithEvents lblSponsor As System.Windows.Forms.Label
    Public WithEvents lblSite As System.Windows.Forms.Label
    Public WithEvents lblMeasureNumber As System.Windows.Forms.Label
    Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
    Public WithEvents lblPaybackCalc As System.Windows.Forms.Label
    Friend WithEvents cbFinancials As System.Windows.Forms.CheckBox
    Friend WithEvents cmbUtilityRate As System.Windows.Forms.ComboBox
    Public WithEvents lblPaybackDisclaimer As System.Windows.Forms.Label
    Public WithEvents cmdEditPayee As System.Windows.Forms.Button
    Public WithEvents cmbPayee As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Holds the shared default instance. The constructor sets it only while it is Nothing, so the
    ''' first qualifying instance keeps the slot and later instances never replace it.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmApplicationScope
    ''' <summary>
    ''' When True, the next instance constructed becomes the default instance, whatever the
    ''' assembly's entry point is.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean

#Region "Variable Declarations"
    ''' <summary>
    ''' Per-form state. The Short fields hold values from -32768 to 32767, so a larger value
    ''' assigned to them overflows.
    ''' </summary>
    Private iProjID As Short
    Private sProjName As String
    Private iSponID As Short
    Private iNumCust As Short
    Dim iNumSite As Short
    Dim iNumMeas As Short
    Private iUtility As Short
    Private iProgramType As Short
    Private dInstallDate As Date
    Dim iAppType As GlobalVars.ApplicationType
#End Region
#Region "Auto-Scaling Code"
    ''' <summary>
    ''' Both factors start at 1, which means no scaling until other code changes them.
    ''' </summary>
    Dim scaleX As Double = 1
    Dim scaleY As Double = 1

#End Region

    Public Sub New()
        MyBase.New()
        ' Checking for Nothing first keeps an existing default instance in place.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                ' Assembly.EntryPoint returns Nothing when the executing assembly has no entry
                ' point, such as a class library. The empty Catch absorbs the resulting exception,
                ' so the form still constructs but does not become the default instance.
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        ' For example, when this form type declares the application's Main, the
                        ' first instance created is stored here.
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True on an explicit Dispose call, and only then are the managed components
        ' released. On the finalizer path this block is skipped.
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs in both cases so the form's window handle and other base resources
        ' are freed.
        MyBase.Dispose(Disposing)
    End Sub

End Class
