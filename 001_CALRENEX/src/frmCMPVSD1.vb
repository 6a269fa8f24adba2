' Partial form class that declares the VSD screen's controls, its VB6-style default-instance
' support, the record and motor state it tracks, and a shared lookup between operating-strategy
' values and combo-box text. The constructor registers a shared default instance before building
' the controls. The strategy table is a shared array of six value/text pairs that builds the
' bidirectional hashtable. Shared field initializers run in declaration order, so the array must
' stay declared above the hashtable built from it.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Imports VELTEZA_LayoutEngine

Partial Friend Class frmCMPVSD1
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		' Only the first qualifying instance becomes the default; later instances leave the shared
		' reference unchanged.
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					' EntryPoint is Nothing when the executing assembly has no entry point, such
					' as a class library, so the comparison can throw; the empty Catch then leaves
					' no default instance registered.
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
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Managed components are released only on an explicit Dispose, not during finalization,
		' but the base form is always disposed.
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	''' <summary>
	''' Profile percentage boxes are numbered 1 to 17 in their field names, not from 0.
	''' </summary>
	Public WithEvents _txtPctPro_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtPctPro_2 As System.Windows.Forms.TextBox
	Public WithEvents _txtPctPro_3 As System.Windows.Forms.TextBox
	Public WithEvents _txtPctPro_4 As System.Windows.Forms.TextBox
	Public WithEvents _txtPctPro_5 As System.Windows.Forms.TextBox
	Public WithEvents _txtPctPro_6 As System.Windows.Forms.TextBox
	Public WithEvents _txtPctPro_7 As System.Windows.Forms.TextBox
	Public WithEvents _txtPctPro_8 As System.Windows.Forms.TextBox
	Public WithEvents _txtPctPro_9 As System.Windows.Forms.TextBox
	Public WithEvents _txtPctPro_10 As System.Windows.Forms.TextBox
	Public WithEvents _txtPctPro_11 As System.Windows.Forms.TextBox
	Public WithEvents _txtPctPro_12 As System.Windows.Forms.TextBox
	Public WithEvents _txtPctPro_13 As System.Windows.Forms.TextBox
	Public WithEvents _txtPctPro_14 As System.Windows.Forms.TextBox
	Public WithEvents _txtPctPro_15 As System.Windows.Forms.TextBox
	Public WithEvents _txtPctPro_16 As System.Windows.Forms.TextBox
	Public WithEvents _txtPctPro_17 As System.Windows.Forms.TextBox
	Public WithEvents cmdMotor As System.Windows.Forms.Button
	Public WithEvents cboOperStrategy As System.Windows.Forms.ComboBox
	''' <summary>
	''' Existing percentage boxes are numbered 1 to 16 in their field names, one fewer than the
	''' profile set.
	''' </summary>
	Public WithEvents _txtPctEx_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtPctEx_2 As System.Windows.Forms.TextBox
	Public WithEvents _txtPctEx_3 As System.Windows.Forms.TextBox
	Public WithEvents _txtPctEx_4 As System.Windows.Forms.TextBox
	Public WithEvents _txtPctEx_5 As System.Windows.Forms.TextBox
	Public WithEvents _txtPctEx_6 As System.Windows.Forms.TextBox
	Public WithEvents _txtPctEx_7 As System.Windows.Forms.TextBox
	Public WithEvents _txtPctEx_8 As System.Windows.Forms.TextBox
	Public WithEvents _txtPctEx_9 As System.Windows.Forms.TextBox
	Public WithEvents _txtPctEx_10 As System.Windows.Forms.TextBox
	Public WithEvents _txtPctEx_11 As System.Windows.Forms.TextBox
	Public WithEvents _txtPctEx_12 As System.Windows.Forms.TextBox
	Public WithEvents _txtPctEx_13 As System.Windows.Forms.TextBox
	Public WithEvents _txtPctEx_14 As System.Windows.Forms.TextBox
	Public WithEvents _txtPctEx_15 As System.Windows.Forms.TextBox
	Public WithEvents _txtPctEx_16 As System.Windows.Forms.TextBox
#End Region

#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmCMPVSD1
	''' <summary>
	''' When this is set, the next constructed form becomes the default instance without the
	''' entry-point check.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean
#End Region
	
	'- Keep track of stuff
	Dim iCurProjID As Short
	Dim iCurSponID As Short
	Dim iCurMeasureID As Short
	Dim iCurSiteID As Short
	Dim strLocation As String
	Dim strFunction As String
	Dim strDesignation As String
	Dim iQuantity As Short
	Dim iDetailID As Short
	Dim iMeasurementID As Short
	Dim iOpPctIDE As Short
	Dim iOpPctIDP As Short
	
	'- Store the motor details
	Private CurMotInfo As modMotorDetails.MotorInfo
	''' <summary>
	''' Operating hours and results are kept beside the motor info so the form holds all three motor
	''' records together.
	''' </summary>
	Private CurMotOpHrs As modMotorDetails.MotorOpHours
	Private CurMotRes As modMotorDetails.MotorResults
	
	'- stores profile hours
	Dim fExHrs(20) As Single
	''' <summary>
	''' Dim with upper bound 20 gives 21 elements, indexes 0 to 20, so 1-based indexes up to 20 fit
	''' without resizing.
	''' </summary>
	Dim fProHrs(20) As Single
	
	'- Options in the Operating Strategies Combo list
	Private Shared strats(,) As Object = {{Strategies.DIRECT_DRIVE, "Direct Drive (mixer, conveyor) to VSD"}, {Strategies.POS_DISPLACEMENT_PUMP, "Pos Disp Pump with Bypass or No Control to VSD"}, {Strategies.CENTRIFUGAL_PUMP, "Centrifugal Pump with throtle valve to VSD"}, {Strategies.FAN_WITH_BYPASS, "Fan with Bypass or No Control to VSD"}, {Strategies.FAN_WITH_OUTLET_DAMPERS, "Fan with Outlet Dampers to VSD"}, {Strategies.FAN_WITH_INLET_VANES, "Fan with Inlet Guide Vanes to VSD"}}
	
	'- Hashtables of strategies saved in the db and the string in the combobox
	Private Shared StrategyStrings As New BidirHashtable(strats)
	
End Class
