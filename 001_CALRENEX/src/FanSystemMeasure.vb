Option Strict Off
Option Explicit On
Imports ADODB
''' <summary>
''' Fan-system upgrade measure: the system data row of FanSystemMeasure, the existing and proposed
''' fans (FanSystemProperties) and the operating modes (FanSystemOperatingMode). CalculateResults
''' works out fan shaft power from flow, static pressure and efficiency, scaled by the control
''' type's part-load curve, and from that the baseline and proposed kW and kWh.
''' </summary>
<Serializable()> Public Class FanSystemMeasure

    Public Enum FanSystemTypes
        CENTRIFUGAL = 1
        AXIAL = 2
    End Enum

    Public Enum HourInputTypes
        YEARLY = 1
        DAILY = 2
    End Enum

    Public Enum DataTypes
        FLOW = 1
        POWER = 2
    End Enum

    ''' <summary>
    ''' Same values as FanProperties.FanReplacementTypes, which FanReplacementType returns.
    ''' </summary>
    Public Enum ReplacementTypes
        NO_CHANGE = 1
        FAN_ONLY = 2
        FAN_AND_MOTOR_ONLY = 3
        MOTOR_ONLY = 4
    End Enum

    ''' <summary>
    ''' NumFans must stay at or below MAX_FANS and NumOperatingModes at or below MAX_MODES, since
    ''' every loop indexes these fixed-size arrays with them.
    ''' </summary>
    Public Const MAX_FANS As Integer = 2
    Public Const MAX_MODES As Integer = 9
    ''' <summary>
    ''' Kilowatts per brake horsepower; FanKW applies it to shaft power before dividing by the motor
    ''' and drive efficiencies.
    ''' </summary>
    Const KW_PER_BHP As Double = 0.7457
    ''' <summary>cfm * in. w.g. per air horsepower</summary>
    Const CFM_INWG_PER_HP As Double = 6356

    Public Name As String = ""
    Public LocationCity As Integer = 0
    Public FanSystemType As FanSystemTypes = FanSystemTypes.CENTRIFUGAL
    ''' <summary>
    ''' LoadFromDB raises a stored value below 1 to 1.
    ''' </summary>
    Public NumFans As Integer = 1
    ''' <summary>
    ''' When False, FanKW corrects shaft power using InletAirTemp in degrees F.
    ''' </summary>
    Public AmbientAirTemp As Boolean = True
    Public InletAirTemp As Double = 0
    ''' <summary>
    ''' In CalculateResults this raises ABORT_EXHAUST when any in-use fan has no static pressure.
    ''' </summary>
    Public Exhaust As Boolean = False
    ''' <summary>
    ''' System-level values that are loaded and saved here; FanKW uses each fan's own
    ''' TotalStaticPressure instead.
    ''' </summary>
    Public DesignMaxFlow As Double = 0
    Public TotalStaticPressure As Double = 0
    Public HourInputType As HourInputTypes = HourInputTypes.YEARLY
    Public DataType As DataTypes = DataTypes.FLOW
    Public NumOperatingModes As Integer = 1

    Private _ExistingFans(MAX_FANS - 1) As FanProperties
    Private _ProposedFans(MAX_FANS - 1) As FanProperties
    Private _FanReplacementType(MAX_FANS - 1) As FanProperties.FanReplacementTypes
    Private _OperatingModes(MAX_MODES - 1) As OperatingMode
    ''' <summary>
    ''' Operating days for each of the 12 months, read by ModeHours when hours are entered daily.
    ''' </summary>
    Private _OperatingDaysPerMonth(11) As Integer
    Private _ReportMessages As String = ""
    Private _DebugMessages As String = ""

    ''' <summary>
    ''' Reset at the start of CalculateResults and raised during it, for missing exhaust pressures,
    ''' a power goal seek beyond rated flow, and a motor loaded past its service factor.
    ''' </summary>
    Public ABORT_EXHAUST As Boolean
    Public ABORT_GOALSEEK As Boolean
    Public ABORT_VSD As Boolean
    ''' <summary>
    ''' Because the field is NonSerialized, a deserialized copy holds its default value until
    ''' CalculateResults builds a new one.
    ''' </summary>
    <NonSerialized()> Public Results As CalcResults.CALC_RESULTS

    Public Sub New()
        Dim i As Integer
        For i = 0 To MAX_FANS - 1
            _ExistingFans(i) = New FanProperties
            _ProposedFans(i) = New FanProperties
            _FanReplacementType(i) = FanProperties.FanReplacementTypes.NO_CHANGE
        Next
        For i = 0 To MAX_MODES - 1
            _OperatingModes(i) = New OperatingMode
        Next
        Results = New CalcResults.CALC_RESULTS
    End Sub

    Public Property ExistingFans(ByVal idx As Integer) As FanProperties
        Get
            Return _ExistingFans(idx)
        End Get
        Set(ByVal Value As FanProperties)
            _ExistingFans(idx) = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter replaces the whole object; FanSystem4 uses it to put a clone of the existing fan
    ''' in place.
    ''' </summary>
    Public Property ProposedFans(ByVal idx As Integer) As FanProperties
        Get
            Return _ProposedFans(idx)
        End Get
        Set(ByVal Value As FanProperties)
            _ProposedFans(idx) = Value
        End Set
    End Property

    Public Property FanReplacementType(ByVal idx As Integer) As FanProperties.FanReplacementTypes
        Get
            Return _FanReplacementType(idx)
        End Get
        Set(ByVal Value As FanProperties.FanReplacementTypes)
            _FanReplacementType(idx) = Value
        End Set
    End Property

    Public Property OperatingModes(ByVal idx As Integer) As OperatingMode
        Get
            Return _OperatingModes(idx)
        End Get
        Set(ByVal Value As OperatingMode)
            _OperatingModes(idx) = Value
        End Set
    End Property

    Public Property OperatingDaysPerMonth(ByVal idx As Integer) As Integer
        Get
            Return _OperatingDaysPerMonth(idx)
        End Get
        Set(ByVal Value As Integer)
            _OperatingDaysPerMonth(idx) = Value
        End Set
    End Property

    ''' <summary>
    ''' Assigning appends a "- " line, as PumpSystemMeasure.ReportMessages does.
    ''' </summary>
    Public Property ReportMessages() As String
        Get
            Return _ReportMessages
        End Get
        Set(ByVal Value As String)
            ' Assigning never replaces the text. Setting "A" and then "B" leaves "- A", a line
            ' break, and "- B". Since the setter cannot empty it, CalculateResults clears the
            ' private field directly.
            If _ReportMessages = "" Then
                _ReportMessages = "- " & Value
            Else
                _ReportMessages = _ReportMessages & vbCrLf & "- " & Value
            End If
        End Set
    End Property

    Public Property DebugMessages() As String
        Get
            Return _DebugMessages
        End Get
        Set(ByVal Value As String)
            ' Debug lines are joined with LF alone, unlike the CRLF used for report lines.
            If _DebugMessages = "" Then
                _DebugMessages = Value
            Else
                _DebugMessages = _DebugMessages & vbLf & Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Best-efficiency static efficiency (percent) of the fan's type, from FanSystemFanTypes.
    ''' </summary>
    Public Function GetFanEfficiencyBEP(ByVal fan As FanProperties) As Double
        Dim cmd As New ADODB.Command
        Dim rs As ADODB.Recordset
        cmd.ActiveConnection = GlobalVars.WorkingDatabase
        cmd.CommandText = "SELECT Efficiency FROM FanSystemFanTypes WHERE ID=?"
        cmd.Parameters.Append(cmd.CreateParameter("ID", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 0, CInt(fan.FanType)))
        rs = cmd.Execute()
        ' With no matching fan type row the function returns 0.
        If Not rs.EOF Then GetFanEfficiencyBEP = Utils.SafeCDbl(rs.Fields(0))
        rs.Close()
    End Function

    ''' <summary>
    ''' With flow data, every mode's flow must be above zero and within what the existing and the
    ''' proposed fans can deliver together. Returns one line per fault, or "".
    ''' </summary>
    Public Function IsValidFanOperatingFlow() As String
        Dim sOut As String = ""
        Dim i As Integer
        Dim dFlow As Double
        ' Power data carry no flow to test, so the check passes.
        If DataType <> DataTypes.FLOW Then Return ""
        For i = 0 To NumOperatingModes - 1
            dFlow = _OperatingModes(i).AvgOperatingData
            ' The tests run in order, and the first one that fails is the only message for that
            ' mode. For example, 12,000 against existing fans rated 10,000 in total reports the
            ' existing-fan limit even if the proposed fans also fall short.
            If dFlow <= 0 Then
                sOut = sOut & IIf(sOut = "", "", vbCrLf) & "Operating mode '" & _OperatingModes(i).Description & "' has no flow."
            ElseIf dFlow > TotalFlow(_ExistingFans) Then
                sOut = sOut & IIf(sOut = "", "", vbCrLf) & "Operating mode '" & _OperatingModes(i).Description & "' exceeds the existing fans' flow."
            ElseIf dFlow > TotalFlow(_ProposedFans) Then
                sOut = sOut & IIf(sOut = "", "", vbCrLf) & "Operating mode '" & _OperatingModes(i).Description & "' exceeds the proposed fans' flow."
            End If
        Next
        Return sOut
    End Function

    ''' <summary>
    ''' Sums the rated flow of the first NumFans entries; slots past NumFans do not count.
    ''' </summary>
    Private Function TotalFlow(ByVal fans() As FanProperties) As Double
        Dim i As Integer
        For i = 0 To NumFans - 1
            TotalFlow = TotalFlow + fans(i).Flow
        Next
    End Function

    ''' <summary>
    ''' Input kW of one fan carrying its share (by rated flow) of the system flow. Shaft power at
    ''' rated point is cfm * in.w.g. / (6356 * efficiency); the control curve scales it with the
    ''' flow fraction r: on/off r, outlet dampers 0.37 + 0.97r - 0.34r², inlet vanes
    ''' 0.35 + 0.31r + 0.34r², speed drive r³. Motor part-load and drive efficiency follow.
    ''' </summary>
    Private Function FanKW(ByVal fan As FanProperties, ByVal dShare As Double, ByVal dSysFlow As Double, ByVal bReport As Boolean) As Double
        Dim r, dFrac, dBhp, dLoad, dMotorEff, dDriveEff As Double
        ' A fan with no rated flow or no efficiency draws nothing, which also keeps the divisions
        ' below away from zero.
        If fan.Flow <= 0 Or fan.Efficiency <= 0 Then Return 0
        ' r is the fan's flow fraction. With fans rated 6,000 and 4,000 cfm (shares 0.6 and 0.4)
        ' and a system flow of 8,000 cfm, r = 8,000 * 0.6 / 6,000 = 0.8, and the same for the
        ' second fan.
        r = dSysFlow * dShare / fan.Flow
        Select Case fan.ControlType
            Case FanProperties.ControlTypes.CENTRIFUGAL_OUTLET_DAMPERS, FanProperties.ControlTypes.AXIAL_OUTLET_DAMPERS
                ' At r = 0.8 this gives 0.37 + 0.776 - 0.2176 = 0.928 of rated power.
                dFrac = 0.37 + 0.97 * r - 0.34 * r ^ 2
            Case FanProperties.ControlTypes.CENTRIFUGAL_INLET_VANES
                ' At r = 0.8: 0.35 + 0.248 + 0.2176 = 0.816.
                dFrac = 0.35 + 0.31 * r + 0.34 * r ^ 2
            Case FanProperties.ControlTypes.CENTRIFUGAL_VARIABLE_SPEED_DRIVE, FanProperties.ControlTypes.AXIAL_VARIABLE_SPEED_DRIVE
                ' At r = 0.8 this gives 0.512, so a speed drive draws about half of rated power
                ' where outlet dampers keep about 93%.
                dFrac = r ^ 3
            Case Else
                ' On/off and any other control type are treated as linear in flow.
                dFrac = r
        End Select
        ' Efficiency is a percent. A 10,000 cfm fan at 2 in. w.g. and 65% needs 20,000 / (6356 *
        ' 0.65) = 4.84 bhp at rated flow, before dFrac scales it.
        dBhp = fan.Flow * fan.TotalStaticPressure / (CFM_INWG_PER_HP * fan.Efficiency / 100) * dFrac
        ' Air at the inlet temperature is lighter than standard air at 70 F.
        If Not AmbientAirTemp And InletAirTemp > -460 Then dBhp = dBhp * 530 / (460 + InletAirTemp)
        If fan.DriveMotor.Size > 0 Then
            ' Load is shaft power over the motor's rated size: 4.84 bhp on a 5 hp motor is 0.968.
            ' An overload is flagged and reported only when bReport is set, so the search in
            ' FlowFromPower adds no messages.
            dLoad = dBhp / fan.DriveMotor.Size
            If bReport And fan.DriveMotor.ServiceFactor > 0 And dLoad > fan.DriveMotor.ServiceFactor Then
                ABORT_VSD = True
                ReportMessages = "Fan '" & fan.FanID & "' motor load of " & Format(dLoad * 100, "0") & "% exceeds its service factor"
            End If
            dMotorEff = fan.DriveMotor.PartLoad(dLoad)
        End If
        ' With no motor size, or a part-load value of zero or less, the motor is taken as
        ' lossless.
        If dMotorEff <= 0 Then dMotorEff = 1
        Select Case fan.DriveType
            Case FanProperties.DriveTypes.STD_V_BELT_DRIVE : dDriveEff = 0.95
            Case FanProperties.DriveTypes.RUBBER_CHAIN : dDriveEff = 0.98
            Case Else : dDriveEff = 1
        End Select
        DebugMessages = "FanKW - Fan " & fan.FanID & " r=" & r & " bhp=" & dBhp & " motor eff=" & dMotorEff
        ' Example: 4.84 bhp with a motor efficiency of 0.9 and a V-belt gives 4.84 * 0.7457 / (0.9
        ' * 0.95) = 4.22 kW.
        FanKW = dBhp * KW_PER_BHP / (dMotorEff * dDriveEff)
    End Function

    Private Function SystemKW(ByVal fans() As FanProperties, ByVal dSysFlow As Double, ByVal bReport As Boolean) As Double
        Dim i As Integer
        Dim dTotal As Double = TotalFlow(fans)
        ' Fans with no rated flow give no power, which also prevents a division by zero in the
        ' shares.
        If dTotal <= 0 Then Return 0
        For i = 0 To NumFans - 1
            ' Each fan takes system flow in proportion to its rated flow, so every fan runs at the
            ' same fraction r, equal to dSysFlow over the total rated flow.
            SystemKW = SystemKW + FanKW(fans(i), fans(i).Flow / dTotal, dSysFlow, bReport)
        Next
    End Function

    ''' <summary>
    ''' Flow that makes the existing system draw the measured kW, found by halving the interval
    ''' between no flow and the existing fans' rated flow. Sets ABORT_GOALSEEK when the measured
    ''' kW is beyond what the fans draw at rated flow.
    ''' </summary>
    Private Function FlowFromPower(ByVal dKW As Double) As Double
        Dim dLo As Double = 0
        Dim dHi As Double = TotalFlow(_ExistingFans)
        Dim i As Integer
        ' There is a 0.1% tolerance: a rated draw of 9.995 kW still searches for a measured 10 kW.
        ' Below the tolerance the rated flow is returned with ABORT_GOALSEEK set.
        If SystemKW(_ExistingFans, dHi, False) < dKW * 0.999 Then
            ABORT_GOALSEEK = True
            Return dHi
        End If
        ' Fifty halvings shrink the interval to the rated flow divided by 2^50. The search relies
        ' on SystemKW rising with flow.
        For i = 1 To 50
            If SystemKW(_ExistingFans, (dLo + dHi) / 2, False) < dKW Then
                dLo = (dLo + dHi) / 2
            Else
                dHi = (dLo + dHi) / 2
            End If
        Next
        Return (dLo + dHi) / 2
    End Function

    ''' <summary>
    ''' Daily input multiplies each month's Profile value by that month's operating days: 8 with 22
    ''' days in every month gives 8 * 22 * 12 = 2,112 hours. Yearly input uses HoursPerYear
    ''' directly.
    ''' </summary>
    Private Function ModeHours(ByVal mode As OperatingMode) As Double
        Dim m As Integer
        If HourInputType = HourInputTypes.DAILY Then
            For m = 0 To 11
                ModeHours = ModeHours + mode.Profile(m) * _OperatingDaysPerMonth(m)
            Next
        Else
            ModeHours = mode.HoursPerYear
        End If
    End Function

    ''' <summary>
    ''' Fills Results: kW is the largest on-peak mode demand, kWh the sum of mode kW times mode
    ''' hours, HourMod the total hours. Savings are baseline less proposed.
    ''' </summary>
    Public Sub CalculateResults()
        Dim i As Integer
        Dim dFlow, dHours, dBaseKW, dPropKW As Double
        ' Every flag and message is reset and Results is replaced, so repeated calls give the same
        ' output instead of adding up.
        ABORT_EXHAUST = False
        ABORT_GOALSEEK = False
        ABORT_VSD = False
        _ReportMessages = ""
        _DebugMessages = ""
        Results = New CalcResults.CALC_RESULTS

        ' Missing pressures only set ABORT_EXHAUST; the calculation still runs.
        If Exhaust Then
            For i = 0 To NumFans - 1
                If _ExistingFans(i).TotalStaticPressure <= 0 Or _ProposedFans(i).TotalStaticPressure <= 0 Then ABORT_EXHAUST = True
            Next
        End If

        For i = 0 To NumOperatingModes - 1
            ' With power data the mode value is the existing kW and the flow is solved from it;
            ' with flow data the existing kW is computed from the flow. Either way, the proposed
            ' fans are run at that same flow.
            If DataType = DataTypes.POWER Then
                dBaseKW = _OperatingModes(i).AvgOperatingData
                dFlow = FlowFromPower(dBaseKW)
            Else
                dFlow = _OperatingModes(i).AvgOperatingData
                dBaseKW = SystemKW(_ExistingFans, dFlow, True)
            End If
            dPropKW = SystemKW(_ProposedFans, dFlow, True)
            dHours = ModeHours(_OperatingModes(i))
            DebugMessages = "Mode " & i & ": flow=" & dFlow & " base kW=" & dBaseKW & " prop kW=" & dPropKW & " hours=" & dHours
            ' Each mode keeps its own saved kW and kWh, baseline less proposed.
            _OperatingModes(i).KW = dBaseKW - dPropKW
            _OperatingModes(i).KWh = (dBaseKW - dPropKW) * dHours
            ' Demand counts on-peak modes only and takes the largest, so with no on-peak mode both
            ' kW stay 0. Example: an on-peak mode at 10 kW base and 6 kW proposed for 2,000 h,
            ' plus an off-peak mode at 8 and 5 kW for 3,000 h, gives kW of 10 and 6, kWh of 44,000
            ' and 27,000, and 5,000 hours.
            If _OperatingModes(i).IsOnPeak Then
                If dBaseKW > Results.dBaselineKW Then Results.dBaselineKW = dBaseKW
                If dPropKW > Results.dProposedKW Then Results.dProposedKW = dPropKW
            End If
            Results.dBaselineKWH = Results.dBaselineKWH + dBaseKW * dHours
            Results.dProposedKWH = Results.dProposedKWH + dPropKW * dHours
            ' Both hour totals get the same sum, since the proposed fans run the same modes.
            Results.dBaselineHourMod = Results.dBaselineHourMod + dHours
            Results.dProposedHourMod = Results.dProposedHourMod + dHours
        Next
    End Sub

    Public Sub SaveDebugMessages(ByVal sFile As String)
        ' CreateText overwrites any existing file at sFile.
        Dim textFile As System.IO.StreamWriter = System.IO.File.CreateText(sFile)
        textFile.WriteLine(DebugMessages)
        textFile.Close()
    End Sub

    ''' <summary>
    ''' Proposed fans with no stored row start as copies of the existing ones.
    ''' </summary>
    Public Sub LoadFromDB(ByVal ID As Integer, ByRef Conn As ADODB.Connection)
        Dim cmd As New ADODB.Command
        Dim rs As ADODB.Recordset
        Dim i As Integer
        cmd.ActiveConnection = Conn
        cmd.CommandText = "SELECT * FROM FanSystemMeasure WHERE ID=?"
        cmd.Parameters.Append(cmd.CreateParameter("ID", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 0, ID))
        rs = cmd.Execute()
        ' A missing row leaves every field at its current value, which for a new object means the
        ' defaults.
        If rs.EOF Then
            rs.Close()
            Return
        End If
        Name = Utils.SafeCStr(rs.Fields("SystemName"))
        LocationCity = Utils.SafeCInt(rs.Fields("LocationCity"))
        FanSystemType = Utils.SafeCInt(rs.Fields("FanSystemType"))
        NumFans = Utils.SafeCInt(rs.Fields("NumFans"))
        AmbientAirTemp = (Utils.SafeCInt(rs.Fields("AmbientAirTemp")) <> 0)
        InletAirTemp = Utils.SafeCDbl(rs.Fields("InletAirTemp"))
        Exhaust = (Utils.SafeCInt(rs.Fields("Exhaust")) <> 0)
        DesignMaxFlow = Utils.SafeCDbl(rs.Fields("DesignMaxFlow"))
        TotalStaticPressure = Utils.SafeCDbl(rs.Fields("TotalStaticPressure"))
        HourInputType = Utils.SafeCInt(rs.Fields("HourInputType"))
        DataType = Utils.SafeCInt(rs.Fields("DataType"))
        NumOperatingModes = Utils.SafeCInt(rs.Fields("NumOperatingModes"))
        _ReportMessages = Utils.SafeCStr(rs.Fields("ReportMessages"))
        For i = 0 To MAX_FANS - 1
            _FanReplacementType(i) = Utils.SafeCInt(rs.Fields("ReplacementType" & i))
            ' A stored 0 becomes NO_CHANGE; below, HourInputType and DataType fall back to YEARLY
            ' and FLOW in the same way.
            If _FanReplacementType(i) = 0 Then _FanReplacementType(i) = FanProperties.FanReplacementTypes.NO_CHANGE
        Next
        For i = 0 To 11
            _OperatingDaysPerMonth(i) = Utils.SafeCInt(rs.Fields("OperDays_" & i))
        Next
        rs.Close()
        ' These fix-ups run before the fan loop, so a stored NumFans of 0 still loads fan 1.
        If NumFans < 1 Then NumFans = 1
        If HourInputType = 0 Then HourInputType = HourInputTypes.YEARLY
        If DataType = 0 Then DataType = DataTypes.FLOW

        For i = 0 To NumFans - 1
            ' Fan rows are numbered from 1 with a flag for existing or proposed, while mode rows
            ' are numbered from 0.
            _ExistingFans(i).LoadFromDB(ID, i + 1, True, Conn)
            ' The return value tells whether a proposed row was found; without one the proposed
            ' fan becomes a clone of the existing fan just loaded, so the existing fan must load
            ' first.
            If Not _ProposedFans(i).LoadFromDB(ID, i + 1, False, Conn) Then
                _ProposedFans(i) = CType(_ExistingFans(i).Clone, FanProperties)
            End If
        Next
        For i = 0 To NumOperatingModes - 1
            _OperatingModes(i).LoadFromDB(ID, i, Conn)
        Next
    End Sub

    Public Sub SaveToDB(ByVal ID As Integer, ByRef Conn As ADODB.Connection)
        Dim cmd As New ADODB.Command
        Dim rs As New ADODB.Recordset
        Dim i As Integer
        cmd.ActiveConnection = Conn
        cmd.CommandText = "SELECT * FROM FanSystemMeasure WHERE ID=?"
        cmd.Parameters.Append(cmd.CreateParameter("ID", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 0, ID))
        ' A dynamic, pessimistically locked cursor lets the row be updated in place, or added with
        ' AddNew when the ID has no row yet.
        rs.Open(cmd, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
        If rs.EOF Then
            rs.AddNew()
            rs.Fields("ID").Value = ID
        End If
        rs.Fields("SystemName").Value = Name
        rs.Fields("LocationCity").Value = LocationCity
        rs.Fields("FanSystemType").Value = FanSystemType
        rs.Fields("NumFans").Value = NumFans
        rs.Fields("AmbientAirTemp").Value = AmbientAirTemp
        rs.Fields("InletAirTemp").Value = InletAirTemp
        rs.Fields("Exhaust").Value = Exhaust
        rs.Fields("DesignMaxFlow").Value = DesignMaxFlow
        rs.Fields("TotalStaticPressure").Value = TotalStaticPressure
        rs.Fields("HourInputType").Value = HourInputType
        rs.Fields("DataType").Value = DataType
        rs.Fields("NumOperatingModes").Value = NumOperatingModes
        rs.Fields("ReportMessages").Value = _ReportMessages
        ' Replacement types for all MAX_FANS slots are written, whatever NumFans is.
        For i = 0 To MAX_FANS - 1
            rs.Fields("ReplacementType" & i).Value = _FanReplacementType(i)
        Next
        For i = 0 To 11
            rs.Fields("OperDays_" & i).Value = _OperatingDaysPerMonth(i)
        Next
        rs.Update()
        rs.Close()

        For i = 0 To NumFans - 1
            _ExistingFans(i).SaveToDB(ID, i + 1, True, Conn)
            _ProposedFans(i).SaveToDB(ID, i + 1, False, Conn)
        Next
        cmd = New ADODB.Command
        cmd.ActiveConnection = Conn
        ' The modes are deleted and then rewritten, so lowering NumOperatingModes leaves no old
        ' mode rows behind.
        cmd.CommandText = "DELETE FROM FanSystemOperatingMode WHERE ID=?"
        cmd.Parameters.Append(cmd.CreateParameter("ID", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 0, ID))
        cmd.Execute()
        For i = 0 To NumOperatingModes - 1
            _OperatingModes(i).SaveToDB(ID, i, Conn)
        Next
    End Sub
End Class
