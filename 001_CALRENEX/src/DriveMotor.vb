''' <summary>
''' DriveMotor class stores The details for a virtual motor
''' </summary>
<Serializable()> _
Public Class DriveMotor
    Implements ICloneable

#Region " Constants "
    ''' <summary>
    ''' Factor for converting horsepower to kilowatts. FullLoadKW multiplies the motor's horsepower
    ''' (_Size) by it.
    ''' </summary>
    Private Const KW_PER_BHP As Double = 0.7457
#End Region 'constants

    ''' <summary>
    ''' The integer values are what gets stored in the DriveMotEnclosureType column. They are also
    ''' matched against the Enclosure column of MotorCoefficients, so renumbering them would break
    ''' both existing rows and coefficient lookups.
    ''' </summary>
    Public Enum EnclosureTypes
        ODP = 0
        TEFC_TXPL = 1
    End Enum

#Region " Data Declares "
    Dim _Manufacturer As String = "" 'the manufacturer of the virtual motor
    Dim _Model As String = "" 'the model number of the virtual motor
    Dim _Size As Double = 0 'the virtual motor horsepower
    Dim _Speed As Double = 0 'the synchronous speed of the virtual motor
    Dim _FLSpeed As Double 'the full load speed of the virtual motor
    ''' <summary>
    ''' Held on a 0–100 percent scale. The Efficiency setter converts fractions into this form, and
    ''' FullLoadKW and PartLoad divide it by 100.
    ''' </summary>
    Dim _Efficiency As Double = 0 'the full load efficiency of the virtual motor
    Dim _ServiceFactor As Double = 0 'the service factor of the virtual motor
    Dim _EnclosureType As EnclosureTypes = EnclosureTypes.ODP
#End Region ' data declares

#Region " Events and delegates "
    ''' <summary>
    ''' Each setter raises its event on every assignment, even when the value is unchanged. Clone
    ''' and LoadFromDB write the fields directly, so they raise none of these events.
    ''' </summary>
    Public Event ManufacturerChanged As EventHandler
    Public Event ModelChanged As EventHandler
    Public Event SizeChanged As EventHandler
    Public Event SpeedChanged As EventHandler
    Public Event FLSpeedChanged As EventHandler
    Public Event EfficiencyChanged As EventHandler
    Public Event ServiceFactorChanged As EventHandler
    Public Event EnclosureTypeChanged As EventHandler
#End Region 'events and delegates

#Region " Properties "

    'Manufacturer
    Public Property Manufacturer() As String
        Get
            Manufacturer = _Manufacturer
        End Get
        Set(ByVal Value As String)
            _Manufacturer = Value
            RaiseEvent ManufacturerChanged(Me, New System.EventArgs)
        End Set
    End Property
    'Model
    Public Property Model() As String
        Get
            Model = _Model
        End Get
        Set(ByVal Value As String)
            _Model = Value
            RaiseEvent ModelChanged(Me, New System.EventArgs)
        End Set
    End Property
    'Size
    Public Property Size() As Double
        Get
            Size = _Size
        End Get
        Set(ByVal Value As Double)
            _Size = Value
            RaiseEvent SizeChanged(Me, New System.EventArgs)
        End Set
    End Property
    'Speed
    Public Property Speed() As Double
        Get
            Speed = _Speed
        End Get
        Set(ByVal Value As Double)
            _Speed = Value
            RaiseEvent SpeedChanged(Me, New System.EventArgs)
        End Set
    End Property
    'full load Speed
    Public Property FLSpeed() As Double
        Get
            FLSpeed = _FLSpeed
        End Get
        Set(ByVal Value As Double)
            _FLSpeed = Value
            RaiseEvent FLSpeedChanged(Me, New System.EventArgs)
        End Set
    End Property
    'Efficiency
    Public Property Efficiency() As Double
        Get
            Efficiency = _Efficiency
        End Get
        Set(ByVal Value As Double)
            ' A value below 1 is taken as a fraction and scaled to percent: 0.93 becomes 93, while
            ' 93 stays 93. A value of exactly 1 is kept as 1.
            If Value < 1.0# Then
                _Efficiency = Value * 100.0#
            Else
                _Efficiency = Value
            End If
            RaiseEvent EfficiencyChanged(Me, New System.EventArgs)
        End Set
    End Property
    'service factor
    Public Property ServiceFactor() As Double
        Get
            ServiceFactor = _ServiceFactor
        End Get
        Set(ByVal Value As Double)
            _ServiceFactor = Value
            RaiseEvent ServiceFactorChanged(Me, New System.EventArgs)
        End Set
    End Property
    'EnclosureType
    Public Property EnclosureType() As EnclosureTypes
        Get
            EnclosureType = _EnclosureType
        End Get
        Set(ByVal Value As EnclosureTypes)
            _EnclosureType = Value
            RaiseEvent EnclosureTypeChanged(Me, New System.EventArgs)
        End Set
    End Property
    'Full load in kW
    Public ReadOnly Property FullLoadKW() As Double
        Get
            ' Gives electrical input at full load, which is shaft power divided by efficiency. For
            ' example, 10 hp at 90% gives 0.7457 × 10 / 0.9 ≈ 8.286 kW. A zero or negative
            ' efficiency returns 0 rather than dividing by zero.
            If _Efficiency > 0 Then
                FullLoadKW = KW_PER_BHP * _Size / (_Efficiency / 100.0#)
            Else : FullLoadKW = 0.0#
            End If
        End Get
    End Property

    ''' <summary>
    ''' Builds a readable text of the three curve coefficients and the expression PartLoad
    ''' evaluates. When efficiency is not positive or no coefficient row matches, nothing is
    ''' assigned, so the result is Nothing.
    ''' </summary>
    Public ReadOnly Property GetCoefficients() As String
        Get
            Dim rs As ADODB.Recordset
            Dim CoeffA As Double
            Dim CoeffB As Double
            Dim CoeffC As Double
            Dim epactEfficiency As Double
            Dim CoeffType As Integer

            If _Efficiency > 0 Then
                ' Full-load efficiency is compared with the figure from GetEpactEff. Below it,
                ' coefficient set 0 is chosen; at or above it, set 1. PartLoad makes the same
                ' choice, so both show the same curve.
                epactEfficiency = GetEpactEff(_Size, _EnclosureType, _Speed, -1, 0)
                CoeffType = IIf(_Efficiency < epactEfficiency, 0, 1)

                ' Numbers are formatted with the invariant culture so the SQL always uses '.' as
                ' the decimal separator. HP and RPM must equal stored values exactly, so a size
                ' such as 7.5 only matches a row holding 7.5.
                rs = WorkingDatabase.Execute("SELECT * FROM MotorCoefficients " &
                    "WHERE (HP = " & _Size.ToString(System.Globalization.CultureInfo.InvariantCulture) & ") " &
                    "AND (RPM = " & _Speed.ToString(System.Globalization.CultureInfo.InvariantCulture) & ") " &
                    "AND (Enclosure = " & CType(_EnclosureType, Integer) & ") " &
                    "AND (CoeffType = " & CoeffType & ")")

                If rs.EOF = False Then
                    CoeffA = rs.Fields("CoeffA").Value
                    CoeffB = rs.Fields("CoeffB").Value
                    CoeffC = rs.Fields("CoeffC").Value

                    GetCoefficients = "CoeffA=" & CoeffA & ", CoeffB=" & CoeffB & ", CoeffC=" & CoeffC & vbLf &
                        "Expr=coeffA + coeffB*curLoad + coeffC*(curLoad^2)"
                End If
                rs.Close()
            End If
        End Get
    End Property

#End Region ' properties

#Region " Public Methods "

    ''' <summary>
    ''' Returns efficiency as a fraction at the given load. A quadratic in load from
    ''' MotorCoefficients gives a multiplier that is applied to full-load efficiency. For example,
    ''' A=0.9, B=0.2, C=-0.1 and load 0.5 give 0.9 + 0.1 − 0.025 = 0.975. At 92% that yields 0.975 ×
    ''' 92 / 100 = 0.897.
    ''' </summary>
    Public ReadOnly Property PartLoad(ByVal load As Double) As Double
        Get
            Dim rs As ADODB.Recordset
            Dim CoeffA As Double
            Dim CoeffB As Double
            Dim CoeffC As Double
            Dim partLoadEff As Double
            Dim epactEfficiency As Double
            Dim p As Double
            Dim CoeffType As Integer

            If _Efficiency > 0 Then
                epactEfficiency = GetEpactEff(_Size, _EnclosureType, _Speed, -1, 0)
                CoeffType = IIf(_Efficiency < epactEfficiency, 0, 1)
                p = load

                rs = WorkingDatabase.Execute("SELECT * FROM MotorCoefficients " &
                    "WHERE (HP = " & _Size.ToString(System.Globalization.CultureInfo.InvariantCulture) & ") " &
                    "AND (RPM = " & _Speed.ToString(System.Globalization.CultureInfo.InvariantCulture) & ") " &
                    "AND (Enclosure = " & CType(_EnclosureType, Integer) & ") " &
                    "AND (CoeffType = " & CoeffType & ")")

                ' With no matching coefficient row, the flat full-load efficiency is returned as a
                ' fraction (92 becomes 0.92) instead of failing.
                If rs.EOF = False Then
                    CoeffA = rs.Fields("CoeffA").Value
                    CoeffB = rs.Fields("CoeffB").Value
                    CoeffC = rs.Fields("CoeffC").Value

                    partLoadEff = (CoeffA + (CoeffB * p) + (CoeffC * (p ^ 2)))
                    PartLoad = (partLoadEff * _Efficiency) / 100.0#
                Else
                    PartLoad = _Efficiency / 100.0#
                End If
                rs.Close()
            Else : PartLoad = 0.0#
            End If
        End Get
    End Property


    ''' <summary>
    ''' Copies every stored field straight across, so no change events fire and no Efficiency
    ''' rescaling happens. The new object starts with no event handlers attached.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim temp As New DriveMotor

        temp._Manufacturer = _Manufacturer
        temp._Model = _Model
        temp._Size = _Size
        temp._Speed = _Speed
        temp._FLSpeed = _FLSpeed
        temp._Efficiency = _Efficiency
        temp._ServiceFactor = _ServiceFactor
        temp._EnclosureType = _EnclosureType

        Clone = temp
    End Function

    ''' <summary>
    ''' Reads only the recordset's current row and does not move the cursor. At EOF the object is
    ''' left unchanged. Values bypass the property setters, so a stored efficiency below 1 is not
    ''' rescaled and no change events are raised.
    ''' </summary>
    Public Sub LoadFromDB(ByRef rs As ADODB.Recordset)

        If rs.EOF = False Then
            _Manufacturer = SafeCStr(rs.Fields("DriveMotManufacturer"))
            _Model = SafeCStr(rs.Fields("DriveMotModel"))
            _Size = SafeCDbl(rs.Fields("DriveMotHP"))
            _Speed = SafeCDbl(rs.Fields("DriveMotSpeed"))
            _FLSpeed = SafeCDbl(rs.Fields("DriveMotFLSpeed"))
            _Efficiency = SafeCDbl(rs.Fields("DriveMotEfficiency"))
            _ServiceFactor = SafeCDbl(rs.Fields("DriveMotServiceFactor"))
            _EnclosureType = SafeCInt(rs.Fields("DriveMotEnclosureType"))
        End If
    End Sub

    ''' <summary>
    ''' Writes to the same columns LoadFromDB reads, so a save followed by a load round-trips every
    ''' field. It does not call Update on the recordset, so committing the row is left to the
    ''' caller. Nothing is written when the recordset is at EOF.
    ''' </summary>
    Public Sub SaveToDB(ByRef rs As ADODB.Recordset)

        If rs.EOF = False Then

            rs.Fields("DriveMotManufacturer").Value = _Manufacturer
            rs.Fields("DriveMotModel").Value = _Model
            rs.Fields("DriveMotHP").Value = _Size
            rs.Fields("DriveMotSpeed").Value = _Speed
            rs.Fields("DriveMotFLSpeed").Value = _FLSpeed
            rs.Fields("DriveMotEfficiency").Value = _Efficiency
            rs.Fields("DriveMotServiceFactor").Value = _ServiceFactor
            rs.Fields("DriveMotEnclosureType").Value = _EnclosureType
        End If
    End Sub

#End Region ' public methods

End Class
