Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ADODB

<Serializable()> Public Class PumpSystemMeasure
#Region "Private Member variables"
    Private m_Site As PumpSystemSite    'Main site data for the pump measure
    Private m_WeatherZone As Short      'Weather zone
    ''' <summary>
    ''' The pump and replacement arrays hold indices 0 and 1, one per pump.
    ''' </summary>
    Private m_BaselinePumps(1) As PumpSystem    'Baseline pump system
    Private m_HasReplacement As Boolean         'true if the measure includes a replacement
    Private m_HasVSD As Boolean                 'true if the measure includes a VSD
    Private m_Units As OperatingUnits           'Operating units (daily power or yearly hours)
    ''' <summary>
    ''' Unlike the baseline pumps, InitializeFields does not create the proposed slots. They stay
    ''' Nothing until assigned or until LoadFromDB finds a matching row, and they must be set before
    ''' CalcSavings reads them.
    ''' </summary>
    Private m_ProposedPumps(1) As PumpSystem    'Proposed pump system - system can be replaced or VSD installed
    Private m_ReplacementInfo(1) As PumpSystemReplacement   'Data for the replacement case if it exists
    Private m_VSDInfo As PumpSystemVSD          'Data for the VSD case if it exists
    Private m_ReportMessages As String          'String of error or warning messages to display to user
    Private m_NumOperModes As Integer           'Number of operating modes for analysis
    ''' <summary>
    ''' There are nine slots, indices 0–8. NumOperModes must not exceed 9.
    ''' </summary>
    Private m_OperModes(8) As PumpSystemOperMode    'Operating modes

    ''' <summary>
    ''' There are thirteen slots, but only indices 0–11 are loaded and saved.
    ''' </summary>
    Private m_OperDaysPerMonth(12) As Integer   'Demand days per month
    'Public vars
    Private m_DebugMessages As String           'Variable to store debug info for testing
    ''' <summary>
    ''' This flag is reset at the start of CalcSavings and set by OnOffFlow or
    ''' VariableSpeedDriveFlow when the goal seek status is not "OK". Once set, it stays set for the
    ''' rest of the run, so every later OnOffControlHours, OnOffControlHoursMode and per-mode VSD
    ''' call returns 0.
    ''' </summary>
    Public ABORT_GOALSEEK As Boolean            'flag to abort In the event that GoalSeek can't find backward flow
    ''' <summary>
    ''' This flag is set when a motor load exceeds its service factor or a VSD speed falls below its
    ''' minimum. It is reset only in CalcSavings, and the calculations continue after setting it.
    ''' </summary>
    Public ABORT_VSD As Boolean                 'flag to abort due To an error condition in the VSD calculation
    'Savings results
    <NonSerialized()> Public Results As CalcResults.CALC_RESULTS

#End Region

#Region " Constructor "
    Public Sub New()
        Call InitializeFields()
    End Sub

    ''' <summary>
    ''' Only the fields listed here are reset. HasVSD, HasReplacement, NumOperModes, the proposed
    ''' pumps and OperDaysPerMonth keep their values, and LoadFromDB sets most of them itself
    ''' afterwards.
    ''' </summary>
    Private Sub InitializeFields()
        'This procedure is called by New and LoadFromDB to reset the module to a default state

        'Default values
        m_Site = New PumpSystemSite
        m_Units = OperatingUnits.YEARLY
        'Initialize baseline pumps
        Dim iOperMode As Integer
        For iOperMode = 0 To 1
            m_BaselinePumps(iOperMode) = New PumpSystem
            m_ReplacementInfo(iOperMode) = New PumpSystemReplacement
        Next
        m_VSDInfo = New PumpSystemVSD
        Results = New CalcResults.CALC_RESULTS
        m_ReportMessages = ""

        'Initialize operating modes
        For iOperMode = 0 To 8
            m_OperModes(iOperMode) = New PumpSystemOperMode
        Next iOperMode

    End Sub

#End Region

#Region " Class Properties "
    '******************************
    ' Properties

    '*************** m_Site Accessors ***************
    Public Property Site() As PumpSystemSite
        Get
            'Main site data for the pump measure
            Site = m_Site
        End Get
        Set(ByVal Value As PumpSystemSite)
            m_Site = Value
        End Set
    End Property

    '************** m_WeatherZone Accessor ************
    Public Property WeatherZone() As Short
        Get
            'Weather zone
            WeatherZone = m_WeatherZone
        End Get
        Set(ByVal value As Short)
            m_WeatherZone = value
        End Set
    End Property

    '*************** m_BaselinePumps Accessor ***************
    Default Public Property BaselinePumps(ByVal Idx As Integer) As PumpSystem
        Get
            BaselinePumps = m_BaselinePumps(Idx)
        End Get
        Set(ByVal Value As PumpSystem)
            m_BaselinePumps(Idx) = Value
        End Set
    End Property
    Public ReadOnly Property ExistingPumps(ByVal Idx As Integer) As PumpSystem
        Get
            ExistingPumps = m_BaselinePumps(Idx)
        End Get
    End Property

    '*************** m_HasReplacement Accessors ***************
    Public Event HasReplacementChanged As EventHandler  'This event is raised when the m_HasReplacement variable is set.
    ''' <summary>
    ''' This and the other event-raising setters fire on every assignment, even when the value is
    ''' unchanged.
    ''' </summary>
    Public Property HasReplacement() As Boolean
        Get
            HasReplacement = m_HasReplacement
        End Get
        Set(ByVal Value As Boolean)
            m_HasReplacement = Value
            RaiseEvent HasReplacementChanged(Me, New System.EventArgs)
        End Set
    End Property

    '*************** m_ReplacementInfo Accessors ***************
    Public Event ReplacementInfoChanged As EventHandler  'This event is raised when the m_ReplacementInfo variable is set.
    Public Property ReplacementInfo(ByVal idx As Integer) As PumpSystemReplacement
        Get
            ReplacementInfo = m_ReplacementInfo(idx)
        End Get
        Set(ByVal Value As PumpSystemReplacement)
            m_ReplacementInfo(idx) = Value
            RaiseEvent ReplacementInfoChanged(Me, New System.EventArgs)
        End Set
    End Property

    '*************** m_HasVSD Accessors ***************
    Public Event HasVSDChanged As EventHandler  'This event is raised when the m_HasVSD variable is set.
    Public Property HasVSD() As Boolean
        Get
            HasVSD = m_HasVSD
        End Get
        Set(ByVal Value As Boolean)
            m_HasVSD = Value
            RaiseEvent HasVSDChanged(Me, New System.EventArgs)
        End Set
    End Property

    '*************** m_VSDInfo Accessors ***************
    Public Event VSDInfoChanged As EventHandler  'This event is raised when the m_VSDInfo variable is set.
    Public Property VSDInfo() As PumpSystemVSD
        Get
            'Data for the VSD case if it exists
            VSDInfo = m_VSDInfo
        End Get
        Set(ByVal Value As PumpSystemVSD)
            m_VSDInfo = Value
            RaiseEvent VSDInfoChanged(Me, New System.EventArgs)
        End Set
    End Property

    '*************** m_Units Accessors ***************
    Public Event UnitsChanged As EventHandler  'This event is raised when the m_Units variable is set.

    ''' <summary>
    ''' These values are stored in the OperatingUnits column, so renumbering them changes the
    ''' meaning of saved measures.
    ''' </summary>
    Public Enum OperatingUnits
        DAILY = 0
        YEARLY = 1
    End Enum

    Public Property Units() As OperatingUnits
        Get
            'Operating units (daily power or yearly hours)
            Units = m_Units
        End Get
        Set(ByVal Value As OperatingUnits)
            m_Units = Value
            RaiseEvent UnitsChanged(Me, New System.EventArgs)
        End Set
    End Property


    Public Property ProposedPumps(ByVal Idx As Integer) As PumpSystem
        Get
            'Proposed pump system - system can be replaced or VSD installed
            ProposedPumps = m_ProposedPumps(Idx)
        End Get
        Set(ByVal Value As PumpSystem)
            m_ProposedPumps(Idx) = Value
        End Set
    End Property


    '*************** m_ReportMessages Accessor ***************
    Public Event ReportMessagesChanged As EventHandler  'This event is raised when a report message is added.

    ''' <summary>
    ''' Assigning appends rather than replaces. Each value is added as a "- " bullet, joined by
    ''' CRLF, so setting "A" then "B" gives "- A" and "- B" on two lines. Assigning "" still appends
    ''' "- ". Clearing is done through m_ReportMessages directly.
    ''' </summary>
    Public Property ReportMessages() As String
        Get
            ReportMessages = m_ReportMessages
        End Get
        Set(ByVal Value As String)
            If m_ReportMessages = "" Then
                m_ReportMessages = "- " & Value
            Else
                m_ReportMessages = m_ReportMessages & vbCrLf & "- " & Value
            End If
            RaiseEvent ReportMessagesChanged(Me, New System.EventArgs)
        End Set
    End Property

    '*************** m_NumOperModes Accessor ***************
    Public Event NumOperModesChanged As EventHandler  'This event is raised when the m_NumOperModes variable is set.

    Public Property NumOperModes() As Integer
        Get
            'Number of operating modes for analysis
            NumOperModes = m_NumOperModes
        End Get
        Set(ByVal Value As Integer)
            ' This only sets the count of modes processed. The fixed nine-slot array is not
            ' resized.
            m_NumOperModes = Value
            RaiseEvent NumOperModesChanged(Me, New System.EventArgs)
        End Set
    End Property

    '*************** m_OperModes Accessor ***************
    Public Property OperModes(ByVal idx As Integer) As PumpSystemOperMode
        Get
            OperModes = m_OperModes(idx)
        End Get
        Set(ByVal Value As PumpSystemOperMode)
            m_OperModes(idx) = Value
        End Set
    End Property

    '*************** Demand days per month Accessor ***************
    Public Event OperDaysPerMonthChanged As EventHandler  'This event is raised when the m_OperDaysPerMonth variable is set.

    Public Property OperDaysPerMonth(ByVal idx As Integer) As Integer
        Get
            OperDaysPerMonth = m_OperDaysPerMonth(idx)
        End Get
        Set(ByVal Value As Integer)
            m_OperDaysPerMonth(idx) = Value
            RaiseEvent OperDaysPerMonthChanged(Me, New System.EventArgs)
        End Set
    End Property

    '*************** m_DebugMessages Accessors ***************
    Public Event DebugMessagesChanged As EventHandler  'This event is raised when a debug message is added.
    ''' <summary>
    ''' Assigning appends, with LF separators and no prefix. CalcSavings clears it through the
    ''' field.
    ''' </summary>
    Public Property DebugMessages() As String
        Get
            DebugMessages = m_DebugMessages
        End Get
        Set(ByVal Value As String)
            'cause a delimited list of debug messages to be saved
            If m_DebugMessages = "" Then
                m_DebugMessages = Value
            Else
                m_DebugMessages = m_DebugMessages & vbLf & Value
            End If
            RaiseEvent DebugMessagesChanged(Me, New System.EventArgs)
        End Set
    End Property
#End Region

    '---------------------------------------------------------------------------------------------------
    'Helper functions
    '---------------------------------------------------------------------------------------------------
    Public Function PumpSpecificSpeed(ByVal pump As PumpSystem) As Double
        'This function makes the call to Pump.PumpSpecificSpeed to return the pump specific speed
        PumpSpecificSpeed = pump.PumpSpecificSpeed
    End Function


    ''' <summary>
    ''' Returns ten values. Indices 0–4 are the normalized head polynomial for flow^0..4, and
    ''' indices 5–8 are the normalized efficiency polynomial for flow^1..4 with no constant term.
    ''' Index 9 is the system curve coefficient k in head = k·Q² + static, taken from the Site, not
    ''' the pump. Example: TDH 100 ft, static 40 ft and flow 200 gpm give k = 60 / 40000 = 0.0015. A
    ''' Site.Flow of 0 makes k infinite or NaN.
    ''' </summary>
    Public Function GetCoefficients(ByVal specificSpeed As Double) As Double()
        Dim coefficients(9) As Double
        ' The centrifugal band is open at both ends. Any value at or below 500, or from 5000 up to
        ' 9999.x, falls into the Francis branch. At normalized flow 1 the centrifugal head sum is
        ' about 0.998 and the efficiency sum about 0.996, so the curves return close to rated head
        ' and efficiency.
        If specificSpeed > 500 And specificSpeed < 5000 Then
            'Centrifugal Pump
            coefficients(0) = 1.1895
            coefficients(1) = 0.0408
            coefficients(2) = -0.5579
            coefficients(3) = 0.8952
            coefficients(4) = -0.5697
            coefficients(5) = 1.9361
            coefficients(6) = -1.9983
            coefficients(7) = 2.2237
            coefficients(8) = -1.1656
        ElseIf specificSpeed < 10000 Then
            'Francis Pump
            coefficients(0) = 1.5991
            coefficients(1) = -0.8698
            coefficients(2) = 1.0644
            coefficients(3) = -0.7872
            coefficients(4) = 0.0#
            coefficients(5) = 1.6925
            coefficients(6) = -0.7069
            coefficients(7) = 0.3893
            coefficients(8) = -0.3785
        ElseIf specificSpeed >= 10000 Then
            'Propeller Pump
            coefficients(0) = 3.0785
            coefficients(1) = -2.974
            coefficients(2) = -0.5524
            coefficients(3) = 3.3015
            coefficients(4) = -1.8603
            coefficients(5) = 1.0438
            coefficients(6) = 1.2222
            coefficients(7) = -1.3156
            coefficients(8) = 0.0#
        Else
            ' This branch is reached only when specificSpeed is NaN, since every other value is
            ' either below or at least 10000. Coefficients 0–8 then stay zero.
            ReportMessages = "Unable to retrieve pump curve coefficients: Invalid specific speed"
        End If
        'System curve coefficient
        coefficients(9) = (Site.TotalDevelopedHead - Site.StaticHead) / Site.Flow ^ 2
        Return coefficients
    End Function

    '*************** VSDEfficiency Accessor ***************
    Public ReadOnly Property VSDEfficiency(ByVal speedFraction As Double) As Double
        Get
            'Returns the VSD efficiency for the given speed fraction
            Dim rs As ADODB.Recordset
            Dim ReturnValue As Double

            ReturnValue = 0.0#
            'Query for the record
            Dim strSQL As String
            strSQL = "SELECT * FROM PumpSystemVSDPerformance WHERE "
            ' This is a floor lookup: it takes the row with the largest SpeedFraction not above
            ' the argument, with no interpolation. Callers pass a percentage. For example, rows at
            ' 50, 75 and 100 with an argument of 80 return the 75 row. An argument below the
            ' smallest row returns 0.
            strSQL = strSQL & "SpeedFraction <= " & speedFraction & " Order by SpeedFraction DESC"
            rs = GlobalVars.WorkingDatabase.Execute(strSQL)
            If Not rs.EOF Then
                ReturnValue = Utils.SafeCDbl(rs.Fields("VSDEfficiency"))
                rs.MoveNext()
            End If
            rs.Close()
            VSDEfficiency = ReturnValue
        End Get
    End Property

    '*************** VSDNormalizedEfficiency Accessor ***************
    Public ReadOnly Property VSDNormalizedEfficiency(ByVal speedFraction As Double) As Double
        Get
            'Returns the normalized VSD efficiency for the given speed fraction
            Dim rs As ADODB.Recordset
            Dim ReturnValue As Double

            ReturnValue = 0.0#
            'Query for the record
            Dim strSQL As String
            strSQL = "SELECT * FROM PumpSystemVSDPerformance WHERE "
            strSQL = strSQL & "SpeedFraction <= " & speedFraction & " Order by SpeedFraction DESC"
            rs = GlobalVars.WorkingDatabase.Execute(strSQL)
            If Not rs.EOF Then
                ReturnValue = Utils.SafeCDbl(rs.Fields("NormalizedEfficiency"))
                rs.MoveNext()
            End If
            rs.Close()
            VSDNormalizedEfficiency = ReturnValue
        End Get
    End Property

    '---------------------------------------------------------------------------------------------------
    'Public subfunctions
    '---------------------------------------------------------------------------------------------------
    Public Sub CalcSavings()
        'This calls set values on Me.Results 
        Dim iBaseline As Integer
        'Initialize the CALC_RESULTS structure
        Results.dBaselineHourFL = 0.0#
        ' All results are zeroed first, because a control type that matches no case below writes
        ' nothing and would otherwise leave figures from an earlier run.
        Results.dBaselineHourMod = 0.0#
        Results.dBaselineKW = 0.0#
        Results.dBaselineKWH = 0.0#
        Results.dBaselineTherms = 0.0#
        Results.dProposedHourFL = 0.0#
        Results.dProposedHourMod = 0.0#
        Results.dProposedKW = 0.0#
        Results.dProposedKWH = 0.0#
        Results.dProposedTherms = 0.0#

        'Reset report and debug messages
        m_ReportMessages = ""
        m_DebugMessages = ""
        ' The abort flags are cleared here so a previous run's failure does not short-circuit this
        ' one.
        ABORT_GOALSEEK = False
        ABORT_VSD = False

        'Check for flow errors
        For iOperMode As Integer = 0 To NumOperModes - 1
            ' This checks only against the first baseline pump's flow, and it adds a warning only;
            ' the calculation still runs.
            If Me.OperModes(iOperMode).AvgFlowRate > Me.BaselinePumps(0).Flow Then
                ReportMessages = "Operating Mode '" & Me.OperModes(iOperMode).ModeName & "' exceeds pump design flow"
            End If
        Next

        'Calculate baseline and savings
        Dim ctrlBaseline, ctrlProposed As PumpSystem.ControlTypes
        ' Each pump's calculation assigns the Results fields rather than adding to them. With two
        ' pumps, Results carries the figures of the pump at index 1. NumPumps must not exceed 2
        ' because the pump arrays hold indices 0 and 1.
        For iBaseline = 0 To Site.NumPumps - 1
            Select Case m_Site.PumpSystemType
                Case PumpSystemSite.PumpingSystemTypes.POSITIVE_DISPLACEMENT
                    'The baseline and proposed positive displacement pumps
                    Call PositiveDisplacement(Me.BaselinePumps(iBaseline), True)
                    Call PositiveDisplacement(Me.ProposedPumps(iBaseline), False)
                Case Else
                    'Baseline demand calculation
                    ctrlBaseline = Me.BaselinePumps(iBaseline).ControlType
                    ' Baseline control types other than THROTTLING and ON_OFF, such as RECIRC,
                    ' compute nothing on this path and leave the baseline results at zero.
                    Select Case ctrlBaseline
                        Case PumpSystem.ControlTypes.THROTTLING
                            Call ThrottlingControlKW(Me.BaselinePumps(iBaseline), True)
                        Case PumpSystem.ControlTypes.ON_OFF
                            Call OnOffControlKW(Me.BaselinePumps(iBaseline), True)
                    End Select
                    'Proposed demand calculation
                    ctrlProposed = Me.ProposedPumps(iBaseline).ControlType
                    ' A VSD overrides the proposed ControlType. Without a replacement, the
                    ' baseline pump's hardware is run through the VSD calculation with isBaseline
                    ' False, so it still writes the proposed results.
                    If Me.HasVSD Then
                        'The proposed is equipped with a variable speed drive
                        If Me.HasReplacement Then
                            Call VariableSpeedDriveKW(Me.ProposedPumps(iBaseline), False)
                        Else
                            Call VariableSpeedDriveKW(Me.BaselinePumps(iBaseline), False)
                        End If
                    Else
                        Select Case ctrlProposed
                            Case PumpSystem.ControlTypes.THROTTLING
                                Call ThrottlingControlKW(Me.ProposedPumps(iBaseline), False)
                            Case PumpSystem.ControlTypes.ON_OFF
                                Call OnOffControlKW(Me.ProposedPumps(iBaseline), False)
                        End Select
                    End If
            End Select
        Next


    End Sub
    '******************************************************************************************
    ' Function Name:        GetStartDate
    ' Function Purpose:     Returns a weather zone's demand profile start date
    ' Function Parameters:  iZone - weather zone index
    ' Function Returns:     demand profile start date
    '******************************************************************************************
    Public Function getStartDate(ByRef iZone As Integer) As Date
        ' The first space-separated token of the demand hours text gets "/2012" appended and is
        ' parsed by CDate under the current culture. If the result is not a valid date, CDate
        ' throws.
        Dim arrPieces() As String

        Dim DH As Object
        DH = DatabaseFuncs.GetDemandHours(CShort(iZone))
        arrPieces = DH.Split(" "c)
        getStartDate = CDate(arrPieces(0) & "/2012")
    End Function


    ''' <summary>
    ''' Positive-displacement demand and energy over all operating modes. The baseline uses
    ''' PositiveDisplacementKWBaseline and the proposed case uses PositiveDisplacementKWBin. Demand
    ''' is the on-peak hours-weighted average: two modes at 10 kW × 1000 h and 20 kW × 3000 h give
    ''' 70000 / 4000 = 17.5 kW. Output goes to Results, and the return value is always 0.
    ''' </summary>
    Public Function PositiveDisplacement(ByVal pump As PumpSystem, ByVal isBaseline As Boolean) As Double
        '***********************************************************************************
        ' SUBROUTINE:   PositiveDisplacement
        ' PURPOSE:      Determines the demand and energy of a positive displacement pump over all operating modes
        ' PARAMETERS    pump - the pump system, isBaseline - true for the baseline case

        Dim dHourFLPeak As Double         'On-peak full load hours
        Dim dHourModPeak As Double        'On-peak modulating hours
        Dim dHourFL As Double             'Total full load hours
        Dim dHourMod As Double            'Total modulating hours

        Dim dKWBin As Double              'Demand variables
        Dim dKWBinPeak As Double
        Dim dKWBinOffpeak As Double         'Off-peak demand of the bin
        Dim dKWPeak As Double
        Dim dKWAvgPeak As Double          'Average on-peak demand
        Dim dKWAvg As Double              'Average demand
        Dim dKWHr As Double               'Energy variables
        Dim dKWHrPeak As Double           'On-peak energy value for the hour
        Dim dKWHrOffpeak As Double        'Off-peak energy value for the hour

        Dim dHourModPeakDay As Double '(kW) Hours per Day  -  Modulating mode 
        Dim dHourFLPeakDay As Double
        Dim dHourOnPeakDay As Double
        Dim dKWAvgPeakDay As Double
        Dim dKWAvgPeakDayOn As Double
        Dim dKWAvgPeakDayOff As Double
        Dim dKWPeakYear As Double '(kW) Yearly Peak Demand - (Total Operating Hours Year) - Save the MAX for each category
        Dim dKWHrPeakDay As Double   '(kW-hr) Electric Energy  - MODULATING; for the summer and winter - For all pump options but replacement use summer. 
        Dim dKWHrPeakDayOn As Double
        Dim dKWHrPeakDayOff As Double
        Dim dKWHrPeakYear As Double '(kW-hr) Electric Energy Annual Total.   - Comparison for total annual. 

        Dim dKWHrTotal As Double          'Total energy for a case

        Dim dateStart As Date
        Dim iMonth1, iMonth2 As Integer
        Dim Profile_index As String
        Dim dMon1 As Double

        Dim dMon2 As Double
        Dim dFract As Double

        Dim iOperMode As Integer

        Dim kWon_base As Double
        Dim kWonAverage_base As Double
        Dim dTotalOperatingHours As Double
        Dim dTempKW As Double


        Profile_index = "PrimDates" & CStr(iProjectYear)
        'Calculate the demand profile start and determine the two demand months
        WeatherZone = CShort(DatabaseFuncs.LookupWeatherIDZone(Site.City) + 1)
        dateStart = getStartDate(WeatherZone)
        ' The subtracted 1 shifts the month numbers to 0–11 before they index Profile, as in the
        ' throttling, on/off and VSD routines.
        iMonth1 = DatePart("m", dateStart) - 1                  'Calculate the coincident profile position
        ' The second month is the month two days after the profile start, so it differs from the
        ' first only when the start falls in the last two days of a month. For example, a start of
        ' 7/30 gives month 7 and month 8.
        iMonth2 = DatePart("m", DateAdd("d", 2, dateStart)) - 1
        '****************************************************************************************************
        'MAIN CODE
        '****************************************************************************************************
        dHourModPeak = 0# : dKWAvg = 0# : dKWPeakYear = 0#
        dHourModPeakDay = 0# : dHourFLPeakDay = 0# : dHourOnPeakDay = 0# : dKWAvgPeakDay = 0# : dKWAvgPeakDayOn = 0# : dKWAvgPeakDayOff = 0#
        dKWBinPeak = 0# : dKWHrPeak = 0# : dKWHrOffpeak = 0# : dKWHrPeakDay = 0# : dKWHrPeakDayOn = 0# : dKWHrPeakDayOff = 0# : dKWHrPeakYear = 0#

        'Initialize debug Messages
        DebugMessages = "***************** Positive Displacement " & IIf(isBaseline = True, "Baseline", "Proposed") & " *****************"

        If isBaseline Then
            For iOperMode = 0 To NumOperModes - 1                       'Loop through each operating mode
                'Get kW for baseline or bin
                kWon_base = PositiveDisplacementKWBaseline(pump, OperModes(iOperMode))      'Calculate the maximum kW
                ' This is recomputed on every pass. The value after the last mode is the one
                ' stored.
                dTotalOperatingHours = TotalOperatingHours()        'Get total operating hours
                'CALCULATE THE PEAK VALUES
                If OperModes(iOperMode).IsOnPeak Then
                    If m_Units = OperatingUnits.DAILY Then      'Since we are on-peak for this operating mode
                        ' In DAILY units a mode counts toward peak only when its first-month
                        ' profile value is at least 1. Its two monthly values are then averaged.
                        ' Example: 8 and 10 add 9 hours, and kW × 9 to the energy.
                        If OperModes(iOperMode).Profile(iMonth1) >= 1 Then
                            dMon1 = OperModes(iOperMode).Profile(iMonth1)
                            dMon2 = OperModes(iOperMode).Profile(iMonth2)

                            dKWHrPeakDayOn = kWon_base * OperModes(iOperMode).Profile(iMonth1)
                            dKWHrPeakDayOff = kWon_base * OperModes(iOperMode).Profile(iMonth2)

                            dHourModPeakDay = dHourModPeakDay + (dMon1 + dMon2) / 2            'The average daily hours on for the days of operating month
                            dKWHrPeakDay = dKWHrPeakDay + (dKWHrPeakDayOn + dKWHrPeakDayOff) / 2
                        End If
                    Else
                        dHourModPeakDay = dHourModPeakDay + OperModes(iOperMode).HoursPerYear
                        dKWHrPeakDay = dKWHrPeakDay + kWon_base * OperModes(iOperMode).HoursPerYear
                    End If
                End If
                DebugMessages = "PositiveDisplacementKW - Total Operating Hours=" & dTotalOperatingHours
                'Get the kWh
                dTempKW = kWon_base * OperModes(iOperMode).HoursPerYear
                dKWHrTotal = dKWHrTotal + dTempKW
                DebugMessages = "PositiveDisplacementKW - KWh=" & dKWHrTotal
            Next

            'Calculate the values that will be used for the pump system comparison
            If dHourModPeakDay > 0 Then
                ' With no on-peak hours, demand is reported as 0 instead of dividing by zero.
                Results.dBaselineKW = dKWHrPeakDay / dHourModPeakDay
            Else
                Results.dBaselineKW = 0.0#
            End If
            Results.dBaselineKWH = dKWHrTotal
            Results.dBaselineHourMod = dTotalOperatingHours
        Else
            'For the proposed system
            dKWPeak = 0.0#
            For iOperMode = 0 To NumOperModes - 1                       'Loop through each operating mode
                'Get the kwBin
                dKWBin = PositiveDisplacementKWBin(pump, OperModes(iOperMode))

                'Get the kWh
                dTempKW = dKWBin * OperModes(iOperMode).HoursPerYear        'get both the on and off hours - total hours
                dKWHrTotal = dKWHrTotal + dTempKW

                'CALCULATE THE PEAK VALUES
                If OperModes(iOperMode).IsOnPeak Then           'Since we are on-peak for this operating mode

                    dKWPeak = Math.Max(dKWPeak, dKWBin)         'Get the max on-peak kW value

                    If m_Units = OperatingUnits.DAILY Then      'The unit are in Daily
                        If OperModes(iOperMode).Profile(iMonth1) >= 1 Then
                            dMon1 = OperModes(iOperMode).Profile(iMonth1)
                            dMon2 = OperModes(iOperMode).Profile(iMonth2)

                            dKWHrPeakDayOn = dKWBin * OperModes(iOperMode).Profile(iMonth1)
                            dKWHrPeakDayOff = dKWBin * OperModes(iOperMode).Profile(iMonth2)
                            dHourModPeakDay = dHourModPeakDay + (dMon1 + dMon2) / 2            'The average daily hours on for the days of operating month
                            dKWHrPeakDay = dKWHrPeakDay + (dKWHrPeakDayOn + dKWHrPeakDayOff) / 2
                        End If
                    Else        'Units are in yearly values
                        dHourModPeakDay = dHourModPeakDay + OperModes(iOperMode).HoursPerYear
                        dKWHrPeakDay = dKWHrPeakDay + dKWBin * OperModes(iOperMode).HoursPerYear
                    End If
                End If
            Next

            'Calculate the values that will be used for the pump system comparison
            If dHourModPeakDay > 0 Then
                Results.dProposedKW = dKWHrPeakDay / dHourModPeakDay
            Else
                Results.dProposedKW = 0.0#
            End If
            Results.dProposedKWH = dKWHrTotal
            Results.dProposedHourMod = TotalOperatingHours()
        End If
        DebugMessages = "*****************"
        PositiveDisplacement = 0.0#

    End Function

    Public Function PositiveDisplacementKWBin(ByVal pump As PumpSystem, ByVal curOperMode As PumpSystemOperMode) As Double

        '***********************************************************************************
        ' SUBROUTINE:   PositiveDisplacementKWBin
        ' PURPOSE:      Determines the demand of a positive displacement pump for an operating mode
        ' PARAMETERS    pump - the pump system, curOperMode - the operating mode
        '***********************************************************************************

        'The output results
        Dim dKWhr As Double               'Total energy for a case

        Dim givenFlowrate As Double       '(gpm)
        Dim motor_load_factor As Double

        Dim dFlowratePeak As Double      'Flow Bin Peak  (gpm)
        Dim dPressureKW As Double        'Added pressure differential - Flow Bin (pound)
        Dim dBhpBinWater As Double     'Water Flow Bin bhp - Peak (hp)
        Dim dBhpBin As Double            'Flow Bin bhp- Peak (hp)
        Dim dLoadBin As Double           'Percent Load (%)
        Dim dEffMotorBin As Double       'Motor Efficiency Bin (%)
        Dim dSpdVSDBin As Double         'Percent Speed - VSD (%) Bin (x.xx)
        Dim dEffVSDBin As Double         'Class normal efficiency (%) x.xx
        Dim dEffVSDFullLoad As Double    'Full Load efficiency
        Dim dKWBinPeak As Double         'Demand of the bin (kW)
        Dim dHead_Sys As Double
        Dim dFlowratePeakPressures As Double

        'Based on a given flow
        givenFlowrate = CDbl(IIf(HasVSD, curOperMode.AvgFlowRate, pump.Flow))

        ' This gives hydraulic horsepower from gpm × psi / 1714. Example: 100 gpm at 171.4 psi is
        ' 10 hp.
        dPressureKW = givenFlowrate * pump.PumpDischargePressure / 1714   'Operating Hrs. Difference in Total Pressure
        DebugMessages = "PositiveDisplacementKWBin - Water HPBin=" & dPressureKW

        dBhpBin = 0.0#
        ' Pump efficiency is stored as a percent, hence the division by 100.
        dBhpBin = dPressureKW / (pump.Efficiency / 100)         '(hp) Find the BHp for the current amount of flow
        DebugMessages = "PositiveDisplacementKWBin - Motor HPBin=" & dBhpBin

        motor_load_factor = 0.0#
        motor_load_factor = dBhpBin / pump.DriveMotor.HP
        DebugMessages = "PositiveDisplacementKWBin - Motor Load=" & motor_load_factor

        ' An overloaded motor only adds a warning and sets ABORT_VSD, and the kW is still
        ' returned.
        If motor_load_factor > pump.DriveMotor.ServiceFactor Then
            ABORT_VSD = True
            ReportMessages = "The motor service rating has been exceeded for operating mode '" & curOperMode.ModeName & "' - please specify a larger drive motor."
        End If

        dEffMotorBin = 0.0#
        dEffMotorBin = pump.DriveMotor(motor_load_factor)
        DebugMessages = "PositiveDisplacementKWBin - Motor Efficiency=" & dEffMotorBin

        dEffVSDFullLoad = 0.0#
        If HasVSD Then
            Dim dLoad As Double
            Dim dNormalizedEfficiency As Double
            Dim dSpeed As Double
            dLoad = 0.0#
            ' For a positive-displacement pump, flow is proportional to speed, so the flow
            ' fraction serves as the speed fraction for the efficiency lookup and the
            ' minimum-speed check.
            dLoad = curOperMode.AvgFlowRate / pump.Flow
            DebugMessages = "PositiveDisplacementKWBin - VSD Load=" & dLoad

            dNormalizedEfficiency = 0.0#
            ' The table is keyed in percent, so the fraction goes in ×100; the ÷100 turns the
            ' full-load efficiency it multiplies (entered in percent) into a fraction.
            dNormalizedEfficiency = VSDNormalizedEfficiency(dLoad * 100) / 100
            DebugMessages = "PositiveDisplacementKWBin - VSD Normalized Efficiency=" & dNormalizedEfficiency

            dEffVSDFullLoad = VSDInfo.FullLoadEfficiency * dNormalizedEfficiency

            dSpeed = 0.0#
            ' Example: 1800 rpm with 60 of 100 gpm gives 1080 rpm. A 30% minimum then flags
            ' anything below 540 rpm.
            dSpeed = pump.DriveMotor.Speed * (curOperMode.AvgFlowRate / pump.Flow)
            DebugMessages = "PositiveDisplacementKWBin - SpeedVSD=" & dSpeed

            If dSpeed < pump.DriveMotor.Speed * (VSDInfo.MinOperatingSpeed / 100) Then
                ABORT_VSD = True
                ReportMessages = "Operating Mode '" & curOperMode.ModeName & "' requires VSD operation below its minimum allowable range."
            End If

        Else
            ' Without a drive the VSD efficiency term is 1, so the kW formula below applies to
            ' both cases.
            dEffVSDFullLoad = 1.0#
        End If
        DebugMessages = "PositiveDisplacementKWBin - VSD Efficiency=" & dEffVSDFullLoad

        dKWBinPeak = 0.0#
        ' The factor 0.7457 converts hp to kW.
        dKWBinPeak = dBhpBin * 0.7457 / (dEffMotorBin * dEffVSDFullLoad)    'KW
        DebugMessages = "PositiveDisplacementKWBin - KW Bin=" & dKWBinPeak

        'Pump Demand Peak
        PositiveDisplacementKWBin = dKWBinPeak

    End Function


    Public Function PositiveDisplacementKWBaseline(ByVal pump As PumpSystem, ByVal curOperMode As PumpSystemOperMode) As Double
        'This function determines the baseline demand of a positive displacement pump.
        'The flow rate is the pump flow for recirculation control and the site flow otherwise.

        'The output results
        Dim dKWhr As Double               'Total energy for a case

        Dim givenFlowrate As Double       '(gpm)
        Dim motor_load_factor As Double

        Dim dFlowratePeak As Double      'Flow Bin Peak  (gpm)
        Dim dPressureKW As Double        'Added pressure differential - Flow Bin (pound)
        Dim dBhpBinWater As Double     'Water Flow Bin bhp - Peak (hp)
        Dim dBhpBin As Double            'Flow Bin bhp- Peak (hp)
        Dim dLoadBin As Double           'Percent Load (%)
        Dim dEffMotorBin As Double       'Motor Efficiency Bin (%)
        Dim dSpdVSDBin As Double         'Percent Speed - VSD (%) Bin (x.xx)
        Dim dEffVSDBin As Double         'Class normal efficiency (%) x.xx
        Dim dEffVSDFullLoad As Double    'Full Load efficiency
        Dim dKWBin As Double             'Demand (kW)
        Dim dHead_Sys As Double
        Dim dFlowratePeakPressures As Double

        'Based on a specific Baseline condition
        givenFlowrate = CDbl(IIf(pump.ControlType = PumpSystem.ControlTypes.RECIRC, pump.Flow, m_Site.Flow))

        dPressureKW = givenFlowrate * pump.PumpDischargePressure / 1714   'Operating Hrs. Difference in Total Pressure
        DebugMessages = "PositiveDisplacementKWBaseline - WaterHP=" & dPressureKW

        dBhpBin = 0.0#
        dBhpBin = dPressureKW / (pump.Efficiency / 100)         '(hp) Find the BHp for the current amount of flow
        DebugMessages = "PositiveDisplacementKWBaseline - MotorHP=" & dBhpBin

        motor_load_factor = 0.0#
        motor_load_factor = dBhpBin / pump.DriveMotor.HP
        DebugMessages = "PositiveDisplacementKWBaseline - MotorLoad=" & motor_load_factor

        If motor_load_factor > pump.DriveMotor.ServiceFactor Then
            ABORT_VSD = True
            ReportMessages = "The motor service rating has been exceeded for operating mode '" & curOperMode.ModeName & "' - please specify a larger drive motor."
        End If

        DebugMessages = pump.DriveMotor.GetCoefficients
        dEffMotorBin = pump.DriveMotor(motor_load_factor)       '(motor eff)
        DebugMessages = "PositiveDisplacementKWBaseline - Motor Eff.=" & dEffMotorBin

        'This is demand not peak demand
        dKWBin = 0.0#
        dKWBin = dBhpBin * 0.7457 / dEffMotorBin    'KW
        DebugMessages = "PositiveDisplacementKWBaseline - KW=" & dKWBin

        'Pump Demand
        PositiveDisplacementKWBaseline = dKWBin

    End Function

    Public Function TotalOperatingHours() As Integer
        'Return the total number of operating hours for all active operating modes
        Dim iOperMode, TotalHours As Integer

        TotalHours = 0
        For iOperMode = 0 To NumOperModes - 1
            TotalHours = TotalHours + OperModes(iOperMode).HoursPerYear
        Next
        TotalOperatingHours = TotalHours
    End Function

    ''' <summary>
    ''' Throttled demand and energy over all modes. Demand is the on-peak hours-weighted average, as
    ''' in PositiveDisplacement. The return value is Nothing, which gives 0.
    ''' </summary>
    Public Function ThrottlingControlKW(ByVal pump As PumpSystem, ByVal isBaseline As Boolean) As Double
        '***********************************************************************************
        ' SUBROUTINE:   ThrottlingControlKW
        ' PURPOSE:      Determines the demand and energy of a throttled pump over all operating modes
        ' PARAMETERS    pump - the pump system, isBaseline - true for the baseline case
        '***********************************************************************************

        'The output results
        Dim dHourFLPeak As Double         'On-peak full load hours
        Dim dHourFLPeakDay As Double         'On-peak full load hours
        Dim dHourModPeak As Double        'On-peak modulating hours
        Dim dHourModPeakDay As Double        'On-peak modulating hours
        Dim dHourOnPeakDay As Double        'Total on-peak days
        Dim dHourFL As Double             'Total full load hours
        Dim dHourMod As Double            'Total modulating hours
        Dim dKWAvg As Double              'Average demand
        Dim dKWAvgPeak As Double
        Dim dKWAvgPeakDay As Double
        Dim dKWAvgPeakDayOn As Double
        Dim dKWAvgPeakDayOff As Double

        Dim KWPeakYear As Double '(hr) On-peak operating hours
        Dim KWHrPeakDay As Double   '(kW-hr) On-peak electric energy
        Dim KWHrPeakDayOn As Double
        Dim KWHrPeakDayOff As Double
        Dim KWHrPeakYear As Double '(kW-hr) Electric Energy Annual Total.   - Comparison for total annual. 

        Dim dKWHr As Double               'Total energy for a case
        Dim dKWHrPeak As Double           'On-peak energy value for the hour
        Dim dKWHrDay As Double

        Dim dKWPeak As Double             'On-peak demand of the hour period
        Dim dKWHrTotal As Double           'Total energy usage

        Dim dKWhrPeakDayOn As Double
        Dim dKWHrPeakDayOff As Double
        Dim dKWPeakDayOn As Double
        Dim dKWPeakDayOff As Double

        Dim iDemandDay As Integer
        Dim dateStart As Date
        Dim iMonth1, iMonth2 As Integer
        Dim Profile_index As String

        Dim dFract As Double

        Profile_index = "PrimDates" & iProjectYear

        'Find Profile Start based on coincident month
        'Calculate the demand profile start and determine the two demand months
        WeatherZone = CShort(DatabaseFuncs.LookupWeatherIDZone(Site.City) + 1)
        dateStart = getStartDate(WeatherZone)
        ' The subtracted 1 shifts the month numbers to 0–11 before they index Profile.
        iMonth1 = DatePart("m", dateStart) - 1   'Calculate the coincident profile position
        iMonth2 = DatePart("m", DateAdd("d", 2, dateStart)) - 1

        dHourModPeak = 0.0#
        Dim dKWpart As Double

        Dim iOperMode As Integer
        Dim kWTotal As Double
        Dim kWhrTotal As Double
        Dim dTotalCombinedEff As Double
        Dim determinedHours As Integer
        For iOperMode = 0 To NumOperModes - 1
            DebugMessages = "***************** Throttling Control " & IIf(isBaseline = True, "Baseline", "Proposed") & " - OperMode(" & iOperMode & ")*****************"
            dKWpart = ThrottlingControlKW(pump, OperModes(iOperMode), isBaseline = True)
            dKWHrDay = dKWpart * OperModes(iOperMode).HoursPerYear
            ' These hours are summed into an Integer.
            determinedHours = determinedHours + OperModes(iOperMode).HoursPerYear
            dTotalCombinedEff = dTotalCombinedEff + dKWHrDay
            'Set the total kWh up to now
            If OperModes(iOperMode).IsOnPeak Then
                If m_Units = OperatingUnits.DAILY Then      'The unit are daily
                    If OperModes(iOperMode).Profile(iMonth1) >= 1 Then
                        dFract = OperModes(iOperMode).Profile(iMonth1)
                        Dim dFractTwo, dKWThrottlingOnDayTwo, dKWThrottlingOnDay As Double
                        dFractTwo = OperModes(iOperMode).Profile(iMonth2)

                        dKWThrottlingOnDay = dKWpart * OperModes(iOperMode).Profile(iMonth1)
                        dKWThrottlingOnDayTwo = dKWpart * OperModes(iOperMode).Profile(iMonth2)

                        KWPeakYear = KWPeakYear + ((dFract + dFractTwo) / 2)
                        KWHrPeakDay = KWHrPeakDay + ((dKWThrottlingOnDay + dKWThrottlingOnDayTwo) / 2)
                    End If
                Else
                    KWPeakYear = KWPeakYear + OperModes(iOperMode).HoursPerYear
                    KWHrPeakDay = KWHrPeakDay + dKWpart * OperModes(iOperMode).HoursPerYear
                End If
            End If
            DebugMessages = "ThrottlingKW - kWh=" & dKWHrDay
        Next
        If isBaseline Then
            If KWPeakYear > 0 Then
                Results.dBaselineKW = KWHrPeakDay / KWPeakYear
            Else
                Results.dBaselineKW = 0.0#
            End If

            Results.dBaselineKWH = dTotalCombinedEff
            Results.dBaselineHourMod = determinedHours

        Else
            'Calculate the KWPeak
            If KWPeakYear > 0 Then
                Results.dProposedKW = KWHrPeakDay / KWPeakYear
            Else
                Results.dProposedKW = 0.0#
            End If
            Results.dProposedKWH = dTotalCombinedEff
            Results.dProposedHourMod = determinedHours
        End If
        DebugMessages = "*****************"

        DebugMessages = "ThrottlingControlKW - Total kWh=" & dTotalCombinedEff
        ThrottlingControlKW = Nothing

    End Function

    Public Function ThrottlingControlKW(ByVal curPumpSystem As PumpSystem, ByVal curOperMode As PumpSystemOperMode, ByVal isBaseline As Boolean) As Double
        '***********************************************************************************
        ' SUBROUTINE:   ThrottlingControlKW
        ' PURPOSE:      Determines the demand of a throttled pump for an operating mode
        ' PARAMETERS    curPumpSystem - the pump system, curOperMode - the operating mode
        '***********************************************************************************
        'These are vars that hold data for the case
        Dim dKWBin As Double         'Bin Demand
        Dim dKWHr As Double          'Bin Energy

        Dim dLoadBin As Double         'Load of the bin in %
        Dim dFlowNorm As Double          'Normalized Flow
        Dim dHeadBin As Double          'Head of the bin
        Dim dEfficiencyBin As Double
        Dim dBhpWaterBin As Double
        Dim dBhpMotorBin As Double
        Dim dLoadMotorBin As Double
        Dim dEffMotorBin As Double
        Dim dHeadCoef As Double
        Dim dKWBinOffpeak As Double

        'Baseline
        Dim dEfficiencyBase As Double
        'Coefficients for the parabolic head equation
        Dim pump_specific_speed As Double

        Dim i As Integer
        Dim coefficients(9) As Double

        dKWBin = 0.0#
        dKWHr = 0.0#

        dHeadBin = 0.0#
        dEfficiencyBin = 0.0#
        dBhpWaterBin = 0.0#
        dBhpMotorBin = 0.0#
        dLoadMotorBin = 0.0#
        dEffMotorBin = 0.0#

        'Normalized flow of the operating mode
        dFlowNorm = curOperMode.AvgFlowRate / curPumpSystem.Flow
        DebugMessages = "ThrottlingKW - Flow Norm.=" & dFlowNorm

        'Get coefficients
        pump_specific_speed = 0.0#
        pump_specific_speed = PumpSpecificSpeed(curPumpSystem)
        DebugMessages = "ThrottlingKW - Pump Specific Speed=" & pump_specific_speed
        coefficients = GetCoefficients(pump_specific_speed)
        DebugMessages = "Coefficients=" & coefficients(0) & ", " & coefficients(1) & ", " & coefficients(2) & ", " & coefficients(3) & ", " & coefficients(4) & ", " & coefficients(5) & ", " & coefficients(6) & ", " & coefficients(7) & ", " & coefficients(8) & ", " & coefficients(9)

        'Get the bin Head
        dHeadBin = 0.0#
        ' Throttling rides the pump curve, so head comes from rated TDH scaled by the head
        ' polynomial at the normalized flow.
        dHeadBin = curPumpSystem.TotalDevelopedHead * (coefficients(4) * dFlowNorm ^ 4 + coefficients(3) * dFlowNorm ^ 3 + coefficients(2) * dFlowNorm ^ 2 + coefficients(1) * dFlowNorm ^ 1 + coefficients(0))
        DebugMessages = "ThrottlingKW - HeadBin=" & dHeadBin

        'Get Efficiency
        dEfficiencyBin = 0.0#
        ' The efficiency polynomial has no constant term, so a mode flow of 0 gives 0 efficiency.
        ' The horsepower division below then yields NaN.
        dEfficiencyBin = curPumpSystem.Efficiency * (coefficients(8) * dFlowNorm ^ 4 + coefficients(7) * dFlowNorm ^ 3 + coefficients(6) * dFlowNorm ^ 2 + coefficients(5) * dFlowNorm ^ 1)
        DebugMessages = "ThrottlingKW - Efficiency Bin=" & dEfficiencyBin

        dBhpWaterBin = 0.0#
        'Calculate the water power using the pump head
        dBhpWaterBin = curOperMode.AvgFlowRate * dHeadBin * Site.FluidSpecificGravity / 3960.0
        DebugMessages = "ThrottlingKW - Water HP=" & dBhpWaterBin

        'Get the Motor bhp
        dBhpMotorBin = 0.0#
        dBhpMotorBin = dBhpWaterBin / (dEfficiencyBin / 100)   'the wire to water bhp
        DebugMessages = "ThrottlingKW - Motor HP=" & dBhpMotorBin

        dLoadMotorBin = 0.0#
        dLoadMotorBin = dBhpMotorBin / curPumpSystem.DriveMotor.HP
        DebugMessages = "ThrottlingKW - Motor Load=" & dLoadMotorBin

        ' Unlike the other routines, an overload here only warns and does not set ABORT_VSD.
        If dLoadMotorBin > curPumpSystem.DriveMotor.ServiceFactor Then
            ReportMessages = "The motor service rating has been exceeded for operating mode '" & curOperMode.ModeName & "' - please specify a larger drive motor."
        End If

        DebugMessages = curPumpSystem.DriveMotor.GetCoefficients
        dEffMotorBin = 0.0#
        dEffMotorBin = curPumpSystem.DriveMotor(dLoadMotorBin)
        DebugMessages = "ThrottlingKW - Eff. Motor=" & dEffMotorBin

        dKWBin = 0.0#
        dKWBin = dBhpMotorBin * 0.7457 / dEffMotorBin
        DebugMessages = "ThrottlingKW - KW=" & dKWBin

        ThrottlingControlKW = dKWBin

    End Function

    ''' <summary>
    ''' Returns the on/off operating flow from the goal seek, with element 0 treated as the status
    ''' and element 2 as the flow. On failure it returns 0 and sets ABORT_GOALSEEK.
    ''' </summary>
    Public Function OnOffFlow(ByVal curPumpSystem As PumpSystem) As Double
        'This function determines the flow of an on/off controlled pump at its operating point

        Dim a As Double   '(ft)
        Dim b As Double   '(ft/gpm)
        Dim c As Double   '(ft/gpm^2)

        Dim flowrate_onoff As Double            '(gpm)
        Dim flowrate_gs As Double               '(gpm)

        Dim i As Integer
        Dim coefficients(9) As Double
        Dim pump_specific_speed As Double
        Dim gSeek As New GoalSeek

        pump_specific_speed = 0.0#
        pump_specific_speed = PumpSpecificSpeed(curPumpSystem)

        coefficients = GetCoefficients(pump_specific_speed)


        DebugMessages = "Starting GoalSeek function..."
        Dim arrGoalSeek() As String
        gSeek.SetConstants(coefficients, Site.StaticHead, curPumpSystem.TotalDevelopedHead, curPumpSystem.Flow, 0.0#, 0.0#)

        arrGoalSeek = gSeek.funGoalSeek(0, 0, 0, False, curPumpSystem.Flow * 0.75, 0.000001, False)
        DebugMessages = arrGoalSeek(1) & " - " & arrGoalSeek(0)

        If arrGoalSeek(0) <> "OK" Then
            ABORT_GOALSEEK = True
            ReportMessages = "OnOffFlow - Pump specifications are incompatible with system requirements."
            OnOffFlow = 0.0#
        Else
            OnOffFlow = CDbl(arrGoalSeek(2))

        End If

    End Function


    ''' <summary>
    ''' On/off control runs at one fixed operating point. Energy is that kW times the run hours
    ''' derived from the gallons pumped. Results are written to Results, and the return value is
    ''' Nothing, which gives 0.
    ''' </summary>
    Public Function OnOffControlKW(ByVal pump As PumpSystem, ByVal isBaseline As Boolean) As Double

        'The output results
        Dim dHourFLPeak As Double         'On-peak full load hours
        Dim dHourFLPeakDay As Double         'On-peak full load hours
        Dim dHourModPeak As Double        'On-peak modulating hours
        Dim dHourModPeakDay As Double        'On-peak modulating hours

        Dim dHourOnPeakDay As Double        'Total on-peak full load hours
        Dim dHourFL As Double             'Total full load hours
        Dim dHourMod As Double            'Total modulating hours
        Dim dKWAvg As Double              'Average demand
        Dim dKWAvgPeak As Double
        Dim dKWAvgPeakDay As Double
        Dim dKWAvgPeakDayOn As Double
        Dim dKWAvgPeakDayOff As Double
        Dim KWPeakYear As Double '(kW) Yearly Peak Demand - (Total Operating Hours Year) - Save the MAX for each category
        Dim KWHrPeakDay As Double   '(kW-hr) On-peak electric energy
        Dim KWHrPeakDayOn As Double
        Dim KWHrPeakDayOff As Double
        Dim KWHrPeakYear As Double '(kW-hr) Electric Energy Annual Total.   - Comparison for total annual. 

        Dim dKWHr As Double               'Total energy for a case
        Dim dKWHrPeak As Double           'On-peak energy value for the hour

        Dim dKWPeak As Double             'On-peak demand of the hour period
        Dim dKWHrTotal As Double           'Total energy usage

        Dim dKWhrPeakDayOn As Double
        Dim dKWHrPeakDayOff As Double
        Dim dKWPeakDayOn As Double
        Dim dKWPeakDayOff As Double

        Dim iDemandDay As Integer
        Dim dateStart As Date
        Dim iMonth1, iMonth2 As Integer
        Dim Profile_index As String

        Dim dFract As Double

        Dim dKWLocal As Double

        Dim dBaseTotalKW As Double
        Profile_index = "PrimDates" & iProjectYear

        'Find Profile Start based on coincident month
        'Calculate the source profile start and determine the two source months
        WeatherZone = CShort(DatabaseFuncs.LookupWeatherIDZone(Site.City) + 1)
        dateStart = getStartDate(WeatherZone)
        iMonth1 = DatePart("m", dateStart) - 1   'Calculate the coincident profile position
        iMonth2 = DatePart("m", DateAdd("d", 2, dateStart)) - 1
        '****************************************************************************************************
        'MAIN DO LOOP
        DebugMessages = "***************** On/Off Control " & IIf(isBaseline = True, "Baseline", "Proposed") & " *****************"

        'Pass data into reporting program
        Dim dTotalCombinedHours As Integer
        Dim dTotalCombinedEff As Double
        Dim KWTotal As Double
        Dim kWhrTotal As Double

        Dim ioperMode As Integer
        Dim dHourSum As Double
        Dim dHoursUsed As Double
        Dim dKWUsed As Double
        KWTotal = OnOffControlKW(pump)
        ' CInt rounds to the nearest whole hour, with halves going to the even number.
        dTotalCombinedHours = CInt(OnOffControlHours(pump))
        dTotalCombinedEff = KWTotal * dTotalCombinedHours

        dHourSum = OnOffControlPeakHours()
        For ioperMode = 0 To NumOperModes - 1
            If OperModes(ioperMode).IsOnPeak Then
                If m_Units = OperatingUnits.DAILY Then      'The unit are daily
                    If OperModes(ioperMode).Profile(iMonth1) >= 1 Then
                        dFract = OperModes(ioperMode).Profile(iMonth1)
                        Dim dFractTwo As Double
                        dFractTwo = OperModes(ioperMode).Profile(iMonth2)
                        Dim dKWOnDay As Double
                        dKWOnDay = KWTotal * OperModes(ioperMode).Profile(iMonth1)
                        Dim dKWOnDayTwo As Double
                        dKWOnDayTwo = KWTotal * OperModes(ioperMode).Profile(iMonth2)

                        dKWAvgPeakDay = dKWAvgPeakDay + ((dFract + dFractTwo) / 2)
                        KWHrPeakDay = KWHrPeakDay + ((dKWOnDay + dKWOnDayTwo) / 2)
                    End If
                Else        'Units are hours/year
                    dKWAvgPeakDay = dKWAvgPeakDay + OperModes(ioperMode).HoursPerYear
                    KWHrPeakDay = KWHrPeakDay + KWTotal * OperModes(ioperMode).HoursPerYear
                End If
                ' Each on-peak mode repeats the goal seek inside OnOffControlHoursMode with the
                ' same pump, so the on/off flow is solved several times per pump and each solve
                ' adds debug lines.
                dHoursUsed = OnOffControlHoursMode(pump, OperModes(ioperMode))
                ' Peak kW for on/off control is the running kW scaled by the share of scheduled
                ' on-peak time the pump actually runs. dHoursUsed is the mode's run hours from pumped
                ' gallons, and dHourSum is the sum of HoursPerYear over all on-peak modes.
                ' Example: 20 kW, with 600 run hours against 1000 scheduled on-peak hours, gives
                ' 20 × 600 / 1000 = 12 kW.
                dKWUsed = dKWUsed + (KWTotal * (dHoursUsed / dHourSum))
            End If
        Next

        If isBaseline Then
            ' This gate uses the on-peak hour sum, while the value stored is dKWUsed.
            If dKWAvgPeakDay > 0 Then
                Results.dBaselineKW = dKWUsed
            Else
                Results.dBaselineKW = 0.0#
            End If

            Results.dBaselineKWH = dTotalCombinedEff
            Results.dBaselineHourMod = dTotalCombinedHours
        Else
            'Calculate the KWPeak
            If dKWAvgPeakDay > 0 Then
                Results.dProposedKW = dKWUsed
            Else
                Results.dProposedKW = 0.0#
            End If

            Results.dProposedKWH = dTotalCombinedEff
            Results.dProposedHourMod = dTotalCombinedHours
        End If
        For ioperMode = 0 To NumOperModes - 1
            DebugMessages = "*****************"
            DebugMessages = "OnOffControlKW - Is On Peak?=" & OperModes(ioperMode).IsOnPeak
            DebugMessages = "OnOffControlKW - Total kW=" & KWTotal
            DebugMessages = "OnOffControlKW - Total kWh=" & dTotalCombinedEff
        Next

        OnOffControlKW = Nothing

    End Function


    'The function gets the number of control hours for the on/off control.
    Public Function OnOffControlHours(ByVal curPumpSystem As PumpSystem) As Double

        'This function computes the control hours from the on-off flow
        Dim dGallonsPerYear As Double                    'Gallons per year

        Dim flowrate_onoff As Object            '(gpm)
        Dim hours_onoff As Integer              '(hour)
        Dim i As Integer

        flowrate_onoff = OnOffFlow(curPumpSystem)
        DebugMessages = "OnOffControlHours - FlowOnOff=" & flowrate_onoff

        If ABORT_GOALSEEK Then
            OnOffControlHours = 0.0#
            Exit Function
        End If

        For i = 0 To NumOperModes - 1
            dGallonsPerYear = dGallonsPerYear + (OperModes(i).GallonsPerYear)    '(gallons per year)
        Next
        DebugMessages = "OnOffControlHours - Total Gallons=" & dGallonsPerYear
        ' Example: 3,000,000 gal / (500 gpm × 60) = 100 h. Storing into an Integer rounds.
        hours_onoff = dGallonsPerYear / (flowrate_onoff * 60)    '(hours)
        DebugMessages = "OnOffControlHours - Total Hours=" & hours_onoff

        OnOffControlHours = hours_onoff


    End Function


    Public Function OnOffControlHoursMode(ByVal curPumpSystem As PumpSystem, ByVal operMode As PumpSystemOperMode) As Double
        Dim flowrate_onoff As Object


        Dim hours_onoff As Integer  '(hr)

        flowrate_onoff = OnOffFlow(curPumpSystem)
        DebugMessages = "OnOffControlHoursMode - FlowOnOff=" & flowrate_onoff

        If ABORT_GOALSEEK Then
            OnOffControlHoursMode = 0.0#
            Exit Function
        End If

        DebugMessages = "OnOffControlHoursMode - Gallons=" & operMode.GallonsPerYear
        hours_onoff = operMode.GallonsPerYear / (flowrate_onoff * 60)    '(hours)
        DebugMessages = "OnOffControlHoursMode - Hours=" & hours_onoff

        OnOffControlHoursMode = hours_onoff

    End Function

    ''' <summary>
    ''' Sums HoursPerYear of the on-peak modes, whatever the Units setting.
    ''' </summary>
    Public Function OnOffControlPeakHours() As Double
        'This function determines the amount of on-peak control hours for the OnOff control option
        Dim iOperMode As Integer
        Dim dResult As Double

        For iOperMode = 0 To NumOperModes - 1
            If OperModes(iOperMode).IsOnPeak Then
                dResult = dResult + OperModes(iOperMode).HoursPerYear
            End If
        Next

        OnOffControlPeakHours = dResult

    End Function

    'The kW demand of an on/off controlled pump at its on/off operating point.
    Public Function OnOffControlKW(ByVal curPumpSystem As PumpSystem) As Double
        Dim a As Double   '(ft)
        Dim b As Double   '(ft/gpm)
        Dim c As Double   '(ft/gpm^2)

        Dim pump_head_baseline As String           '(ft)
        Dim pump_head_impr As String               '(ft)
        Dim flowrate_onoff As Double            '(gpm)

        Dim fluid_density As Double             '(lb/ft3)
        Dim kinematic_viscosity As Double       '(centistokes)

        Dim Eff_g As Double         '(%)
        Dim Power_g As Double       '(hp)
        Dim flowrate_cp As Double   '(gpm)
        Dim kW_baseline As Double   '(kW)
        Dim kW_impr As Double       '(kW)

        Dim coefficients(9) As Double
        Dim pump_specific_speed As Double

        Dim i As Integer

        Dim pump_efficiency As Double

        Dim flowrate_normalized As Double
        Dim head As Double
        Dim water_hp As Double
        Dim motor_hp As Double
        Dim load As Double
        Dim motor_efficiency As Double
        Dim kWh As Double
        Dim used_hours As Double

        kWh = 0.0#
        used_hours = 0.0#

        'calculate pump_specific_speed (unitless)
        pump_specific_speed = 0.0#
        pump_specific_speed = PumpSpecificSpeed(curPumpSystem)
        DebugMessages = "OnOffControlKW - Pump Specific Speed=" & pump_specific_speed

        coefficients = GetCoefficients(pump_specific_speed)
        DebugMessages = "Coefficients=" & coefficients(0) & ", " & coefficients(1) & ", " & coefficients(2) & ", " & coefficients(3) & ", " & coefficients(4) & ", " & coefficients(5) & ", " & coefficients(6) & ", " & coefficients(7) & ", " & coefficients(8) & ", " & coefficients(9)

        Dim vFlowOnOff As Object
        flowrate_normalized = 0.0#


        vFlowOnOff = OnOffFlow(curPumpSystem)
        DebugMessages = "OnOffControlKW - FlowOnOff=" & vFlowOnOff

        head = 0.0#
        ' At the on/off operating point the pump and system heads are equal, so the system curve
        ' gives the head.
        head = coefficients(9) * Math.Pow(vFlowOnOff, 2) + Site.StaticHead
        DebugMessages = "OnOffControlKW - PumpHead=" & head

        'Find pump's Power (hp)
        '**************************************************************************************
        'Used the onoff flowrate to find the water bhp.
        '3960 comes from 33000 Foot Pounds per Minute (1 HP) / 8.34 Pounds per Gallon (water) to yield gallons per minute moved one foot
        water_hp = 0.0#
        water_hp = (vFlowOnOff * head * Site.FluidSpecificGravity) / 3960
        DebugMessages = "OnOffControlKW - Water HP=" & water_hp

        'Using the pump efficiency, the brake horse power is:
        'BHP_pump = BHp_water / (Efficiency / 100)
        flowrate_normalized = 0.0#
        flowrate_normalized = vFlowOnOff / curPumpSystem.Flow
        DebugMessages = "OnOffControlKW - Flow Bin=" & flowrate_normalized

        pump_efficiency = 0.0#
        pump_efficiency = curPumpSystem.Efficiency * (coefficients(8) * flowrate_normalized ^ 4 + coefficients(7) * flowrate_normalized ^ 3 + coefficients(6) * flowrate_normalized ^ 2 + coefficients(5) * flowrate_normalized ^ 1)
        DebugMessages = "OnOffControlKW - Pump Efficiency=" & pump_efficiency

        motor_hp = 0.0#
        motor_hp = water_hp / (pump_efficiency / 100)
        DebugMessages = "OnOffControlKW - Motor HP=" & motor_hp

        'Find load factor of the motor
        load = 0.0#
        load = motor_hp / curPumpSystem.DriveMotor.HP
        ' The value logged here is the load factor.
        DebugMessages = "OnOffControlKW - Corrected Motor Eff.=" & load

        If load > curPumpSystem.DriveMotor.ServiceFactor Then
            ABORT_VSD = True
            ReportMessages = "The motor service rating has been exceeded - please specify a larger drive motor."
        End If

        DebugMessages = curPumpSystem.DriveMotor.GetCoefficients
        motor_efficiency = 0.0#
        motor_efficiency = curPumpSystem.DriveMotor(load)
        DebugMessages = "OnOffControlKW - Eff. Motor @ Part. Load=" & motor_efficiency

        kW_baseline = 0.0#
        kW_baseline = motor_hp * 0.7457 / motor_efficiency
        DebugMessages = "OnOffControlKW - Motor KW=" & kW_baseline

        OnOffControlKW = kW_baseline

    End Function

    ''' <summary>
    ''' Returns the goal-seek flow for a mode. The system head at the mode flow is passed in along
    ''' with that flow. On failure it returns 0 and sets ABORT_GOALSEEK.
    ''' </summary>
    Public Function VariableSpeedDriveFlow(ByVal curPumpSystem As PumpSystem, ByVal curOperMode As PumpSystemOperMode) As Double
        'This function determines the amount of flow from a VSD system

        Dim a As Double   '(ft)
        Dim b As Double   '(ft/gpm)
        Dim c As Double   '(ft/gpm^2)

        Dim ans As String
        Dim GSeek As GoalSeek
        Dim HeadSys_vsd As Object

        Dim i As Integer

        Dim coefficients(9) As Double
        Dim pump_specific_speed As Double
        GSeek = New GoalSeek

        'calculate pump_specific_speed (unitless)
        pump_specific_speed = 0.0#
        pump_specific_speed = PumpSpecificSpeed(curPumpSystem)

        coefficients = GetCoefficients(pump_specific_speed)

        'System head at the given flowrate
        HeadSys_vsd = 0.0#
        HeadSys_vsd = coefficients(9) * Math.Pow(curOperMode.AvgFlowRate, 2) + Site.StaticHead
        DebugMessages = "VariableSpeedDriveFlow - Head Sys.=" & HeadSys_vsd

        Dim arrGS() As String
        DebugMessages = "VariableSpeedDriveFlow - Starting goalSeek..."
        GSeek.SetConstants(coefficients, Site.StaticHead, curPumpSystem.TotalDevelopedHead, curPumpSystem.Flow, HeadSys_vsd, curOperMode.AvgFlowRate)

        arrGS = GSeek.funGoalSeek(0, 0, 0, True, curPumpSystem.Flow * 0.75, 0.000001, False)
        DebugMessages = arrGS(1) & " - " & arrGS(0)

        If arrGS(0) <> "OK" Then
            ABORT_GOALSEEK = True
            ReportMessages = "VariableSpeedDriveFlow - Pump specifications are incompatible with system requirements."
            VariableSpeedDriveFlow = 0.0#
        Else
            VariableSpeedDriveFlow = CDbl(arrGS(2))
        End If
    End Function

    'Determines the demand and energy of a VSD controlled pump over all operating modes
    Public Function VariableSpeedDriveKW(ByVal curPumpSystem As PumpSystem, ByVal isBaseline As Boolean) As Double
        'These are vars that hold data for the case
        Dim dKWBin As Double         'Bin Demand
        Dim dKWHr As Double          'Bin Energy

        Dim dHourFLPeak As Double         'On-peak full load hours
        Dim dHourFLPeakDay As Double         'On-peak full load hours
        Dim dHourModPeak As Double        'On-peak modulating hours
        Dim dHourModPeakDay As Double        'On-peak modulating hours
        Dim dHourOnPeakDay As Double        'Total on-peak days

        Dim dHourFL As Double             'Total full load hours
        Dim dHourMod As Double            'Total modulating hours
        Dim dKWAvg As Double              'Average demand
        Dim dKWAvgPeak As Double
        Dim dKWAvgPeakDay As Double
        Dim dKWAvgPeakDayOn As Double
        Dim dKWAvgPeakDayOff As Double

        Dim KWPeakYear As Double '(kW) Yearly Peak Demand - (Total Operating Hours Year) - Save the MAX for each category
        Dim KWHrPeakDay As Double   '(kW-hr) On-peak electric energy
        Dim KWHrPeakDayOn As Double
        Dim KWHrPeakDayOff As Double
        Dim KWHrPeakYear As Double '(kW-hr) Electric Energy Annual Total.   - Comparison for total annual. 

        Dim dKWHrPeak As Double           'On-peak energy value for the hour

        Dim dKWPeak As Double             'On-peak demand of the hour period
        Dim dKWHrTotal As Double           'Total energy usage

        Dim dKWhrPeakDayOn As Double
        Dim dKWHrPeakDayOff As Double
        Dim dKWPeakDayOn As Double
        Dim dKWPeakDayOff As Double

        Dim iDemandDay As Integer
        Dim dateStart As Date
        Dim iMonth1, iMonth2 As Integer
        Dim Profile_index As String


        Dim dFract As Double
        Dim dBaseTotalKW As Double

        Profile_index = "PrimDates" & iProjectYear

        'Find Profile Start based on coincident month
        'Calculate the source profile start and determine the two source months
        WeatherZone = CShort(DatabaseFuncs.LookupWeatherIDZone(Site.City) + 1)
        dateStart = getStartDate(WeatherZone)
        iMonth1 = DatePart("m", dateStart) - 1   'Calculate the coincident profile position
        iMonth2 = DatePart("m", DateAdd("d", 2, dateStart)) - 1

        Dim dKWLocal As Double

        dHourModPeak = 0.0# : dKWAvg = 0.0# : KWPeakYear = 0.0#
        dHourModPeakDay = 0.0#

        'Pass data into reporting program
        Dim dTotalCombinedHours As Double
        Dim dTotalCombinedEff As Double
        Dim ioperMode As Integer
        Dim determinedHours As Integer   'This is the hours used to get to the energy

        Dim dHourSum As Double
        Dim kwPart As Double
        Dim kWhrDay As Double
        For ioperMode = 0 To NumOperModes - 1
            DebugMessages = "***************** VSD " & IIf(isBaseline = True, "Baseline", "Proposed") & " - OperMode(" & ioperMode & ")*****************"
            kwPart = VariableSpeedDriveKW(curPumpSystem, OperModes(ioperMode), isBaseline = True)
            kWhrDay = kwPart * OperModes(ioperMode).HoursPerYear
            determinedHours = determinedHours + OperModes(ioperMode).HoursPerYear
            dTotalCombinedEff = dTotalCombinedEff + kWhrDay
            'Set the total kWh up to now
            If OperModes(ioperMode).IsOnPeak Then
                If m_Units = OperatingUnits.DAILY Then      'The unit are daily
                    If OperModes(ioperMode).Profile(iMonth1) >= 1 Then
                        dFract = OperModes(ioperMode).Profile(iMonth1)
                        Dim dFractTwo As Double
                        dFractTwo = OperModes(ioperMode).Profile(iMonth2)
                        Dim dKWOnDay As Double
                        dKWOnDay = kwPart * OperModes(ioperMode).Profile(iMonth1)
                        Dim dKWOnDayTwo As Double
                        dKWOnDayTwo = kwPart * OperModes(ioperMode).Profile(iMonth2)

                        dKWAvgPeakDay = dKWAvgPeakDay + ((dFract + dFractTwo) / 2)
                        KWHrPeakDay = KWHrPeakDay + ((dKWOnDay + dKWOnDayTwo) / 2)
                    End If
                Else        'Units are hours/year
                    dKWAvgPeakDay = dKWAvgPeakDay + OperModes(ioperMode).HoursPerYear
                    KWHrPeakDay = KWHrPeakDay + kwPart * OperModes(ioperMode).HoursPerYear
                End If
            End If
            DebugMessages = "VariableSpeedDriveKW - kWh=" & kWhrDay
        Next


        If isBaseline Then
            If dKWAvgPeakDay > 0 Then
                Results.dBaselineKW = KWHrPeakDay / dKWAvgPeakDay
            Else
                Results.dBaselineKW = 0.0#
            End If
            Results.dBaselineKWH = dTotalCombinedEff
            Results.dBaselineHourMod = determinedHours

        Else
            'Calculate the KWPeak
            If dKWAvgPeakDay > 0 Then
                Results.dProposedKW = KWHrPeakDay / dKWAvgPeakDay
            Else
                Results.dProposedKW = 0.0#
            End If
            Results.dProposedKWH = dTotalCombinedEff
            Results.dProposedHourMod = determinedHours
        End If

        DebugMessages = "*****************"
        DebugMessages = "VariableSpeedDriveKW - Total kWh=" & dTotalCombinedEff

        VariableSpeedDriveKW = Nothing

    End Function

    Public Function VariableSpeedDriveKW(ByVal curPumpSystem As PumpSystem, ByVal curOperMode As PumpSystemOperMode, ByVal isBaseline As Boolean) As Double
        'This function determines the amount of kw use for the vsd pump system

        Dim a As Double   '(ft)
        Dim b As Double   '(ft/gpm)
        Dim c As Double   '(ft/gpm^2)

        Dim pump_head As Double
        Dim flowrate_vsd As Object   '(gpm)
        Dim flowrate_normalized As Double

        Dim load_fact_vsd As Double  'vsd pump load factor
        Dim speed_fact_vsd As Double '(rev_per_min)
        Dim HeadSys_vsd As Object
        Dim vsdsp_actual As Double      '(rev_per_min)

        'Motor Inefficiency
        Dim water_hp As Double
        Dim motor_hp As Double
        Dim efficiency_pump_vsd As Double
        Dim load_pump As Double
        Dim efficiency_motor_vsd As Double
        Dim speed_fact_vsd_normalized As Double
        Dim efficiency_vsd_normalized As Double
        Dim efficiency_vsd As Double
        Dim kW_ctrl As Double   '(kW)
        Dim cp_flow_factor As Double

        Dim pump_specific_speed As Double

        'Assign the coefficients.
        Dim coefficients(9) As Double
        pump_specific_speed = 0.0#
        pump_specific_speed = PumpSpecificSpeed(curPumpSystem)
        DebugMessages = "VariableSpeedDriveKW - Pump Specific Speed=" & pump_specific_speed
        coefficients = GetCoefficients(pump_specific_speed)
        DebugMessages = "VariableSpeedDriveKW - Coefficients=" & coefficients(0) & ", " & coefficients(1) & ", " & coefficients(2) & ", " & coefficients(3) & ", " & coefficients(4) & ", " & coefficients(5) & ", " & coefficients(6) & ", " & coefficients(7) & ", " & coefficients(8) & ", " & coefficients(9)

        Dim load_fact_normalized As Double
        Dim base_hours_sum As Double


        flowrate_vsd = 0.0#
        flowrate_vsd = VariableSpeedDriveFlow(curPumpSystem, curOperMode)
        DebugMessages = "VariableSpeedDriveKW - Flow=" & flowrate_vsd

        ' An aborted goal seek gives this mode 0 kW. The caller still adds its HoursPerYear to the
        ' hour total.
        If ABORT_GOALSEEK Then
            VariableSpeedDriveKW = 0.0#
            Exit Function
        End If

        'Get VSD speed = variable speed of the VSD pump
        speed_fact_vsd = 0.0#
        ' Speed scales with the ratio of the mode flow to the goal-seek flow. Example: 1780 rpm ×
        ' 400 / 500 = 1424 rpm. If the goal seek returned 0, this step is not reached because of
        ' the ABORT_GOALSEEK exit above.
        speed_fact_vsd = curPumpSystem.DriveMotor.Speed * (curOperMode.AvgFlowRate / flowrate_vsd)
        DebugMessages = "VariableSpeedDriveKW - SpeedVSD=" & speed_fact_vsd

        If speed_fact_vsd < curPumpSystem.DriveMotor.Speed * (VSDInfo.MinOperatingSpeed / 100) Then
            ABORT_VSD = True
            ReportMessages = "Operating Mode '" & curOperMode.ModeName & "' requires VSD operation below its minimum allowable range."
        End If

        'Pump efficiency at the VSD flow
        efficiency_pump_vsd = 0.0#
        ' The efficiency polynomial is evaluated at flowrate_vsd / Flow, the same normalized form
        ' used by the throttling and on/off routines. It is evaluated at the goal-seek flow, not
        ' at AvgFlowRate.
        efficiency_pump_vsd = curPumpSystem.Efficiency * (coefficients(8) / curPumpSystem.Flow ^ 4 * flowrate_vsd ^ 4 + coefficients(7) / curPumpSystem.Flow ^ 3 * flowrate_vsd ^ 3 + coefficients(6) / curPumpSystem.Flow ^ 2 * flowrate_vsd ^ 2 + coefficients(5) / curPumpSystem.Flow * flowrate_vsd)
        DebugMessages = "VariableSpeedDriveKW - Pump Eff=" & efficiency_pump_vsd

        ' The VSD follows the system curve, so head comes from k·Q² + static at the mode flow.
        ' Throttling instead takes head from the pump curve.
        HeadSys_vsd = coefficients(9) * Math.Pow(curOperMode.AvgFlowRate, 2) + Site.StaticHead
        DebugMessages = "VariableSpeedDriveKW - Head Sys=" & HeadSys_vsd

        'Get bhp data
        water_hp = 0.0#
        water_hp = (curOperMode.AvgFlowRate * HeadSys_vsd * Site.FluidSpecificGravity) / 3960
        DebugMessages = "VariableSpeedDriveKW - Water HP=" & water_hp

        motor_hp = 0.0#
        motor_hp = water_hp / (efficiency_pump_vsd / 100)               'the wire to water bhp
        DebugMessages = "VariableSpeedDriveKW - Motor HP=" & motor_hp

        load_fact_vsd = 0.0#
        load_fact_vsd = motor_hp / curPumpSystem.DriveMotor.HP
        DebugMessages = "VariableSpeedDriveKW - Motor Load=" & load_fact_vsd

        If load_fact_vsd > curPumpSystem.DriveMotor.ServiceFactor Then
            ABORT_VSD = True
            ReportMessages = "The motor service rating has been exceeded for operating mode '" & curOperMode.ModeName & "' - please specify a larger drive motor."
        End If

        DebugMessages = curPumpSystem.DriveMotor.GetCoefficients
        efficiency_motor_vsd = 0.0#
        efficiency_motor_vsd = curPumpSystem.DriveMotor(load_fact_vsd)
        DebugMessages = "VariableSpeedDriveKW - Eff. Motor=" & efficiency_motor_vsd

        'Find the VSD's efficiency
        speed_fact_vsd_normalized = 0.0#
        ' Example: 1424 of 1780 rpm is 0.8, looked up as 80.
        speed_fact_vsd_normalized = speed_fact_vsd / curPumpSystem.DriveMotor.Speed
        DebugMessages = "VariableSpeedDriveKW - VSD Speed Frac.=" & speed_fact_vsd_normalized

        efficiency_vsd_normalized = 0.0#
        efficiency_vsd_normalized = VSDNormalizedEfficiency(speed_fact_vsd_normalized * 100) / 100 'Return the normalized efficiency for the VSD
        DebugMessages = "VariableSpeedDriveKW - Eff. VSD Norm.=" & efficiency_vsd_normalized

        efficiency_vsd = 0.0#
        efficiency_vsd = VSDInfo.FullLoadEfficiency * efficiency_vsd_normalized
        DebugMessages = "VariableSpeedDriveKW - Eff. VSD=" & efficiency_vsd

        'Calculate the bin Power draw
        kW_ctrl = 0.0#
        kW_ctrl = motor_hp * 0.7457 / (efficiency_motor_vsd * efficiency_vsd)
        DebugMessages = "VariableSpeedDriveKW - KW=" & kW_ctrl

        VariableSpeedDriveKW = kW_ctrl

    End Function


    '*****************************************************************************************************
    ' Function Name:        LoadFromDB
    ' Function Purpose:     Loads all measure data from the database given a specific ID number
    ' Function Parameters:  ID - pump measure ID number
    ' Function Returns:     Nothing
    '*****************************************************************************************************
    Public Sub LoadFromDB(ByVal ID As Integer, ByRef Conn As ADODB.Connection)
        Dim iOperMode As Integer
        Dim i As Integer
        ' Fields are reset before loading. If no measure row exists, the method returns with these
        ' defaults.
        Call InitializeFields()

        'Load the common info for the measure
        Dim rs As ADODB.Recordset
        rs = Conn.Execute("SELECT * FROM PumpSystemMeasure WHERE ID=" & ID)
        If rs.EOF Then
            rs.Close()
            Return
        End If
        ' Fields are set directly, so no change events fire during the load, except for
        ' OperDaysPerMonth below. Units must be read before the operating modes, which receive it.
        Me.m_Units = Utils.SafeCInt(rs.Fields("OperatingUnits"))
        Me.m_HasReplacement = (Utils.SafeCInt(rs.Fields("HasReplacement")) <> 0)
        Me.m_HasVSD = (Utils.SafeCInt(rs.Fields("HasVSD")) <> 0)
        Me.m_NumOperModes = Utils.SafeCInt(rs.Fields("NumOperModes"))
        Me.m_ReportMessages = Utils.SafeCStr(rs.Fields("ReportMessages"))

        'Load the site info
        m_Site.LoadFromDB(rs)

        'Load the replacement info
        If m_HasReplacement Then
            ' NumPumps comes from the site, so m_Site.LoadFromDB must run first.
            For iOperMode = 0 To m_Site.NumPumps - 1
                m_ReplacementInfo(iOperMode).LoadFromDB(iOperMode, rs)
            Next iOperMode
        End If

        'Load the VSD info
        m_VSDInfo.LoadFromDB(rs)

        'Load the demand days per month
        For i = 0 To 11
            Me.OperDaysPerMonth(i) = Utils.SafeCInt(rs.Fields("OperDays_" & CStr(i)))
        Next i


        ' The recordset is closed before further queries run on the same connection.
        rs.Close()
        rs = Nothing

        'Load the baseline pumps
        For iOperMode = 0 To m_Site.NumPumps - 1
            Call m_BaselinePumps(iOperMode).LoadFromDB(ID, iOperMode, True, Conn)
        Next iOperMode

        'Load the proposed pumps
        rs = Conn.Execute("SELECT * FROM PumpSystemDetails WHERE ID=" & ID & " AND LineItem>10")
        While Not rs.EOF
            ' LineItem 11 maps to slot 0 and 12 to slot 1. Any higher value indexes past the
            ' two-slot array.
            iOperMode = Utils.SafeCInt(rs.Fields("LineItem")) - 11
            If iOperMode >= 0 Then
                m_ProposedPumps(iOperMode) = New PumpSystem
                m_ProposedPumps(iOperMode).LoadFromDB(rs)
            End If
            rs.MoveNext()
        End While
        rs.Close()
        rs = Nothing

        'Load the operating modes
        For iOperMode = 0 To m_NumOperModes - 1
            Call m_OperModes(iOperMode).LoadFromDB(ID, iOperMode, True, m_Units, Conn)
        Next iOperMode

    End Sub

    '*****************************************************************************************************
    ' Subroutine Name:      SaveToDB
    ' Subroutine Purpose:   Saves all measure data to the DB given the measure's specific ID number
    ' Subroutine Parameters:ID - measure's specific ID number
    ' Subroutine Returns:   None
    '***********************************************************************************************
    Public Sub SaveToDB(ByVal ID As Integer, ByRef Conn As ADODB.Connection)
        Dim rs As New ADODB.Recordset
        Dim iOperMode As Integer
        Dim i As Integer
        Dim strTemp As String

        'First, we save the basic pump system data
        rs.Open("SELECT * FROM PumpSystemMeasure WHERE ID=" & ID, Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
        If rs.EOF Then
            ' A new row is added when none exists for this ID.
            rs.AddNew()
            rs.Fields("ID").Value = ID
        End If
        rs.Fields("OperatingUnits").Value = m_Units
        rs.Fields("HasReplacement").Value = m_HasReplacement
        rs.Fields("HasVSD").Value = m_HasVSD
        rs.Fields("NumOperModes").Value = m_NumOperModes
        rs.Fields("ReportMessages").Value = m_ReportMessages

        'Save the site in PumpSystemDetails
        m_Site.SaveToDB(rs)

        'Save the replacement data
        If m_HasReplacement Then
            For iOperMode = 0 To m_Site.NumPumps - 1
                m_ReplacementInfo(iOperMode).SaveToDB(iOperMode, rs)
            Next iOperMode
        End If

        'Save the VSD data
        m_VSDInfo.SaveToDB(rs)

        'Save the demand days per month
        For i = 0 To 11
            strTemp = "OperDays_" & CStr(i)
            rs.Fields(strTemp).Value = OperDaysPerMonth(i)
        Next i


        ' The measure row is committed before the pump and mode tables are written.
        rs.Update()
        rs.Close()
        rs = Nothing

        'Save the baseline and proposed pump systems
        For iOperMode = 0 To m_Site.NumPumps - 1
            Call m_BaselinePumps(iOperMode).SaveToDB(ID, iOperMode, True, Conn)
        Next iOperMode
        For iOperMode = 0 To m_Site.NumPumps - 1
            ' Empty proposed slots are skipped.
            If m_ProposedPumps(iOperMode) IsNot Nothing Then
                Call m_ProposedPumps(iOperMode).SaveToDB(ID, iOperMode, False, Conn)
            End If
        Next iOperMode

        'Save the operating modes
        Conn.Execute("DELETE FROM PumpSystemOperMode WHERE ID=" & ID)
        For iOperMode = 0 To m_NumOperModes - 1
            Call m_OperModes(iOperMode).SaveToDB(ID, iOperMode, True, m_Units, Conn)
        Next iOperMode
    End Sub

    ''' <summary>
    ''' Returns True for any arguments.
    ''' </summary>
    Public Function PumpOpsOK(ByVal bExisting As Boolean, ByVal bShowWarnings As Boolean) As Boolean
        'Reset the function result
        PumpOpsOK = True
    End Function


    ''' <summary>
    ''' Overwrites sFile as UTF-8 text. The stored lines are LF-separated.
    ''' </summary>
    Public Sub SaveDebugMessages(ByVal sFile As String)
        'Save the contents of m_DebugMessages to the debug text file
        ' Create or overwrite the file. 
        Dim textFile As System.IO.StreamWriter = System.IO.File.CreateText(sFile)

        textFile.WriteLine(DebugMessages)
        textFile.Flush()
        textFile.Close()

    End Sub


End Class
