''' <summary>
''' Holds the nameplate and operating data of one fan, including its type, control and drive choices
''' and an owned DriveMotor, and moves them to and from a FanSystemProperties row. Each public
''' setter stores its value and then raises a matching Changed event; the DriveMotor property raises
''' none. LoadFromDB and SaveToDB work on the private fields directly, so loading raises no events.
''' Both hand the same recordset row to the DriveMotor, so its columns live in that row. Clone
''' builds a copy field by field and gives it the result of the DriveMotor's own Clone instead of
''' the same reference.
''' </summary>
<Serializable()> _
Public Class FanProperties
    Implements ICloneable

    Public Enum FanReplacementTypes
        NO_CHANGE = 1
        FAN_ONLY = 2
        FAN_AND_MOTOR = 3
        MOTOR_ONLY = 4
    End Enum

    Public Enum DriveReplacementTypes
        NO_CHANGE = 1
        VSD = 2
        RUBBER_CHAIN_DRIVE = 3
        VSD_AND_RUBBER_CHAIN_DRIVE = 4
    End Enum

    ''' <summary>
    ''' FanType, ControlType and DriveType are saved as their numeric values and read back as
    ''' integers, so these numbers are what the database holds; renumbering a member changes the
    ''' meaning of rows already saved.
    ''' </summary>
    Public Enum FanTypes
        CENTRIFUGAL_AIRFOIL_SISW = 1
        CENTRIFUGAL_AIRFOIL_DIDW = 2
        CENTRIFUGAL_BIBC_SISW = 3
        CENTRIFUGAL_BIBC_DIDW = 4
        CENTRIFUGAL_RADIAL_SISW = 5
        CENTRIFUGAL_RADIAL_TIP_SISW = 6
        CENTRIFUGAL_FORWARD_CURVE_SISW = 7
        CENTRIFUGAL_FORWARD_CURVE_DIDW = 8
        CENTRIFUGAL_TUBULAR = 9
        CENTRIFUGAL_EXHAUST = 10
        CENTRIFUGAL_ICF_AIR_HANDLING = 11
        CENTRIFUGAL_ICF_MATERIAL_HANDLING = 12
        CENTRIFUGAL_ICF_LONG_SHAVINGS = 13
        AXIAL_VANEAXIAL = 14
        AXIAL_TUBEAXIAL = 15
        AXIAL_PROPELLER = 16
        AXIAL_EXHAUST = 17
    End Enum

    Public Enum DriveTypes
        DIRECT = 1
        STD_V_BELT_DRIVE = 2
        RUBBER_CHAIN = 3
    End Enum

    ''' <summary>
    ''' The numbers are not in name order: AXIAL_ON_OFF is 7, while AXIAL_OUTLET_DAMPERS and
    ''' AXIAL_VARIABLE_SPEED_DRIVE are 5 and 6. Keep each member's value as it stands rather than
    ''' renumbering by position.
    ''' </summary>
    Public Enum ControlTypes
        CENTRIFUGAL_ON_OFF = 1
        CENTRIFUGAL_OUTLET_DAMPERS = 2
        CENTRIFUGAL_INLET_VANES = 3
        CENTRIFUGAL_VARIABLE_SPEED_DRIVE = 4
        AXIAL_ON_OFF = 7
        AXIAL_OUTLET_DAMPERS = 5
        AXIAL_VARIABLE_SPEED_DRIVE = 6
    End Enum


#Region " Private data members "
    Private _FanID As String = ""
    Private _Manufacturer As String = ""
    Private _Model As String = ""
    Private _SerialNumber As String = ""
    ''' <summary>
    ''' A new instance starts as a direct-drive CENTRIFUGAL_AIRFOIL_DIDW fan with CENTRIFUGAL_ON_OFF
    ''' control and zero speed, flow, pressure and efficiency, until a setter or LoadFromDB changes
    ''' it.
    ''' </summary>
    Private _FanType As FanTypes = FanTypes.CENTRIFUGAL_AIRFOIL_DIDW
    Private _ControlType As ControlTypes = ControlTypes.CENTRIFUGAL_ON_OFF
    Private _DriveType As DriveTypes = DriveTypes.DIRECT
    Private _FanSpeed As Double = 0.0
    Private _Flow As Double = 0.0
    Private _TotalStaticPressure As Double = 0.0
    Private _Efficiency As Double = 0.0
    ''' <summary>
    ''' Each instance creates its own DriveMotor, so Clone, LoadFromDB and SaveToDB call into it
    ''' without a check. Assigning Nothing through the DriveMotor property would make those calls
    ''' fail.
    ''' </summary>
    Private _DriveMotor As DriveMotor = New DriveMotor
#End Region

#Region " Public events "
    Public Event FanIDChanged As EventHandler
    Public Event ManufacturerChanged As EventHandler
    Public Event ModelChanged As EventHandler
    Public Event SerialNumberChanged As EventHandler
    Public Event FanTypeChanged As EventHandler
    Public Event ControlTypeChanged As EventHandler
    Public Event DriveTypeChanged As EventHandler
    Public Event FanSpeedChanged As EventHandler
    Public Event FlowChanged As EventHandler
    Public Event TotalStaticPressureChanged As EventHandler
    Public Event EfficiencyChanged As EventHandler
#End Region

#Region " Public properties "
    ''' <summary>
    ''' Every setter in this region assigns the field before raising its event, so a handler that
    ''' reads the property back sees the new value. The event fires on every assignment, even when
    ''' the value equals the old one.
    ''' </summary>
    Public _
    Property FanID() As String
        Get
            Return _FanID
        End Get
        Set(ByVal Value As String)
            _FanID = Value
            RaiseEvent FanIDChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public _
    Property Manufacturer() As String
        Get
            Return _Manufacturer
        End Get
        Set(ByVal Value As String)
            _Manufacturer = Value
            RaiseEvent ManufacturerChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public _
    Property Model() As String
        Get
            Return _Model
        End Get
        Set(ByVal Value As String)
            _Model = Value
            RaiseEvent ModelChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public _
    Property SerialNumber() As String
        Get
            Return _SerialNumber
        End Get
        Set(ByVal Value As String)
            _SerialNumber = Value
            RaiseEvent SerialNumberChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public _
    Property FanType() As FanTypes
        Get
            Return _FanType
        End Get
        Set(ByVal Value As FanTypes)
            _FanType = Value
            RaiseEvent FanTypeChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public _
    Property ControlType() As ControlTypes
        Get
            Return _ControlType
        End Get
        Set(ByVal Value As ControlTypes)
            _ControlType = Value
            RaiseEvent ControlTypeChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public _
    Property DriveType() As DriveTypes
        Get
            Return _DriveType
        End Get
        Set(ByVal Value As DriveTypes)
            _DriveType = Value
            RaiseEvent DriveTypeChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public _
    Property FanSpeed() As Double
        Get
            Return _FanSpeed
        End Get
        Set(ByVal Value As Double)
            _FanSpeed = Value
            RaiseEvent FanSpeedChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public _
    Property Flow() As Double
        Get
            Return _Flow
        End Get
        Set(ByVal Value As Double)
            _Flow = Value
            RaiseEvent FlowChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public _
    Property TotalStaticPressure() As Double
        Get
            Return _TotalStaticPressure
        End Get
        Set(ByVal Value As Double)
            _TotalStaticPressure = Value
            RaiseEvent TotalStaticPressureChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public _
    Property Efficiency() As Double
        Get
            Return _Efficiency
        End Get
        Set(ByVal Value As Double)
            _Efficiency = Value
            RaiseEvent EfficiencyChanged(Me, New System.EventArgs)
        End Set
    End Property

    ' There is no event for DriveMotor replacing because the controls need to query the
    ' property to determine its new values so there is no need for them to track the drive
    ' motor event.  If the event were used, the controls would update themseleves with the
    ' old values firing off an infinite loop.
    ' The DM control just looks back to this class for its values.  So no event needed.
    Public Property DriveMotor() As DriveMotor
        Get
            Return _DriveMotor
        End Get
        Set(ByVal Value As DriveMotor)
            _DriveMotor = Value

        End Set
    End Property

#End Region

#Region " ICloneable"

    ''' <summary>
    ''' Fields are copied straight into the new object rather than through the properties, so
    ''' building the copy raises no Changed events. Handlers attached to this instance are not
    ''' carried over to the copy.
    ''' </summary>
    Public Function Clone() As Object Implements ICloneable.Clone
        Dim result As New FanProperties

        result._FanID = _FanID
        result._Manufacturer = _Manufacturer
        result._Model = _Model
        result._SerialNumber = _SerialNumber
        result._FanType = _FanType
        result._ControlType = _ControlType
        result._DriveType = _DriveType
        result._FanSpeed = _FanSpeed
        result._Flow = _Flow
        result._TotalStaticPressure = _TotalStaticPressure
        result._Efficiency = _Efficiency
        ' The copy gets the result of DriveMotor's Clone instead of this instance's reference, so
        ' replacing the motor on one object through the property leaves the other's untouched.
        result._DriveMotor = _DriveMotor.Clone

        Return result
    End Function

#End Region

#Region " Public methods "

    ''' <summary>
    ''' Returns True only when a row with this ID and the adjusted Index exists. Otherwise every
    ''' field keeps its current value and False is returned. The recordset is closed in both cases.
    ''' </summary>
    Public Function LoadFromDB(ByVal ID As Integer, ByVal Index As Integer, ByVal Existing As Boolean, ByRef Conn As ADODB.Connection) As Boolean
        Dim Result As Boolean = False
        Dim RS As ADODB.Recordset
        Dim SQL As String

        ' Existing fan systems have indexes from 1 - 100; proposed systems have
        ' indexes from 101 - 200
        If Not Existing Then Index += 100

        ' Index is passed by value, so the offset made above stays local. For example, a proposed
        ' fan with Index 3 is looked up as 103 while the caller's variable still holds 3.
        SQL = "SELECT * FROM FanSystemProperties WHERE ID=" & ID & " AND Index=" & Index
        RS = Conn.Execute(SQL)

        If Not RS.EOF Then
            _FanID = SafeCStr(RS.Fields("FanID"))
            _Manufacturer = SafeCStr(RS.Fields("Manufacturer"))
            _Model = SafeCStr(RS.Fields("Model"))
            _SerialNumber = SafeCStr(RS.Fields("SerialNumber"))
            ' Enum fields take the stored integer as is; a stored number with no matching member
            ' still lands in the field and is not rejected here.
            _FanType = SafeCInt(RS.Fields("FanType"))
            _ControlType = SafeCInt(RS.Fields("ControlType"))
            _DriveType = SafeCInt(RS.Fields("DriveType"))
            _FanSpeed = SafeCDbl(RS.Fields("FanSpeed"))
            _Flow = SafeCDbl(RS.Fields("Flow"))
            _TotalStaticPressure = SafeCDbl(RS.Fields("TotalStaticPressure"))
            _Efficiency = SafeCDbl(RS.Fields("Efficiency"))
            ' The DriveMotor reads its own columns from this same current row, so this call must
            ' come before the recordset is closed below.
            _DriveMotor.LoadFromDB(RS)
            Result = True
        End If

        RS.Close()
        RS = Nothing

        Return Result
    End Function

    ''' <summary>
    ''' Updates the row keyed by ID and the adjusted Index, or inserts one when none exists, so
    ''' calling it again with the same keys overwrites the row instead of adding a second.
    ''' </summary>
    Public Sub SaveToDB(ByVal ID As Integer, ByVal Index As Integer, ByVal Existing As Boolean, ByRef Conn As ADODB.Connection)
        Dim RS As New ADODB.Recordset
        Dim SQL As String

        ' Existing fan systems have indexes from 1 - 100; proposed systems have
        ' indexes from 101 - 200
        If Not Existing Then Index += 100

        SQL = "SELECT * FROM FanSystemProperties WHERE ID=" & ID & " AND Index=" & Index
        ' A dynamic cursor with pessimistic locking lets the returned row be edited, or a new one
        ' added, through this recordset. Connection.Execute, as used in LoadFromDB, gives a
        ' read-only cursor by default.
        RS.Open(SQL, Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
        ' ID and Index are written only for a new row; an existing row already holds them and
        ' keeps them.
        If RS.EOF Then
            RS.AddNew()
            RS.Fields("ID").Value = ID
            RS.Fields("Index").Value = Index
        End If

        RS.Fields("FanID").Value = _FanID
        RS.Fields("Manufacturer").Value = _Manufacturer
        RS.Fields("Model").Value = _Model
        RS.Fields("SerialNumber").Value = _SerialNumber
        ' Enum values are stored as their numbers, matching how LoadFromDB reads them back into
        ' the enum fields.
        RS.Fields("FanType").Value = _FanType
        RS.Fields("ControlType").Value = _ControlType
        RS.Fields("DriveType").Value = _DriveType
        RS.Fields("FanSpeed").Value = _FanSpeed
        RS.Fields("Flow").Value = _Flow
        RS.Fields("TotalStaticPressure").Value = _TotalStaticPressure
        RS.Fields("Efficiency").Value = _Efficiency
        ' The DriveMotor writes its columns into the same pending row. This has to happen before
        ' Update so its values are saved in the same write as the fan's.
        _DriveMotor.SaveToDB(RS)
        RS.Update()
        RS.Close()
        RS = Nothing
    End Sub
#End Region

End Class
