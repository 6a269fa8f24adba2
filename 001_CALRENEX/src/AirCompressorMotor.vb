''' <summary>
''' Holds one motor's nameplate data (manufacturer, model, horsepower, speed, efficiency, service
''' factor, enclosure), raising a change event from each property setter, and derives its electrical
''' input in kW. FullLoadKW converts horsepower with the fixed kW-per-bhp factor and the stored
''' efficiency. PartLoadKW refines that with a quadratic curve looked up by HP, speed, enclosure and
''' coefficient type through the supplied ADO connection, and falls back to FullLoadKW when no curve
''' row exists. LoadFromDB and SaveToDB map the fields to columns of the current recordset row,
''' using a prefix so a drive motor and a fan motor can share one row.
''' </summary>
<Serializable()>
Public Class AirCompressorMotor : Implements System.ICloneable
    '	====================================================================================================
    Public Enum EnclosureTypes
        ODP = 0
        TEFC_TXPL = 1
    End Enum
    ''' <summary>
    ''' Horsepower-to-kilowatt factor; both kW properties multiply HP by it before dividing by
    ''' efficiency.
    ''' </summary>
    Private Const KW_PER_BHP As Double = 0.7457

    Private m_Manufacturer As String = ""
    Public Event ManufacturerChanged As EventHandler
    Public Property Manufacturer() As String
        Get
            Return m_Manufacturer
        End Get
        Set(ByVal Value As String)
            m_Manufacturer = Value
            RaiseEvent ManufacturerChanged(Me, New System.EventArgs())
        End Set
    End Property


    Private m_Model As String = ""
    Public Event ModelChanged As EventHandler
    Public Property Model() As String
        Get
            Return m_Model
        End Get
        Set(ByVal Value As String)
            m_Model = Value
            RaiseEvent ModelChanged(Me, New System.EventArgs())
        End Set
    End Property


    Private m_HP As Double = 0
    Public Event HPChanged As EventHandler
    Public Property HP() As Double
        Get
            Return m_HP
        End Get
        Set(ByVal Value As Double)
            m_HP = Value
            RaiseEvent HPChanged(Me, New System.EventArgs())
        End Set
    End Property


    Private m_Speed As Double = 0
    Public Event SpeedChanged As EventHandler
    Public Property Speed() As Double
        Get
            Return m_Speed
        End Get
        Set(ByVal Value As Double)
            m_Speed = Value
            RaiseEvent SpeedChanged(Me, New System.EventArgs())
        End Set
    End Property


    ''' <summary>
    ''' Held as a percentage (92 rather than 0.92), because both kW properties divide it by 100.
    ''' </summary>
    Private m_Efficiency As Double = 0
    Public Event EfficiencyChanged As EventHandler
    Public Property Efficiency() As Double
        Get
            Return m_Efficiency
        End Get
        Set(ByVal Value As Double)
            ' Values below 1 are taken as a fraction and scaled to percent, so 0.92 becomes 92
            ' while 92 is kept as is; zero stays zero, which the kW properties treat as an unknown
            ' efficiency.
            If Value < 1 Then
                m_Efficiency = Value * 100
            Else
                m_Efficiency = Value
            End If
            RaiseEvent EfficiencyChanged(Me, New System.EventArgs())
        End Set
    End Property


    Private m_ServiceFactor As Double = 0
    Public Event ServiceFactorChanged As EventHandler
    Public Property ServiceFactor() As Double
        Get
            Return m_ServiceFactor
        End Get
        Set(ByVal Value As Double)
            m_ServiceFactor = Value
            RaiseEvent ServiceFactorChanged(Me, New System.EventArgs())
        End Set
    End Property


    Private m_EnclosureType As EnclosureTypes = EnclosureTypes.ODP
    Public Event EnclosureTypeChanged As EventHandler
    Public Property EnclosureType() As EnclosureTypes
        Get
            Return m_EnclosureType
        End Get
        Set(ByVal Value As EnclosureTypes)
            m_EnclosureType = Value
            RaiseEvent EnclosureTypeChanged(Me, New System.EventArgs())
        End Set
    End Property


    Public ReadOnly Property FullLoadKW() As Double
        Get
            ' Zero or negative efficiency yields 0 rather than dividing by zero. Example: 10 HP at
            ' 92 gives 0.7457 × 10 / 0.92 ≈ 8.11 kW.
            If m_Efficiency > 0 Then
                Return KW_PER_BHP * m_HP / (m_Efficiency / 100)
            Else
                Return 0
            End If
        End Get
    End Property

    '   NOTE: To use mtrcoeff database (load is part load fraction or percentage)
    Public ReadOnly Property PartLoadKW(ByVal load As Double, ByVal conn As ADODB.Connection) As Double
        Get
            ' The load argument may be a fraction or a percentage; conn must be an open connection
            ' to a database with a MotorCoefficients table, because the command below queries it.
            Dim rs As ADODB.Recordset
            Dim cmd As ADODB.Command
            Dim CoeffA As Double
            Dim CoeffB As Double
            Dim CoeffC As Double
            Dim CoeffType As Integer
            Dim PartLoad As Double
            Dim DbCoeffs As Double
            Dim Eff As Double

            ' Without a positive efficiency the result is 0 and the database is not queried at
            ' all.
            If m_Efficiency > 0 Then
                ' check if efficiency matches closely with database Efficiency
                Eff = modMotorDetails.GetEpactEff(m_HP, m_EnclosureType, m_Speed, -1, 0)

                ' Chooses coefficient set 0 when the stored efficiency is below the value
                ' GetEpactEff returns for this HP, enclosure and speed, and set 1 otherwise; the
                ' choice becomes the CoeffType query parameter.
                CoeffType = IIf(m_Efficiency < Eff, 0, 1)
                ' Loads of 1 or less are used as fractions and larger ones as percentages, so 0.75
                ' and 75 both give 0.75.
                PartLoad = IIf(load <= 1, load, load / 100)

                cmd = New ADODB.Command
                cmd.ActiveConnection = conn
                ' The ? placeholders are positional, so the parameters must be appended in the
                ' order HP, RPM, Enclosure, CoeffType; the enclosure enum is sent as its integer
                ' value.
                cmd.CommandText = "SELECT * FROM MotorCoefficients WHERE " &
                                    "(HP = ?) AND " &
                                    "(RPM = ?) AND " &
                                    "(Enclosure = ?) AND " &
                                    "(CoeffType = ?)"
                cmd.Parameters.Append(cmd.CreateParameter("HP", ADODB.DataTypeEnum.adDouble, ADODB.ParameterDirectionEnum.adParamInput, , m_HP))
                cmd.Parameters.Append(cmd.CreateParameter("RPM", ADODB.DataTypeEnum.adDouble, ADODB.ParameterDirectionEnum.adParamInput, , m_Speed))
                cmd.Parameters.Append(cmd.CreateParameter("Enclosure", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, , CInt(m_EnclosureType)))
                cmd.Parameters.Append(cmd.CreateParameter("CoeffType", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, , CoeffType))
                rs = cmd.Execute()
                '	check if any DB entries are found
                If Not rs.EOF Then
                    ' Only the first matching row is read.
                    CoeffA = rs.Fields("CoeffA").Value
                    CoeffB = rs.Fields("CoeffB").Value
                    CoeffC = rs.Fields("CoeffC").Value
                    ' Part-load factor from the quadratic A + B·p + C·p²; for example A 0.8, B
                    ' 0.3, C -0.1 at p 0.5 gives 0.925.
                    DbCoeffs = CoeffA + CoeffB * PartLoad + CoeffC * PartLoad ^ 2
                    ' This equals FullLoadKW divided by the factor: 10 HP at 92 with a factor of
                    ' 0.925 gives about 8.11 / 0.925 ≈ 8.76 kW.
                    PartLoadKW = KW_PER_BHP * m_HP / (DbCoeffs * m_Efficiency / 100)
                Else
                    '	No coefficients, use FullLoadKw
                    PartLoadKW = FullLoadKW
                End If
                ' The recordset is closed whether or not a row was found.
                rs.Close()
            Else
                PartLoadKW = 0
            End If
        End Get
    End Property
    '   END: To use mtrcoeff database
    '	====================================================================================================

    '	====================================================================================================
    Public Function Clone() As Object Implements System.ICloneable.Clone
        ' Copies every field straight across without the setters, so no change events fire and the
        ' new object starts with no event handlers attached.
        Dim Copy As New AirCompressorMotor

        Copy.m_Manufacturer = m_Manufacturer
        Copy.m_Model = m_Model
        Copy.m_HP = m_HP
        Copy.m_Speed = m_Speed
        Copy.m_Efficiency = m_Efficiency
        Copy.m_ServiceFactor = m_ServiceFactor
        Copy.m_EnclosureType = m_EnclosureType

        Clone = Copy
    End Function
    '	====================================================================================================
    Public Sub LoadFromDB(ByVal DriveMotor As Boolean, ByRef rs As ADODB.Recordset)
        Dim Pre As String
        ' The prefix selects which column set of the shared row is used, for example DriveMotHP
        ' rather than FanMotHP.
        If DriveMotor Then
            Pre = "DriveMot"
        Else
            Pre = "FanMot"
        End If
        ' At end of recordset nothing is read and the current values remain. Fields are assigned
        ' directly, so no change events are raised and an efficiency stored as a fraction is not
        ' scaled to percent.
        If Not rs.EOF Then
            m_Manufacturer = SafeCStr(rs.Fields(Pre + "Manufacturer"))
            m_Model = SafeCStr(rs.Fields(Pre + "Model"))
            m_HP = SafeCDbl(rs.Fields(Pre + "HP"))
            m_Speed = SafeCDbl(rs.Fields(Pre + "Speed"))
            m_Efficiency = SafeCDbl(rs.Fields(Pre + "Efficiency"))
            m_ServiceFactor = SafeCDbl(rs.Fields(Pre + "ServiceFactor"))
            m_EnclosureType = SafeCInt(rs.Fields(Pre + "EnclosureType"))
        End If
    End Sub
    '	====================================================================================================
    Public Sub SaveToDB(ByVal DriveMotor As Boolean, ByRef rs As ADODB.Recordset)
        Dim Pre As String
        If DriveMotor Then
            Pre = "DriveMot"
        Else
            Pre = "FanMot"
        End If
        ' Writes into the current row only when one exists; the enclosure is written as its enum
        ' value.
        If Not rs.EOF Then
            rs.Fields(Pre + "Manufacturer").Value = m_Manufacturer
            rs.Fields(Pre + "Model").Value = m_Model
            rs.Fields(Pre + "HP").Value = m_HP
            rs.Fields(Pre + "Speed").Value = m_Speed
            rs.Fields(Pre + "Efficiency").Value = m_Efficiency
            rs.Fields(Pre + "ServiceFactor").Value = m_ServiceFactor
            rs.Fields(Pre + "EnclosureType").Value = m_EnclosureType
        End If
    End Sub

End Class
