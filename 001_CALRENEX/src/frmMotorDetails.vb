' Declares the controls of a motor-details form (text boxes, combo boxes, labels and a panel) and
' the per-instance state the form keeps: short record IDs, motor and measurement records, flags
' and a questionnaire object. The constructor can record the instance in a shared default-instance
' field before building the controls. Dispose releases the component container before the base
' form is disposed.
Option Strict Off
Option Explicit On

Imports CALRENEX.CSV_Handler
Imports CALRENEX.DB_Handler

Partial Friend Class frmMotorDetails
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents txtDate As System.Windows.Forms.TextBox
    Public WithEvents txtTime As System.Windows.Forms.TextBox
    Public WithEvents cboNormalLoad As System.Windows.Forms.ComboBox
    Public WithEvents txtkW As System.Windows.Forms.TextBox
    Public WithEvents txtPFactor As System.Windows.Forms.TextBox
    Public WithEvents txtPhaseab As System.Windows.Forms.TextBox
    Public WithEvents txtPhasebc As System.Windows.Forms.TextBox
    Public WithEvents txtPhaseca As System.Windows.Forms.TextBox
    Public WithEvents txtPhasea As System.Windows.Forms.TextBox
    Public WithEvents txtPhaseb As System.Windows.Forms.TextBox
    Public WithEvents txtPhasec As System.Windows.Forms.TextBox
    Public WithEvents Label33 As System.Windows.Forms.Label
    Public WithEvents Label35 As System.Windows.Forms.Label
    Public WithEvents Label36 As System.Windows.Forms.Label
    Public WithEvents Label37 As System.Windows.Forms.Label
    Public WithEvents Label38 As System.Windows.Forms.Label
    Public WithEvents Label39 As System.Windows.Forms.Label
    Public WithEvents Label40 As System.Windows.Forms.Label
    Public WithEvents Label41 As System.Windows.Forms.Label
    Public WithEvents Label42 As System.Windows.Forms.Label
    Public WithEvents Label43 As System.Windows.Forms.Label
    Public WithEvents Label44 As System.Windows.Forms.Label
    Public WithEvents Label46 As System.Windows.Forms.Label
    Public WithEvents Label47 As System.Windows.Forms.Label
    Public WithEvents Label31 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' The panel is the container for the measurement controls declared above it.
    ''' </summary>
    Public WithEvents fraMeasurement As System.Windows.Forms.Panel
    Public WithEvents txtFrame As System.Windows.Forms.TextBox
    Public WithEvents cboEnclosure As System.Windows.Forms.ComboBox
    Public WithEvents cboNemaClass As System.Windows.Forms.ComboBox
    Public WithEvents txtSerial As System.Windows.Forms.TextBox
    Public WithEvents txtModel As System.Windows.Forms.TextBox
    Public WithEvents txtManufacturer As System.Windows.Forms.TextBox
    Public WithEvents cboLeterCode As System.Windows.Forms.ComboBox
    Public WithEvents txtFLEffcy As System.Windows.Forms.TextBox

  ''' <summary>
  ''' Shared by all instances and set only in the constructor, and only while it is still Nothing,
  ''' so the first qualifying instance keeps the slot.
  ''' </summary>
  Private Shared m_vb6FormDefInstance As frmMotorDetails
  ''' <summary>
  ''' When True, the next instance constructed becomes the default instance without the entry-point
  ''' check.
  ''' </summary>
  Private Shared m_InitializingDefInstance As Boolean
  ''' <summary>
  ''' These IDs are Short, so values outside -32768 to 32767 overflow when assigned.
  ''' </summary>
  Dim iCurProjID As Short
  Dim iCurSponID As Short
  Dim iCurMeasureID As Short
  Dim iCurDetailID As Short
  Dim iExistingDetailID As Short
  Dim iCurMeasurementID As Short
  Dim iStartStopID As Short
  Dim frmParent As System.Windows.Forms.Form
  Dim ExistMotorDef As modMotorDetails.MotorInfo
  Dim MotorDef As modMotorDetails.MotorInfo
  Dim MeasureDef As modMotorDetails.MotorMeasureInfo
  Dim MotorRes As modMotorDetails.MotorResults
  Dim bLoading As Boolean
  Dim bEarlyRetirement As Boolean

  ''' <summary>
  ''' A new questionnaire is created for each form instance during construction, after the base
  ''' constructor runs.
  ''' </summary>
  Private EarlyRetQ As New EarlyRetirement.EarlyRetirementQuestionnaire
  Dim iInstallType As GlobalVars.InstallType
  ''' <summary>
  ''' Public, so code outside the form can read or set this value.
  ''' </summary>
  Public iMaxPercent As Short

  Public Sub New()
    MyBase.New()
    If m_vb6FormDefInstance Is Nothing Then
      If m_InitializingDefInstance Then
        m_vb6FormDefInstance = Me
      Else
        ' Any exception from the reflection check is swallowed, and the form is then simply not
        ' made the default. For example, EntryPoint is Nothing in an assembly without an entry
        ' point.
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

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Managed components are disposed only on an explicit Dispose. A finalizer call passes
        ' False and skips them.
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' The base form is disposed in both cases.
        MyBase.Dispose(Disposing)
    End Sub
End Class
