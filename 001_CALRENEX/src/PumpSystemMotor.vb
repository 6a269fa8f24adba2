' Holds one motor's nameplate data and raises a change event from each property setter. From that
' data it derives full-load kW and part-load efficiency. Part-load efficiency and the coefficient
' text both query the MotorCoefficients table of GlobalVars.WorkingDatabase for a quadratic curve.
' They choose the standard (0) or high-efficiency (1) curve by comparing the stored efficiency
' with modMotorDetails.GetEpactEff. LoadFromDB and SaveToDB move the seven fields to and from
' recordset columns prefixed "DriveMot" or "FanMot", so one row can carry two motors. Efficiency
' is stored as a percentage.
Option Strict Off
Option Explicit On
<Serializable()> Public Class PumpSystemMotor
    Implements ICloneable

    Public Enum EnclosureTypes
        ODP = 0
        TEFC_TXPL = 1
    End Enum
    ''' <summary>
    ''' This is the kW per horsepower factor. FullLoadKW divides it by efficiency as a fraction.
    ''' </summary>
    Const KW_PER_BHP As Double = 0.7457
    Dim m_Manufacturer As String = ""
    Dim m_Model As String = ""
    Dim m_HP As Double = 0
    Dim m_Speed As Double = 0
    Dim m_Efficiency As Double = 0
    Dim m_ServiceFactor As Double = 0
    ''' <summary>
    ''' The enclosure's integer value is what goes into the SQL Enclosure filter and into the
    ''' EnclosureType column.
    ''' </summary>
    Dim m_EnclosureType As EnclosureTypes = 0

    Public Event ManufacturerChanged As EventHandler
    Public Event ModelChanged As EventHandler
    Public Event HPChanged As EventHandler
    Public Event SpeedChanged As EventHandler
    Public Event EfficiencyChanged As EventHandler
    Public Event ServiceFactorChanged As EventHandler
    Public Event EnclosureTypeChanged As EventHandler

    Public Property Manufacturer() As String
        Get
            Manufacturer = m_Manufacturer
        End Get
        Set(ByVal Value As String)
            m_Manufacturer = Value
            RaiseEvent ManufacturerChanged(Me, New EventArgs)
        End Set
    End Property

    Public Property Model() As String
        Get
            Model = m_Model
        End Get
        Set(ByVal Value As String)
            m_Model = Value
            RaiseEvent ModelChanged(Me, New EventArgs)
        End Set
    End Property

    Public Property HP() As Double
        Get
            HP = m_HP
        End Get
        Set(ByVal Value As Double)
            m_HP = Value
            RaiseEvent HPChanged(Me, New EventArgs)
        End Set
    End Property

    Public Property Speed() As Double
        Get
            Speed = m_Speed
        End Get
        Set(ByVal Value As Double)
            m_Speed = Value
            RaiseEvent SpeedChanged(Me, New EventArgs)
        End Set
    End Property

    Public Property Efficiency() As Double
        Get
            Efficiency = m_Efficiency
        End Get
        Set(ByVal Value As Double)
            ' Values below 1 are treated as fractions and scaled to a percentage: setting 0.93
            ' stores 93, and setting 93 stores 93. A value of exactly 1 is kept as 1. LoadFromDB
            ' writes the field directly and skips this scaling.
            If Value < 1 Then
                m_Efficiency = Value * 100
            Else : m_Efficiency = Value
            End If
            RaiseEvent EfficiencyChanged(Me, New EventArgs)
        End Set
    End Property

    Public Property ServiceFactor() As Double
        Get
            ServiceFactor = m_ServiceFactor
        End Get
        Set(ByVal Value As Double)
            m_ServiceFactor = Value
            RaiseEvent ServiceFactorChanged(Me, New EventArgs)
        End Set
    End Property

    Public Property EnclosureType() As EnclosureTypes
        Get
            EnclosureType = m_EnclosureType
        End Get
        Set(ByVal Value As EnclosureTypes)
            m_EnclosureType = Value
            RaiseEvent EnclosureTypeChanged(Me, New EventArgs)
        End Set
    End Property

    ReadOnly Property FullLoadKW() As Double
        Get
            If m_Efficiency > 0 Then
                ' For example, 10 hp at a stored efficiency of 90 gives 0.7457 * 10 / 0.90 = 8.286
                ' kW. An efficiency of zero or less yields 0 instead of dividing by zero.
                FullLoadKW = KW_PER_BHP * m_HP / (m_Efficiency / 100)
            Else : FullLoadKW = 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' Returns the matching curve coefficients and its expression as text. When efficiency is zero
    ''' or less, or no table row matches, the property is never assigned and returns Nothing.
    ''' </summary>
    Public ReadOnly Property GetCoefficients() As String
        Get
            If m_Efficiency > 0 Then
                Dim rs As ADODB.Recordset
                Dim coeffA As Double
                Dim coeffB As Double
                Dim coeffC As Double
                Dim i As Integer
                Dim effClass As Double

                'determine the epact efficiency based on the hp, enclosure type
                'and speed of the motor
                effClass = modMotorDetails.GetEpactEff(m_HP, _
                m_EnclosureType, m_Speed, -1, 0)


                'determine if the user wants standard or high efficiency motor data
                i = IIf(m_Efficiency < effClass, 0, 1)

                ' The numbers are written in invariant culture, so a comma decimal separator in
                ' the current culture cannot break the SQL: 7.5 hp becomes "HP = 7.5". HP and RPM
                ' must equal a row exactly; for example, a speed of 1780 does not match a row
                ' stored as 1800.
                With GlobalVars.WorkingDatabase
                    rs = .Execute("SELECT * FROM MotorCoefficients WHERE (HP = " & m_HP.ToString(System.Globalization.CultureInfo.InvariantCulture) _
                    & ") AND (RPM = " & m_Speed.ToString(System.Globalization.CultureInfo.InvariantCulture) _
                    & ") AND (Enclosure = " & CStr(m_EnclosureType) _
                    & ") AND (CoeffType = " & CStr(i) & ")")
                End With

                If Not rs.EOF Then
                    coeffA = rs.Fields("CoeffA").Value
                    coeffB = rs.Fields("CoeffB").Value
                    coeffC = rs.Fields("CoeffC").Value
                    ' The coefficients are joined with & and so are converted in the current
                    ' culture, unlike the query above. The Expr text is the same polynomial that
                    ' PartLoad evaluates.
                    GetCoefficients = "CoeffA=" & coeffA & ", " & "CoeffB=" & coeffB & ", " & "CoeffC=" & coeffC & vbLf & "Expr=" & "coeffA + coeffB*curLoad + coeffC*(curLoad^2)"
                End If

                ' The recordset is closed whether or not a row was found.
                rs.Close()
            End If
        End Get
    End Property

    ''' <summary>
    ''' This is the default property, so motor(x) calls it, and every call runs its own database
    ''' query. It returns a fraction, not a percentage. With a curve row the result is (A + B*load +
    ''' C*load^2) * efficiency / 100. Without a row it falls back to efficiency / 100, and an
    ''' efficiency of zero or less gives 0.
    ''' </summary>
    Default Public ReadOnly Property PartLoad(ByVal load As Double) As Double
        '_________________________________________________________________________
        'description: function that returns the efficiency of the motor
        ' at a given percentage load
        '_________________________________________________________________________
        'declarations
        Get
            Dim Loading As Double
            Dim rs As ADODB.Recordset
            Dim truePartLoadEff As Double
            Dim curLoad As Double
            Dim coeffA As Double
            Dim coeffB As Double
            Dim coeffC As Double
            Dim i As Integer
            Dim epactEff As Double
            '_________________________________________________________________________
            If m_Efficiency > 0 Then
                'use our computed coefficient values to calculate the efficiency
                'at the given Loading
                'determine the epact efficiency based on the hp, enclosure type
                'and speed of the motor
                epactEff = modMotorDetails.GetEpactEff(m_HP, _
                m_EnclosureType, m_Speed, -1, 0)
                'determine if the user wants standard or high efficiency motor data
                i = IIf(m_Efficiency < epactEff, 0, 1)
                curLoad = load
                With GlobalVars.WorkingDatabase
                    rs = .Execute("SELECT * FROM MotorCoefficients WHERE (HP = " & m_HP.ToString(System.Globalization.CultureInfo.InvariantCulture) _
                    & ") AND (RPM = " & m_Speed.ToString(System.Globalization.CultureInfo.InvariantCulture) _
                    & ") AND (Enclosure = " & CStr(m_EnclosureType) _
                    & ") AND (CoeffType = " & CStr(i) & ")")
                End With
                If Not rs.EOF Then
                    coeffA = rs.Fields("CoeffA").Value
                    coeffB = rs.Fields("CoeffB").Value
                    coeffC = rs.Fields("CoeffC").Value
                    ' For example, with A=0.8, B=0.4, C=-0.2 and load 0.5, the curve gives 0.8 +
                    ' 0.2 - 0.05 = 0.95. A stored efficiency of 92 then returns 0.95 * 0.92 =
                    ' 0.874.
                    truePartLoadEff = coeffA + coeffB * curLoad + _
                    coeffC * (curLoad ^ 2)
                    Loading = truePartLoadEff * m_Efficiency / 100
                Else
                    'No matching motor was found therefore use the
                    'full-load efficiency of the motor
                    Loading = m_Efficiency / 100
                End If ' if the the curve data could not be found

                rs.Close()
            Else ' if (m_Efficiency > 0) = false
                Loading = 0
            End If
            'return the part-load efficiency value
            PartLoad = Loading
        End Get
    End Property

    ''' <summary>
    ''' Builds a new motor and copies the fields directly. No change events fire, and the copy
    ''' starts with no event handlers attached.
    ''' </summary>
    Public Function Clone() As Object Implements ICloneable.Clone
        Dim Motor As PumpSystemMotor

        Motor = New PumpSystemMotor

        'copy member fields
        With Motor
            .m_Manufacturer = Me.m_Manufacturer
            .m_Model = Me.m_Model
            .m_HP = Me.m_HP
            .m_Speed = Me.m_Speed
            .m_Efficiency = Me.m_Efficiency
            .m_ServiceFactor = Me.m_ServiceFactor
            .m_EnclosureType = Me.m_EnclosureType
        End With

        Clone = Motor
    End Function

    Public Sub LoadFromDB(ByVal DriveMotor As Boolean, ByRef rs As ADODB.Recordset)
        Dim fieldPrefix As String

        ' The prefix picks one of two column sets in the same row; for example, HP is read from
        ' "DriveMotHP" or "FanMotHP".
        If DriveMotor = True Then
            fieldPrefix = "DriveMot"
        Else
            fieldPrefix = "FanMot"
        End If

        ' At EOF the fields keep their current values. Fields are set directly, so no change
        ' events are raised after a load.
        If rs.EOF = False Then
            With Me
                .m_Manufacturer = Utils.SafeCStr(rs.Fields(fieldPrefix & "Manufacturer"))
                .m_Model = Utils.SafeCStr(rs.Fields(fieldPrefix & "Model"))
                .m_HP = Utils.SafeCDbl(rs.Fields(fieldPrefix & "HP"))
                .m_Speed = Utils.SafeCDbl(rs.Fields(fieldPrefix & "Speed"))
                .m_Efficiency = Utils.SafeCDbl(rs.Fields(fieldPrefix & "Efficiency"))
                .m_ServiceFactor = Utils.SafeCDbl(rs.Fields(fieldPrefix & "ServiceFactor"))
                .m_EnclosureType = Utils.SafeCInt(rs.Fields(fieldPrefix & "EnclosureType"))
            End With
        End If
    End Sub

    ''' <summary>
    ''' This only assigns values in the current row. No Update is issued here, so committing the row
    ''' is left to the caller. At EOF nothing is written.
    ''' </summary>
    Public Sub SaveToDB(ByVal DriveMotor As Boolean, ByRef rs As ADODB.Recordset)
        Dim fieldPrefix As String

        If DriveMotor = True Then
            fieldPrefix = "DriveMot"
        Else
            fieldPrefix = "FanMot"
        End If

        If rs.EOF = False Then
            rs.Fields(fieldPrefix & "Manufacturer").Value = m_Manufacturer
            rs.Fields(fieldPrefix & "Model").Value = m_Model
            rs.Fields(fieldPrefix & "HP").Value = m_HP
            rs.Fields(fieldPrefix & "Speed").Value = m_Speed
            rs.Fields(fieldPrefix & "Efficiency").Value = m_Efficiency
            rs.Fields(fieldPrefix & "ServiceFactor").Value = m_ServiceFactor
            rs.Fields(fieldPrefix & "EnclosureType").Value = m_EnclosureType
        End If
    End Sub
End Class
