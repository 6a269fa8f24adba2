''' <summary>
''' Holds equipment details for several groups of units (IM, Therm, Pump and PCD): manufacturer,
''' model and serial strings, unit counts, and capacity, power and annual operating hour figures.
''' Each setter stores its value first and then raises the matching Changed event, so listeners
''' reading the property inside a handler see the new value. String getters turn an unset field into
''' "" rather than Nothing. The count, capacity and hour setters throw ArgumentOutOfRangeException
''' before storing anything, so a rejected value leaves the old value in place and raises no event.
''' </summary>
<Serializable()> Public Class PCDData

    ''' <summary>
    ''' String fields start as Nothing and numeric fields start at 0 until a setter runs.
    ''' </summary>
    Private m_IMManufacturer As String, m_IMModel As String, m_IMSerial As String, m_IMUnits As Int16
    Private m_IMUnitCapacity As Double
    Private m_ThermManufacturer As String, m_ThermModel As String, m_ThermSerial As String
    ''' <summary>
    ''' m_ThermInputPower is a Double, but its property reads and writes Int32, so it only ever
    ''' holds whole numbers.
    ''' </summary>
    Private m_ThermUnits As Int16, m_ThermInputPower As Double
    ''' <summary>
    ''' Stored as Int32 even though the ThermAnnualOpHours property takes and returns Double; the
    ''' setter rounds before storing.
    ''' </summary>
    Private m_ThermAnnualOpHours As Int32
    Private m_PumpUnits As Int16, m_PumpInputPower As Double
    Private m_PCDManufacturer As String, m_PCDModel As String, m_PCDSerial As String


    Public Event IMManufacturerChanged As System.EventHandler
    Property IMManufacturer() As String
        Get
            ' An unset field and one set to Nothing both read back as "", so callers can't tell
            ' them apart from a real empty string.
            If Not IsNothing(m_IMManufacturer) Then
                Return m_IMManufacturer
            Else
                Return ""
            End If
        End Get
        Set(ByVal Value As String)
            ' The event is raised on every assignment, even when the new value equals the old one.
            m_IMManufacturer = Value
            RaiseEvent IMManufacturerChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public Event IMModelChanged As System.EventHandler
    Property IMModel() As String
        Get
            If Not IsNothing(m_IMModel) Then
                Return m_IMModel
            Else
                Return ""
            End If
        End Get
        Set(ByVal Value As String)
            m_IMModel = Value
            RaiseEvent IMModelChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public Event IMSerialChanged As System.EventHandler
    Property IMSerial() As String
        Get
            If Not IsNothing(m_IMSerial) Then
                Return m_IMSerial
            Else
                Return ""
            End If
        End Get
        Set(ByVal Value As String)
            m_IMSerial = Value
            RaiseEvent IMSerialChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public Event IMUnitsChanged As System.EventHandler
    Property IMUnits() As Int16
        Get
            Return m_IMUnits
        End Get
        Set(ByVal Value As Int16)
            ' Only negative values are rejected, so zero is accepted even though the message says
            ' the value must be greater than 0.
            If Value < 0 Then
                Throw New ArgumentOutOfRangeException("IMUnits", "Number of Machines must be greater than 0")
            End If
            m_IMUnits = Value
            RaiseEvent IMUnitsChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public Event IMUnitCapacityChanged As System.EventHandler
    Property IMUnitCapacity() As Double
        Get
            Return m_IMUnitCapacity
        End Get
        Set(ByVal Value As Double)
            ' Zero capacity passes this check; only values below 0.0 throw.
            If Value < 0.0 Then
                Throw New ArgumentOutOfRangeException("IMUnitCapacity", "Capacity per machine must be greater than 0")
            End If
            m_IMUnitCapacity = Value
            RaiseEvent IMUnitCapacityChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public Event ThermManufacturerChanged As System.EventHandler
    Property ThermManufacturer() As String
        Get
            If Not IsNothing(m_ThermManufacturer) Then
                Return m_ThermManufacturer
            Else
                Return ""
            End If
        End Get
        Set(ByVal Value As String)
            m_ThermManufacturer = Value
            RaiseEvent ThermManufacturerChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public Event ThermModelChanged As System.EventHandler
    Property ThermModel() As String
        Get
            If Not IsNothing(m_ThermModel) Then
                Return m_ThermModel
            Else
                Return ""
            End If
        End Get
        Set(ByVal Value As String)
            m_ThermModel = Value
            RaiseEvent ThermModelChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public Event ThermSerialChanged As System.EventHandler
    Property ThermSerial() As String
        Get
            If Not IsNothing(m_ThermSerial) Then
                Return m_ThermSerial
            Else
                Return ""
            End If
        End Get
        Set(ByVal Value As String)
            m_ThermSerial = Value
            RaiseEvent ThermSerialChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public Event ThermUnitsChanged As System.EventHandler
    Property ThermUnits() As Int16
        Get
            Return m_ThermUnits
        End Get
        Set(ByVal Value As Int16)
            If Value < 0 Then
                ' As with IMUnits, zero machines is allowed and only negatives throw.
                Throw New ArgumentOutOfRangeException("ThermUnits", "Number of Thermolators must be greater than 0")
            End If
            m_ThermUnits = Value
            RaiseEvent ThermUnitsChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public Event ThermInputPowerChanged As System.EventHandler
    Property ThermInputPower() As Int32
        Get
            ' The field only ever receives Int32 values from the setter, so CInt converts it back
            ' exactly with no rounding.
            Return CInt(m_ThermInputPower)
        End Get
        Set(ByVal Value As Int32)
            ' The Int32 widens to Double without loss.
            m_ThermInputPower = Value
            RaiseEvent ThermInputPowerChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public Event ThermAnnualOpHoursChanged As System.EventHandler
    Property ThermAnnualOpHours() As Double
        Get
            Return m_ThermAnnualOpHours
        End Get
        Set(ByVal Value As Double)
            ' The range is checked on the unrounded Double and both ends are inclusive, so 0 and
            ' 8760 are accepted while 8760.1 throws.
            If Value < 0 Or Value > 8760 Then
                Throw New ArgumentOutOfRangeException("ThermAnnualOpHours", "Annual Operating Hours must be between 0 and 8760")
            End If
            ' CInt uses banker's rounding, so 2.5 stores 2 and 3.5 stores 4; 8759.5 rounds to
            ' 8760, which stays inside the range. The getter therefore always returns a whole
            ' number.
            m_ThermAnnualOpHours = CInt(Value)
            RaiseEvent ThermAnnualOpHoursChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public Event PumpUnitsChanged As System.EventHandler
    Property PumpUnits() As Int16
        Get
            Return m_PumpUnits
        End Get
        Set(ByVal Value As Int16)
            ' Unlike the other unit counts, this setter has no range check, so any Int16 value is
            ' stored, including negative ones.
            m_PumpUnits = Value
            RaiseEvent PumpUnitsChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public Event PumpInputPowerChanged As System.EventHandler
    Property PumpInputPower() As Int32
        Get
            ' The field only ever holds whole values copied from Int32, so this conversion is
            ' exact.
            Return CInt(m_PumpInputPower)
        End Get
        Set(ByVal Value As Int32)
            ' Like ThermInputPower, the value is kept as a Double internally but exposed as Int32.
            m_PumpInputPower = Value
            RaiseEvent PumpInputPowerChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public Event PCDManufacturerChanged As System.EventHandler
    Property PCDManufacturer() As String
        Get
            ' Same rule as the other string getters: Nothing reads as "".
            If Not IsNothing(m_PCDManufacturer) Then
                Return m_PCDManufacturer
            Else
                Return ""
            End If
        End Get
        Set(ByVal Value As String)
            ' The new value is stored, including Nothing, with no trimming or validation before
            ' the event fires.
            m_PCDManufacturer = Value
            RaiseEvent PCDManufacturerChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public Event PCDModelChanged As System.EventHandler
    Property PCDModel() As String
        Get
            If Not IsNothing(m_PCDModel) Then
                Return m_PCDModel
            Else
                Return ""
            End If
        End Get
        Set(ByVal Value As String)
            m_PCDModel = Value
            RaiseEvent PCDModelChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public Event PCDSerialChanged As System.EventHandler
    Property PCDSerial() As String
        Get
            ' If no serial has been assigned, this returns "" rather than Nothing.
            If Not IsNothing(m_PCDSerial) Then
                Return m_PCDSerial
            Else
                Return ""
            End If
        End Get
        Set(ByVal Value As String)
            ' Assigning Nothing here still raises PCDSerialChanged, and later reads return "".
            m_PCDSerial = Value
            RaiseEvent PCDSerialChanged(Me, New System.EventArgs)
        End Set
    End Property
End Class
