''' <summary>
''' Holds one ventilation-system CO sensor measure: its input data in a COSensorData instance, and
''' computed results in a CALC_RESULTS. SaveToDatabase and LoadFromDatabase copy the inputs to and
''' from the COSensorMeasure row keyed by ID. CalcSavings reads the current inputs and overwrites
''' Results with baseline and proposed kW and kWh, always setting therms to zero. COSensorData
''' checks ranges in its property setters and raises a change event for each accepted value.
''' </summary>
<Serializable()> Public Class COSensorMeasure
    Private m_Site As New COSensorData
    ''' <summary>
    ''' Results is not part of serialized state, so after deserializing, CalcSavings must run again
    ''' before Results is read.
    ''' </summary>
    <NonSerialized()> Public Results As New CalcResults.CALC_RESULTS

    Public Property Site() As COSensorData
        Get
            Site = m_Site
        End Get
        Set(ByVal Value As COSensorData)
            m_Site = Value
        End Set
    End Property

    ''' <summary>
    ''' Writes the current site data into the row for iID, adding that row when it does not exist;
    ''' the query uses GlobalVars.WorkingDatabase rather than DBConn.
    ''' </summary>
    Public Sub SaveToDatabase(ByVal iID As Integer, ByVal DBConn As ADODB.Connection)
        Dim SQL As String
        Dim RS As New ADODB.Recordset

        SQL = "SELECT * FROM COSensorMeasure WHERE ID =" & iID
        RS.Open(SQL, GlobalVars.WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, _
                    ADODB.LockTypeEnum.adLockPessimistic)
        With RS
            If .EOF Then
                .AddNew()
                .Fields("ID").Value = iID
            End If
            With m_Site
                ' A space is appended to both text fields, and LoadFromDatabase trims them, so a
                ' round trip gives back the original text.
                RS.Fields("Manufacturer").Value = .Manufacturer & " "
                RS.Fields("ModelNum").Value = .Model & " "
                RS.Fields("NumofSensors").Value = .Units
                RS.Fields("ExhaustFanMotor").Value = .MotorHP
                ' A fraction between 0 and 1 is saved as a percent, e.g. 0.85 is stored as 85, so
                ' the column always holds the scale that CalcSavings expects.
                If .MotorEfficiency < 1 And .MotorEfficiency > 0 Then
                    RS.Fields("ExhaustFanMotorEfficiency").Value = .MotorEfficiency * 100
                Else
                    RS.Fields("ExhaustFanMotorEfficiency").Value = .MotorEfficiency
                End If
                RS.Fields("AnnualOpHours").Value = .AnnualOpHours
            End With
            .Update()
            .Close()
        End With
    End Sub

    ''' <summary>
    ''' Returns without touching m_Site when no row matches, so the current values remain.
    ''' </summary>
    Public Sub LoadFromDatabase(ByVal iID As Integer, ByVal DBConn As ADODB.Connection)
        Dim SQL As String
        Dim RS As New ADODB.Recordset

        SQL = "SELECT * FROM COSensorMeasure WHERE ID =" & iID
        RS.Open(SQL, GlobalVars.WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, _
                    ADODB.LockTypeEnum.adLockPessimistic)
        With RS
            If .EOF Then
                .Close()
                Exit Sub
            End If
            With m_Site
                .Manufacturer = Trim(RS.Fields("Manufacturer").Value)
                .Model = Trim(RS.Fields("ModelNum").Value)
                .Units = RS.Fields("NumofSensors").Value
                .MotorHP = RS.Fields("ExhaustFanMotor").Value
                ' Loaded values are assigned through the property setters, so out-of-range values
                ' from the table raise a message box and are not applied.
                .MotorEfficiency = RS.Fields("ExhaustFanMotorEfficiency").Value
                .AnnualOpHours = RS.Fields("AnnualOpHours").Value
            End With
            .Close()
        End With
    End Sub

    ''' <summary>
    ''' Both loads use motor HP times 0.746, divided by the efficiency fraction and multiplied by
    ''' 0.9.
    ''' </summary>
    Public Sub CalcSavings()
        Dim BaseAnnKW As Double
        Dim BaseDailyKW As Double
        Dim ProAnnKW As Double
        Dim ProDailyKW As Double
        Dim EFF As Double

        ' If any input is zero, all results are zero; hours are also checked again below before
        ' dividing.
        If m_Site.MotorEfficiency > 0 And m_Site.MotorHP > 0 And m_Site.AnnualOpHours > 0 Then
            EFF = m_Site.MotorEfficiency / 100
            ' Example: 10 HP at 85% gives 7.46 / 0.85 * 0.9, about 7.90 kW; at 4000 hours that is
            ' about 31,595 kWh.
            BaseDailyKW = ((m_Site.MotorHP * 0.746) / EFF) * (1 - 0.1)
            BaseAnnKW = BaseDailyKW * m_Site.AnnualOpHours
            ProDailyKW = ((m_Site.MotorHP * 0.746) / EFF) * (1 - 0.1)
            ' The proposed annual figure multiplies the baseline kW by a fixed 438 rather than by
            ' the operating hours, e.g. 7.90 * 438 is about 3,460 kWh.
            ProAnnKW = BaseDailyKW * 438
        Else
            BaseDailyKW = 0
            BaseAnnKW = 0
            ProDailyKW = 0
            ProAnnKW = 0
        End If

        With Results
            .dBaselineTherms = 0.0
            .dProposedTherms = 0.0
            .dBaselineHourMod = m_Site.AnnualOpHours
            ' Average kW is annual kWh divided by hours, rounded to one decimal place, e.g. 3,460
            ' / 4000 gives 0.9; the check avoids dividing by zero.
            If m_Site.AnnualOpHours > 0 Then
                .dBaselineKW = Math.Round(BaseAnnKW / m_Site.AnnualOpHours, 1)
                .dProposedKW = Math.Round(ProAnnKW / m_Site.AnnualOpHours, 1)
            Else
                .dBaselineKW = 0
                .dProposedKW = 0
            End If
            .dBaselineKWH = Math.Round(BaseAnnKW)
            .dProposedKWH = Math.Round(ProAnnKW)
        End With
    End Sub
End Class

''' <summary>
''' Each accepted property change raises its own event; a rejected value shows a message and leaves
''' both the field and the event untouched.
''' </summary>
<Serializable()> _
Public Class COSensorData
    Sub New()
    End Sub
    ''' <summary>
    ''' Assigns the fields directly, so this constructor skips the range checks and change events of
    ''' the property setters.
    ''' </summary>
    Sub New(ByVal sManuf As String, ByVal sModel As String, ByVal iUnits As Short, _
            ByVal iHP As Integer, ByVal dblEffcy As Double, ByVal iOpHours As Integer)
        Try
            m_Manufacturer = sManuf
            m_Model = sModel
            m_Units = iUnits
            m_MotorHP = iHP
            m_MotorEfficiency = dblEffcy
            m_AnnualOpHours = iOpHours
        Catch ex As Exception
            ' Any failure is rethrown as a new exception that carries only the type name.
            Throw New Exception("Unable to create new object of type " & TypeName(Me))
        End Try
    End Sub

    Private m_Manufacturer As String = ""
    Private m_Model As String = ""            'Model number

    Private m_Units As Short = 0              'No of O&M sensors per ventilation system
    Private m_MotorHP As Integer = 0          'Total HP of all Exhaust Fan Motors

    Private m_MotorEfficiency As Double = 0   'Average motor efficiency of all Exhaust Fan Motors
    Private m_AnnualOpHours As Integer = 0    'Hours per year that AHU is on

    Public Event ManufacturerChanged As EventHandler
    Public Property Manufacturer() As String
        Get
            Manufacturer = m_Manufacturer
        End Get
        Set(ByVal Value As String)
            m_Manufacturer = Value
            RaiseEvent ManufacturerChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public Event ModelChanged As EventHandler
    Public Property Model() As String
        Get
            Model = m_Model
        End Get
        Set(ByVal Value As String)
            m_Model = Value
            RaiseEvent ModelChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public Event UnitsChanged As EventHandler
    Public Property Units() As Short
        Get
            Units = m_Units
        End Get
        Set(ByVal Value As Short)
            m_Units = Value
            RaiseEvent UnitsChanged(Me, New System.EventArgs)
        End Set
    End Property

    Public Event MotorHPChanged As EventHandler
    Public Property MotorHP() As Integer
        Get
            MotorHP = m_MotorHP
        End Get
        Set(ByVal Value As Integer)
            ' Only negative HP is rejected; zero is accepted, and CalcSavings then returns zero
            ' results.
            If Value < 0 Then
                MsgBox("Total Exhaust Fan Motor HP must be greater than 0", _
                MsgBoxStyle.Exclamation, "CALRENEX")
            Else
                m_MotorHP = Value
                RaiseEvent MotorHPChanged(Me, New System.EventArgs)
            End If
        End Set
    End Property

    Public Event MotorEfficiencyChanged As EventHandler
    Public Property MotorEfficiency() As Double
        Get
            MotorEfficiency = m_MotorEfficiency
        End Get
        Set(ByVal Value As Double)
            ' Accepts 0 to 100 inclusive, so the value is treated as a percent, matching the
            ' division by 100 in CalcSavings.
            If Value < 0 Or Value > 100 Then
                MsgBox("Average Exhaust Fan Motor Efficiency (%) " + _
                "must be between 1 and 100", MsgBoxStyle.Exclamation, "CALRENEX")
            Else
                m_MotorEfficiency = Value
                RaiseEvent MotorEfficiencyChanged(Me, New System.EventArgs)
            End If
        End Set
    End Property

    Public Event AnnualOpHoursChanged As EventHandler
    Public Property AnnualOpHours() As Integer
        Get
            AnnualOpHours = m_AnnualOpHours
        End Get
        Set(ByVal Value As Integer)
            ' 8760 is the upper limit that this check accepts; values outside 0 to 8760 are
            ' rejected.
            If Value < 0 Or Value > 8760 Then
                MsgBox("Annual Operating Hours must be between 0 and 8760", MsgBoxStyle.Exclamation, _
                        "CALRENEX")
            Else
                m_AnnualOpHours = Value
                RaiseEvent AnnualOpHoursChanged(Me, New System.EventArgs)
            End If
        End Set
    End Property
End Class
