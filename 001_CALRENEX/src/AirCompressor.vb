' Models one air compressor: its nameplate and control settings, a change event for each setting,
' and part-load curves that convert between measured power and delivered airflow. KW2ACFM and
' ACFM2KW first correct rated capacity and full-load kW for the site through RatedCapacityCorr and
' FullLoadKWCorr, turn the percent settings into fractions, and then pick a curve by control type;
' for several control types the two functions use algebraic inverses of the same curve. Settings
' persist to the AirCompressorDetails table through LoadFromDB and SaveToDB, which also pass the
' same recordset row to the drive and cooler motor objects. SpecificPackagePower reads a separate
' library table keyed by the drive motor horsepower and the integer codes from CompressorTypeAM
' and ControlTypeAM.
Imports ADODB

''' <summary>
''' State lives only in the private fields below. Every public setter except DriveMotor raises its
''' matching change event after storing the value, while LoadFromDB and Clone write the fields
''' directly and raise no events.
''' </summary>
<Serializable()> Public Class AirCompressor
    Implements ICloneable


    'variables
    Private m_CompressorID As String = "" 'unit ID
    Private m_Manufacturer As String = ""
    Private m_Model As String = ""
    Private m_SerialNum As String = ""
    'configuration variables
    Private m_CompressorType As CompressorTypes = CompressorTypes.RECIPROCATING ' reciprocating, rotary screw etc
    ''' <summary>
    ''' Full-load electrical kW at the rated pressure. If it is still 0 after a load, LoadFromDB
    ''' derives it from the stored brake horsepower.
    ''' </summary>
    Private m_FullLoadKW As Double = 0 '1/HPFullLoad
    Private m_FullLoadPressure As Double = 0 ' ratedPressure
    Private m_RatedCapacity As Double = 0 ' Full Flow Capacity
    Private m_OperatingMode As OperatingModes = OperatingModes.TRIM_VARIABLE 'HPOperationalControl
    ''' <summary>
    ''' With the default LOAD_UNLOAD, UnloadCapacity and UnloadPower read as 100 whatever is stored,
    ''' until ControlType is changed.
    ''' </summary>
    Private m_ControlType As ControlTypes = ControlTypes.LOAD_UNLOAD
    ''' <summary>
    ''' UnloadCapacity, UnloadPower and NoLoadPower are held as percents; the calculation methods
    ''' divide them by 100. NoLoadPower starts at 20 percent.
    ''' </summary>
    Private m_UnloadCapacity As Double = 0
    Private m_UnloadPower As Double = 0
    Private m_NoLoadPower As Double = 20
    ''' <summary>
    ''' The spread between cut-out and cut-in pressure, times system volume, feeds the
    ''' shutdown-timer branches of both conversion functions.
    ''' </summary>
    Private m_FullLoadPressureCutIn As Double = 0 'HPMaxPressure  in VBA
    Private m_FullFlowPressureCutOut As Double = 0 'HPMinPressure
    Private m_ShutdownTimer As Integer = 0
    Private m_AfterCoolingType As AfterCoolingTypes = AfterCoolingTypes.AIR_INTEGRAL 'HPCoolingMode
    'variable speed drive VSD setup
    Private m_MinSpeedPercent As Double
    ''' <summary>
    ''' MinSpeedPower and MinSpeedCapacity are the percent power and percent capacity of the VSD
    ''' minimum-speed point, where both VSD curves change from one straight line to another.
    ''' </summary>
    Private m_MinSpeedPower As Double
    Private m_MinSpeedCapacity As Double
    'motor variables
    Private m_DriveMotor As AirCompressorMotor = New AirCompressorMotor
    Private m_AirCoolerMotor As AirCompressorMotor = New AirCompressorMotor
    'air compressor events
    Public Event CompressorIDChanged As EventHandler
    Public Event ManufacturerChanged As EventHandler
    Public Event ModelChanged As EventHandler
    Public Event SerialNumChanged As EventHandler
    Public Event CompressorTypeChanged As EventHandler
    Public Event RatedBHPChanged As EventHandler
    Public Event FullLoadPressureChanged As EventHandler
    Public Event RatedCapacityChanged As EventHandler
    Public Event OperatingModeChanged As EventHandler
    Public Event ControlTypeChanged As EventHandler
    Public Event UnloadCapacityChanged As EventHandler
    Public Event UnloadPowerChanged As EventHandler
    Public Event NoLoadPowerChanged As EventHandler
    Public Event FullLoadPressureCutInChanged As EventHandler
    Public Event FullFlowPressureCutOutChanged As EventHandler
    Public Event ShutdownTimerChanged As EventHandler
    Public Event AfterCoolingTypeChanged As EventHandler
    Public Event MinSpeedPercentChanged As EventHandler
    Public Event MinSpeedPowerChanged As EventHandler
    Public Event MinSpeedCapacityChanged As EventHandler
    Public Event AirCoolerMotorChanged As EventHandler
    Public Event FullLoadKWChanged As EventHandler

    'properties
    ''' <summary>
    ''' Type of control capability that the compressor has for controlling the compressed air output (i.e., No Control, Load/Unload, etc.).
    ''' </summary>
    Public Enum ControlTypes
        INLET_MODULATION_NO_UNLOAD = 1
        INLET_MODULATION_WITH_UNLOAD
        VARIABLE_DISPLACEMENT_WITH_UNLOAD
        LOAD_UNLOAD
        VSD
        ON_OFF
        VARIABLE_DISPLACEMENT_NO_UNLOAD
        MULTI_STEP_UNLOAD
    End Enum
    ''' <summary>
    ''' Type of after cooling for the compressor/motor assembly (e.g., using air, water, etc.).
    ''' </summary>
    Public Enum AfterCoolingTypes
        [AIR_INTEGRAL]
        [AIR_SEPARATE]
        [WATER]
    End Enum
    ''' <summary>
    ''' Mode of operation for the compressor.
    ''' </summary>
    Public Enum OperatingModes
        [LEAD_BASELOAD]
        [ADDITIONAL_BASELOAD]
        [TRIM_VARIABLE]
        [STAND_BY]
    End Enum
    ''' <summary>
    ''' Type of compressor.
    ''' </summary>
    Public Enum CompressorTypes
        [RECIPROCATING]
        [ROTARY_SCREW_LUB_FREE]
        [ROTARY_SCREW_LUB_INJECT]
        [TWOSTAGE_RECIPROCATING]
        [TWOSTAGE_ROTARY_SCREW_LUB_FREE]
        [TWOSTAGE_ROTARY_SCREW_LUB_INJECT]
    End Enum

    Public Property CompressorID() As String
        Get
            CompressorID = m_CompressorID
        End Get
        Set(ByVal Value As String)
            m_CompressorID = Value
            RaiseEvent CompressorIDChanged(Me, New System.EventArgs)
        End Set
    End Property
    Public Property Manufacturer() As String
        Get
            Manufacturer = m_Manufacturer
        End Get
        Set(ByVal Value As String)
            m_Manufacturer = Value
            RaiseEvent ManufacturerChanged(Me, New System.EventArgs)
        End Set
    End Property
    Public Property Model() As String
        Get
            Model = m_Model
        End Get
        Set(ByVal Value As String)
            m_Model = Value
            RaiseEvent ModelChanged(Me, New System.EventArgs)
        End Set
    End Property
    Public Property SerialNum() As String
        Get
            SerialNum = m_SerialNum
        End Get
        Set(ByVal Value As String)
            m_SerialNum = Value
            RaiseEvent SerialNumChanged(Me, New System.EventArgs)
        End Set
    End Property
    Public Property CompressorType() As CompressorTypes
        Get
            CompressorType = m_CompressorType
        End Get
        Set(ByVal Value As CompressorTypes)
            m_CompressorType = Value
            RaiseEvent CompressorTypeChanged(Me, New System.EventArgs)
        End Set
    End Property
    ''' <summary>
    ''' Integer codes for the compressor type, used as IDCompType when querying the library in
    ''' SpecificPackagePower. A value outside the enum, for example one read from the database,
    ''' matches no case and returns 0.
    ''' </summary>
    Public ReadOnly Property CompressorTypeAM() As Integer
        Get
            Select Case m_CompressorType
                Case CompressorTypes.RECIPROCATING : CompressorTypeAM = 4
                Case CompressorTypes.ROTARY_SCREW_LUB_FREE : CompressorTypeAM = -1
                Case CompressorTypes.ROTARY_SCREW_LUB_INJECT : CompressorTypeAM = 1
                Case CompressorTypes.TWOSTAGE_RECIPROCATING : CompressorTypeAM = 5
                Case CompressorTypes.TWOSTAGE_ROTARY_SCREW_LUB_FREE : CompressorTypeAM = 3
                Case CompressorTypes.TWOSTAGE_ROTARY_SCREW_LUB_INJECT : CompressorTypeAM = 2
            End Select

        End Get
    End Property
    Public Property FullLoadPressure() As Double
        Get
            FullLoadPressure = m_FullLoadPressure
        End Get
        Set(ByVal Value As Double)
            m_FullLoadPressure = Value
            RaiseEvent FullLoadPressureChanged(Me, New System.EventArgs)
        End Set
    End Property
    Public Property RatedCapacity() As Double
        Get
            RatedCapacity = m_RatedCapacity
        End Get
        Set(ByVal Value As Double)
            m_RatedCapacity = Value
            RaiseEvent RatedCapacityChanged(Me, New System.EventArgs)
        End Set
    End Property
    ''' <summary>
    ''' Returns the rated capacity for systems with a different air density. Uses the temperature.
    ''' </summary>
    ''' <param name="site">Air Compressor Site parameters.</param>
    ''' <value>Compressor airflow capacity at standard temperature, pressure, and relative humidity (14.5 psia, 68F, and 0 percent, respectively).
    ''' This value is measured in actual cubic feet per minute.</value>
    ''' <returns>Saved value is properly adjusted to non-standard temperature, pressure, and humidity conditions</returns>
    Default Public ReadOnly Property RatedCapacityCorr(ByVal site As AirCompressorSite) As Double
        Get
            ' Delegates to the temperature overload using only the site's average ambient
            ' temperature.
            Return Me.RatedCapacityCorr(site.AverageAmbientTemp)
        End Get
    End Property
    ''' <summary>
    ''' Returns the rated capacity for systems with a different air density. Uses the temperature.
    ''' </summary>
    ''' <param name="temperature">Average ambient temperature of installed compressor.</param>
    ''' <value>Compressor airflow capacity at standard temperature, pressure, and relative humidity (14.5 psia, 68F, and 0 percent, respectively).
    ''' This value is measured in actual cubic feet per minute.</value>
    ''' <returns>Saved value is properly adjusted to non-standard temperature, pressure, and humidity conditions</returns>
    Default Public ReadOnly Property RatedCapacityCorr(ByVal temperature As Double) As Double
        Get
            ' A linear temperature factor applied to the stored capacity. At 68 the factor is
            ' 1.1189 - 0.001978*68 = 0.984396, so a rated 100 gives about 98.44.
            Return m_RatedCapacity * (1.1189 - 0.001978 * temperature)
        End Get
    End Property
    Public Property OperatingMode() As OperatingModes
        Get
            OperatingMode = m_OperatingMode
        End Get
        Set(ByVal Value As OperatingModes)
            m_OperatingMode = Value
            RaiseEvent OperatingModeChanged(Me, New System.EventArgs)
        End Set
    End Property
    Public Property ControlType() As ControlTypes
        Get
            ControlType = m_ControlType
        End Get
        Set(ByVal Value As ControlTypes)
            m_ControlType = Value
            RaiseEvent ControlTypeChanged(Me, New System.EventArgs)
        End Set
    End Property
    ''' <summary>
    ''' Integer codes for the library query. VSD and LOAD_UNLOAD both map to 4, so they match the
    ''' same library rows. Three control types map to -1.
    ''' </summary>
    Public ReadOnly Property ControlTypeAM() As Integer
        Get
            Select Case m_ControlType
                Case ControlTypes.INLET_MODULATION_NO_UNLOAD : ControlTypeAM = 1
                Case ControlTypes.INLET_MODULATION_WITH_UNLOAD : ControlTypeAM = 2
                Case ControlTypes.VARIABLE_DISPLACEMENT_WITH_UNLOAD : ControlTypeAM = 3
                Case ControlTypes.LOAD_UNLOAD : ControlTypeAM = 4
                Case ControlTypes.VSD : ControlTypeAM = 4
                Case ControlTypes.ON_OFF : ControlTypeAM = -1
                Case ControlTypes.VARIABLE_DISPLACEMENT_NO_UNLOAD : ControlTypeAM = -1
                Case ControlTypes.MULTI_STEP_UNLOAD : ControlTypeAM = -1
            End Select
        End Get
    End Property
    ''' <summary>
    ''' While the control type is LOAD_UNLOAD the getter reports 100, even if another value is
    ''' stored.
    ''' </summary>
    Public Property UnloadCapacity() As Double
        Get
            If m_ControlType = ControlTypes.LOAD_UNLOAD Then
                UnloadCapacity = 100
            Else
                UnloadCapacity = m_UnloadCapacity
            End If
        End Get
        Set(ByVal Value As Double)
            ' Order matters: set ControlType before this property, because while the type is
            ' LOAD_UNLOAD any value passed is discarded and 100 is stored. Inputs below 1 are
            ' taken as fractions, so 0.4 is stored as 40, but exactly 1 is stored as 1.
            If m_ControlType = ControlTypes.LOAD_UNLOAD Then
                m_UnloadCapacity = 100
            ElseIf Value < 1.0# Then
                m_UnloadCapacity = Value * 100
            Else
                m_UnloadCapacity = Value
            End If
            RaiseEvent UnloadCapacityChanged(Me, New System.EventArgs)
        End Set
    End Property
    Public Property UnloadPower() As Double
        Get
            If m_ControlType = ControlTypes.LOAD_UNLOAD Then
                UnloadPower = 100
            Else
                UnloadPower = m_UnloadPower
            End If
        End Get
        Set(ByVal Value As Double)
            ' Same rules as UnloadCapacity. LOAD_UNLOAD forces 100, and a fraction below 1 is
            ' scaled to a percent.
            If m_ControlType = ControlTypes.LOAD_UNLOAD Then
                m_UnloadPower = 100
            ElseIf Value < 1.0# Then
                m_UnloadPower = Value * 100
            Else
                m_UnloadPower = Value
            End If
            RaiseEvent UnloadPowerChanged(Me, New System.EventArgs)
        End Set
    End Property
    Public Property NoLoadPower() As Double
        Get
            NoLoadPower = m_NoLoadPower
        End Get
        Set(ByVal Value As Double)
            ' A value below 1 is treated as a fraction and stored as a percent, so 0.2 becomes 20.
            ' This applies for every control type.
            If Value < 1.0# Then
                m_NoLoadPower = Value * 100
            Else
                m_NoLoadPower = Value
            End If
            RaiseEvent NoLoadPowerChanged(Me, New System.EventArgs)
        End Set
    End Property
    Public Property FullLoadPressureCutIn() As Double
        Get
            FullLoadPressureCutIn = m_FullLoadPressureCutIn
        End Get
        Set(ByVal Value As Double)
            m_FullLoadPressureCutIn = Value
            RaiseEvent FullLoadPressureCutInChanged(Me, New System.EventArgs)
        End Set
    End Property
    Public Property FullFlowPressureCutOut() As Double
        Get
            FullFlowPressureCutOut = m_FullFlowPressureCutOut
        End Get
        Set(ByVal Value As Double)
            m_FullFlowPressureCutOut = Value
            RaiseEvent FullFlowPressureCutOutChanged(Me, New System.EventArgs)
        End Set
    End Property
    Public Property ShutdownTimer() As Integer
        Get
            ShutdownTimer = m_ShutdownTimer
        End Get
        Set(ByVal Value As Integer)
            m_ShutdownTimer = Value
            RaiseEvent ShutdownTimerChanged(Me, New System.EventArgs)
        End Set
    End Property
    Public Property AfterCoolingType() As AfterCoolingTypes
        Get
            AfterCoolingType = m_AfterCoolingType
        End Get
        Set(ByVal Value As AfterCoolingTypes)
            m_AfterCoolingType = Value
            RaiseEvent AfterCoolingTypeChanged(Me, New System.EventArgs)
        End Set
    End Property
    Public Property MinSpeedPercent() As Double
        Get
            MinSpeedPercent = m_MinSpeedPercent
        End Get
        Set(ByVal Value As Double)
            m_MinSpeedPercent = Value
            RaiseEvent MinSpeedPercentChanged(Me, New System.EventArgs)
        End Set
    End Property
    Public Property MinSpeedPower() As Double
        Get
            MinSpeedPower = m_MinSpeedPower
        End Get
        Set(ByVal Value As Double)
            m_MinSpeedPower = Value
            RaiseEvent MinSpeedPowerChanged(Me, New System.EventArgs)
        End Set
    End Property
    Public Property MinSpeedCapacity() As Double
        Get
            MinSpeedCapacity = m_MinSpeedCapacity
        End Get
        Set(ByVal Value As Double)
            m_MinSpeedCapacity = Value
            RaiseEvent MinSpeedCapacityChanged(Me, New System.EventArgs)
        End Set
    End Property
    Public Property DriveMotor() As AirCompressorMotor
        Get
            DriveMotor = m_DriveMotor
        End Get
        Set(ByVal value As AirCompressorMotor)
            ' Replaces the motor reference directly. Unlike AirCoolerMotor, no change event is
            ' raised here.
            m_DriveMotor = value
        End Set
    End Property
    Public Property AirCoolerMotor() As AirCompressorMotor
        Get
            AirCoolerMotor = m_AirCoolerMotor
        End Get
        Set(ByVal value As AirCompressorMotor)
            m_AirCoolerMotor = value
            RaiseEvent AirCoolerMotorChanged(Me, New System.EventArgs)
        End Set
    End Property
    Public Property FullLoadKW() As Double
        Get
            FullLoadKW = m_FullLoadKW
        End Get
        Set(ByVal Value As Double)
            m_FullLoadKW = Value
            RaiseEvent FullLoadKWChanged(Me, New System.EventArgs)
        End Set
    End Property
    Public ReadOnly Property FullLoadKWCorr(ByVal site As AirCompressorSite) As Double
        Get
            ' Pulls elevation, ambient temperature and nominal supply pressure from the site and
            ' passes them to the explicit overload.
            Return FullLoadKWCorr(site.SiteElevation, site.AverageAmbientTemp, site.NominalSupplyPressure)
        End Get
    End Property
    Public ReadOnly Property FullLoadKWCorr(ByVal elevation As Double, ByVal temp As Double, ByVal opPressure As Double) As Double
        Get
            Dim slDPCorrPress As Double, slKWCorr As Double

            slKWCorr = FullLoadKW
            ' The atmospheric term the code labels "Atmosphere". It is 14.5 at zero elevation and
            ' falls as elevation rises.
            slDPCorrPress = 14.5 - 0.271875 * elevation / (460.0# + temp) 'Atmosphere
            ' Scales FullLoadKW by the ratio of one pressure-ratio expression at the operating
            ' point to the same expression at the rated point. At zero elevation with opPressure
            ' equal to FullLoadPressure the ratio is exactly 1, so the result equals FullLoadKW.
            slKWCorr = slKWCorr * (((opPressure + slDPCorrPress) / slDPCorrPress) ^ 0.2831541218637993 - 1) / _
                       (((m_FullLoadPressure + 14.5) / 14.5) ^ 0.2831541218637993 - 1)


            Return slKWCorr
        End Get
    End Property

    ''' <summary>
    ''' Compressor package power specified by the manufacturer at the rated capacity.
    ''' </summary>
    Public ReadOnly Property SpecificPackagePower(ByVal conn As Connection) As Double
        Get
            ' Returns 0 when the library has no row for this motor HP and the two type codes.
            Dim slPackagePower As Double = 0.0#

            Dim rsAirComp As ADODB.Recordset
            Dim cmdAirComp As New ADODB.Command
            Dim slMatchedPressure As Double = 300000
            Dim slRatedPressure As Double
            Dim slPackagePwr As Double
            Dim slRatedCapacity As Double
            Dim slSQLStmt As String
            ' The three ? placeholders are bound in order to drive motor HP, CompressorTypeAM and
            ' ControlTypeAM. The connection is owned by the caller and is left open.
            slSQLStmt = "SELECT SpecPackagePower, RatedPressure, RatedCapacity FROM CompressorLib WHERE "
            slSQLStmt = slSQLStmt & "HP=? AND IDCompType=?"
            slSQLStmt = slSQLStmt & " AND IDControlType=?"

            cmdAirComp.ActiveConnection = conn
            cmdAirComp.CommandText = slSQLStmt
            cmdAirComp.Parameters.Append(cmdAirComp.CreateParameter("HP", DataTypeEnum.adDouble, ParameterDirectionEnum.adParamInput, 0, m_DriveMotor.HP))
            cmdAirComp.Parameters.Append(cmdAirComp.CreateParameter("IDCompType", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 0, CompressorTypeAM))
            cmdAirComp.Parameters.Append(cmdAirComp.CreateParameter("IDControlType", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 0, ControlTypeAM))
            rsAirComp = cmdAirComp.Execute()

            'iterate through recordset to find the best match for the rated pressure
            Do Until rsAirComp.EOF
                slRatedPressure = SafeCDbl(rsAirComp.Fields("RatedPressure"))
                ' slMatchedPressure holds the rated pressure of the best row so far; the 300000
                ' start makes the first row win. Ties keep the earlier row.
                If System.Math.Abs(slRatedPressure - m_FullLoadPressure) < System.Math.Abs(slMatchedPressure - m_FullLoadPressure) Then
                    slMatchedPressure = slRatedPressure

                    slPackagePwr = SafeCDbl(rsAirComp.Fields("SpecPackagePower"))
                    slRatedCapacity = SafeCDbl(rsAirComp.Fields("RatedCapacity"))
                End If

                rsAirComp.MoveNext()
            Loop
            rsAirComp.Close()

            ' Still equal to the sentinel only if no row was read, so the default of 0 is
            ' returned.
            If slMatchedPressure <> 300000 Then
                slPackagePower = slPackagePwr

                ' Rescales the library value from the matched row's rated pressure to this unit's
                ' FullLoadPressure, using the same pressure-ratio expression as FullLoadKWCorr at
                ' 14.5.
                slPackagePower = slPackagePower * (((m_FullLoadPressure + 14.5) / 14.5) ^ 0.2831541218637993 - 1) / _
                    (((slMatchedPressure + 14.5) / 14.5) ^ 0.2831541218637993 - 1)

                ' The library value is scaled by RatedCapacity/100. For example, a library value
                ' of 20 at the same pressure with RatedCapacity 500 gives 20*5 = 100.
                slPackagePower = slPackagePower * (m_RatedCapacity / 100)
            End If

            Return slPackagePower
        End Get
    End Property

    ''' <summary>
    ''' Used by LoadFromDB when deriving FullLoadKW from brake horsepower. Only VSD units carry the
    ''' extra 0.95 factor.
    ''' </summary>
    Public ReadOnly Property DriveEfficiency() As Double
        Get
            If m_ControlType = ControlTypes.VSD Then
                DriveEfficiency = 0.95
            Else
                DriveEfficiency = 1
            End If
        End Get
    End Property
    ''' <summary>
    ''' Estimates delivered airflow from measured compressor kW plus fan kW. Here dCapRatio holds
    ''' the power fraction and slPowerRatio holds the resulting capacity fraction, which is finally
    ''' multiplied by corrected capacity.
    ''' </summary>
    Public Function KW2ACFM(ByVal dKW As Double, ByVal dFanKW As Double, ByRef Site As AirCompressorSite, _
                            Optional ByVal bUserInput As Boolean = True, Optional ByVal AdditionalStorage As Double = 0.0#, _
                            Optional ByVal OperatingPressure As Double = 0.0#) As Double
        Dim slACFMCapacityCorr As Double = RatedCapacityCorr(Site)
        Dim slKWCorr As Double, dCapRatio As Double, slPowerRatio As Double
        Dim slNoLoadPower As Double, slUnloadCapacity As Double
        Dim slUnloadPower As Double, slSysVolume As Double, slFCutOutPress As Double
        Dim slFCutInPress As Double, slDPCorrPress As Double, slLoadTime As Double
        Dim slValtwo As Double, slValthree As Double, slValfive As Double
        Dim dTemp As Double

        ' An OperatingPressure of 0 means "use the site's nominal supply pressure".
        If OperatingPressure = 0 Then
            slKWCorr = FullLoadKWCorr(Site)
        Else
            slKWCorr = FullLoadKWCorr(Site.SiteElevation, Site.AverageAmbientTemp, OperatingPressure)
        End If
        slNoLoadPower = NoLoadPower / 100
        slUnloadCapacity = UnloadCapacity / 100
        slUnloadPower = UnloadPower / 100
        ' AdditionalStorage adds to the site system volume only for this calculation. The site
        ' object is not changed.
        slSysVolume = Site.SystemVolume + AdditionalStorage
        slFCutOutPress = FullFlowPressureCutOut
        slFCutInPress = FullLoadPressureCutIn
        slDPCorrPress = 14.5 - 0.271875 * Site.SiteElevation / (460.0# + Site.AverageAmbientTemp)
        ' A non-positive corrected kW or measured kW gives a power fraction of 0. Otherwise the
        ' fraction is capped at 1, so readings above full load return full corrected capacity.
        If slKWCorr > 0 AndAlso dKW > 0 Then
            dCapRatio = System.Math.Min(1.0#, (dKW + dFanKW) / slKWCorr)
        Else
            dCapRatio = 0.0#
        End If

        ' Stand-by units deliver no flow whatever kW is passed in. An exact full-power fraction
        ' returns full capacity without consulting the curves.
        If m_OperatingMode = OperatingModes.STAND_BY Then
            slPowerRatio = 0.0#
        ElseIf dCapRatio = 1 Then
            slPowerRatio = 1.0#
        Else
            ' On/off control maps the power fraction one to one onto capacity.
            If Me.m_ControlType = ControlTypes.ON_OFF Then
                slPowerRatio = dCapRatio
            Else
                ' Power at or below the no-load fraction is treated as no delivered air for every
                ' type except ON_OFF.
                If dCapRatio <= slNoLoadPower Then
                    slPowerRatio = 0.0#
                Else
                    If m_ControlType = ControlTypes.INLET_MODULATION_NO_UNLOAD Then
                        ' Linear between no-load power and full power. With NoLoadPower 20 and a
                        ' power fraction 0.6, flow is (0.6-0.2)/0.8 = 0.5 of capacity.
                        slPowerRatio = (dCapRatio - slNoLoadPower) / (1 - slNoLoadPower)
                    Else
                        If m_ControlType = ControlTypes.VSD Then
                            Dim slMinSpeedPwrPct As Double = MinSpeedPower / 100
                            Dim slMinSpeedCapPct As Double = MinSpeedCapacity / 100
                            Dim slSlope As Double, slIntercept As Double
                            ' Inverse of the VSD line in ACFM2KW, breaking at the minimum-speed
                            ' power point. With MinSpeedPower 30 and MinSpeedCapacity 20, power
                            ' 0.65 gives slope 0.8/0.7 and a flow fraction of 0.6, while power
                            ' 0.15 gives 0.15*20/30 = 0.1.
                            If dCapRatio >= slMinSpeedPwrPct Then
                                slSlope = (1 - slMinSpeedCapPct) / (1 - slMinSpeedPwrPct)
                                slIntercept = 1 - slSlope
                            Else
                                slSlope = slMinSpeedCapPct / slMinSpeedPwrPct
                                slIntercept = 0.0#
                            End If
                            slPowerRatio = slSlope * dCapRatio + slIntercept
                        ElseIf m_ControlType = ControlTypes.VARIABLE_DISPLACEMENT_NO_UNLOAD Then
                            ' Inverse of ACFM2KW's quadratic curve for this type. With NoLoadPower
                            ' 20 and power 0.6, flow is sqrt(0.5), about 0.707.
                            slPowerRatio = Math.Sqrt((dCapRatio - slNoLoadPower) / (1 - slNoLoadPower))
                        Else
                            ' For LOAD_UNLOAD, UnloadPower reads 100, so the fraction 1 here means
                            ' every sub-full power fraction takes this branch.
                            If dCapRatio <= slUnloadPower Then
                                If m_ShutdownTimer > 0 Then
                                    ' Coefficients of a quadratic in slLoadTime: slValtwo is the
                                    ' squared term, slValthree the linear term and slValfive the
                                    ' constant. They combine the no-load fraction, the shutdown
                                    ' timer, the atmospheric term, corrected capacity and the
                                    ' storage volume times the pressure band.
                                    slValtwo = -slNoLoadPower * m_ShutdownTimer * slDPCorrPress
                                    slValthree = slNoLoadPower * m_ShutdownTimer * slDPCorrPress * slACFMCapacityCorr + 1 * slSysVolume * (slFCutOutPress - slFCutInPress)
                                    slValfive = -dCapRatio * slSysVolume * (slFCutOutPress - slFCutInPress) * slACFMCapacityCorr
                                    ' Takes the root with the positive square root. That root is
                                    ' divided by corrected capacity to give the flow fraction, but
                                    ' only when dTemp shows the timer would expire.
                                    slLoadTime = (-slValthree + Math.Sqrt(slValthree ^ 2 - 4 * slValtwo * slValfive)) / (2 * slValtwo)
                                    dTemp = slSysVolume * (slFCutOutPress - slFCutInPress) / (slDPCorrPress * slLoadTime)
                                    If dTemp >= m_ShutdownTimer Then
                                        slPowerRatio = slLoadTime / slACFMCapacityCorr
                                    Else
                                        slPowerRatio = slUnloadCapacity * (dCapRatio - slNoLoadPower) / (slUnloadPower - slNoLoadPower)
                                    End If
                                Else
                                    slPowerRatio = slUnloadCapacity * (dCapRatio - slNoLoadPower) / (slUnloadPower - slNoLoadPower)
                                End If
                                ' This block decides the final fraction unless the shutdown-timer
                                ' result applies. LOAD_UNLOAD uses the straight line from no-load
                                ' to full power, and the other unloading types scale by unload
                                ' capacity over the span from no-load to unload power.
                                If m_ShutdownTimer > 0 AndAlso dTemp >= m_ShutdownTimer Then
                                    ' The shutdown-timer result above stands.
                                ElseIf m_ControlType = ControlTypes.LOAD_UNLOAD Then
                                    slPowerRatio = (dCapRatio - slNoLoadPower) / (1 - slNoLoadPower)
                                Else
                                    slPowerRatio = slUnloadCapacity * (dCapRatio - slNoLoadPower) / (slUnloadPower - slNoLoadPower)
                                End If
                            Else
                                ' Above the unload point, inlet modulation with unload is linear
                                ' from (unload power, unload capacity) to (1, 1). The other types
                                ' use the square-root curve that inverts ACFM2KW's quadratic.
                                If m_ControlType = ControlTypes.INLET_MODULATION_WITH_UNLOAD Then
                                    slPowerRatio = 1.0# + (dCapRatio - 1.0#) * (1.0# - slUnloadCapacity) / (1.0# - slUnloadPower)
                                Else
                                    slPowerRatio = Math.Sqrt(1.0# - (1.0# - slUnloadCapacity ^ 2) * (1.0# - dCapRatio) / (1.0# - slUnloadPower))
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
        ' Converts the capacity fraction back to airflow using the temperature-corrected capacity.
        Return slPowerRatio * slACFMCapacityCorr
    End Function
    ''' <summary>
    ''' Estimates compressor kW for a required airflow. Here dCapRatio is the capacity fraction and
    ''' slPowerRatio the power fraction, which is multiplied by corrected full-load kW at the end.
    ''' </summary>
    Public Function ACFM2KW(ByVal dACFM As Double, ByRef Site As AirCompressorSite, Optional ByVal bUserInput As Boolean = True, _
                            Optional ByVal AdditionalStorage As Double = 0, Optional ByVal OperatingPressure As Double = 0) As Double
        Dim slACFMCapacityCorr As Double = RatedCapacityCorr(Site)
        Dim slKWCorr As Double, dCapRatio As Double, slPowerRatio As Double
        Dim slNoLoadPower As Double, slUnloadCapacity As Double
        Dim slUnloadPower As Double, slSysVolume As Double, slFCutOutPress As Double
        Dim slFCutInPress As Double, slDPCorrPress As Double
        Dim slValfive As Double, slValsix As Double


        If OperatingPressure = 0 Then
            slKWCorr = FullLoadKWCorr(Site)
        Else
            slKWCorr = FullLoadKWCorr(Site.SiteElevation, Site.AverageAmbientTemp, OperatingPressure)
        End If
        slNoLoadPower = NoLoadPower / 100
        slUnloadCapacity = UnloadCapacity / 100
        slUnloadPower = UnloadPower / 100
        slSysVolume = Site.SystemVolume + AdditionalStorage
        slFCutOutPress = FullFlowPressureCutOut
        slFCutInPress = FullLoadPressureCutIn
        slDPCorrPress = 14.5 - 0.271875 * Site.SiteElevation / (460.0# + Site.AverageAmbientTemp)
        ' A non-positive corrected capacity forces a capacity fraction of 0. Demand above capacity
        ' is capped at 1, giving full corrected kW.
        If slACFMCapacityCorr > 0 Then
            dCapRatio = System.Math.Min(1.0#, dACFM / slACFMCapacityCorr)
        Else
            dCapRatio = 0.0#
        End If
        If m_OperatingMode = OperatingModes.STAND_BY Then
            slPowerRatio = 0.0#
        ElseIf dCapRatio = 1 Then
            slPowerRatio = 1.0#
        Else
            If m_ControlType = ControlTypes.ON_OFF Then
                slPowerRatio = dCapRatio
            ElseIf dCapRatio = 0 Then
                ' Zero flow draws no power when a shutdown timer is set, when the call is user
                ' input, or when the site uses a sequencer. Otherwise the unit idles at its
                ' no-load fraction.
                If m_ShutdownTimer > 0 Or bUserInput = True Or Site.MultiCompressorControl = AirCompressorSite.MultiControlTypes.SEQUENCER Then
                    slPowerRatio = 0.0#
                Else
                    slPowerRatio = slNoLoadPower
                End If
            ElseIf m_ControlType = ControlTypes.INLET_MODULATION_NO_UNLOAD Then
                ' Straight line from no-load at zero flow to full power at full flow. With
                ' NoLoadPower 20 and a capacity fraction 0.5, power is 0.8*0.5+0.2 = 0.6.
                slPowerRatio = (1.0# - slNoLoadPower) * dCapRatio + slNoLoadPower
            Else
                If m_ControlType = ControlTypes.VSD Then
                    Dim slMinSpeedPwrPct As Double = MinSpeedPower / 100
                    Dim slMinSpeedCapPct As Double = MinSpeedCapacity / 100
                    Dim slSlope As Double, slIntercept As Double

                    ' The VSD curve breaks at the minimum-speed capacity point. With MinSpeedPower
                    ' 30 and MinSpeedCapacity 20, a flow of 0.6 gives slope 0.7/0.8, intercept
                    ' 0.125 and power 0.65. A flow of 0.1 is on the lower line and gives 0.1*1.5 =
                    ' 0.15.
                    If dCapRatio >= slMinSpeedCapPct Then
                        slSlope = (1.0# - slMinSpeedPwrPct) / (1.0# - slMinSpeedCapPct)
                        slIntercept = 1.0# - slSlope
                    Else
                        slSlope = slMinSpeedPwrPct / slMinSpeedCapPct
                        slIntercept = 0.0#
                    End If
                    slPowerRatio = slSlope * dCapRatio + slIntercept
                Else
                    If m_ControlType = ControlTypes.VARIABLE_DISPLACEMENT_NO_UNLOAD Then
                        ' Quadratic rise from the no-load fraction at zero flow to full power.
                        slPowerRatio = (1 - slNoLoadPower) * dCapRatio ^ 2 + slNoLoadPower
                    Else
                        ' For LOAD_UNLOAD, UnloadCapacity reads 100, so every flow below full
                        ' capacity lands in this branch.
                        If dCapRatio <= slUnloadCapacity Then
                            ' This branch sees only ratios other than 0 and 1. For a positive flow
                            ' below corrected capacity, neither flow term in these denominators is
                            ' zero. slValfive grows as flow falls, and it is compared with the
                            ' shutdown timer.
                            slValfive = slSysVolume * (slFCutOutPress - slFCutInPress) / (slDPCorrPress * dACFM)
                            slValsix = slSysVolume * (slFCutOutPress - slFCutInPress) / (slDPCorrPress * (slACFMCapacityCorr - dACFM))
                            If m_ShutdownTimer > 0 And slValfive > m_ShutdownTimer Then
                                ' When the timer is set and slValfive exceeds it, power is a
                                ' weighted blend: full power weighted by slValsix, and no-load
                                ' power weighted by the timer, over slValsix plus slValfive.
                                slPowerRatio = (1.0# * slValsix + slNoLoadPower * m_ShutdownTimer) / (slValsix + slValfive)
                            Else
                                If m_ControlType = ControlTypes.LOAD_UNLOAD Then
                                    slPowerRatio = (1.0# - slNoLoadPower) * dCapRatio + slNoLoadPower
                                Else
                                    ' Line from no-load power at zero flow to unload power at
                                    ' unload capacity. With unload capacity 40, unload power 60,
                                    ' NoLoadPower 20 and flow 0.2, power is (0.4/0.4)*0.2+0.2 =
                                    ' 0.4.
                                    slPowerRatio = (slUnloadPower - slNoLoadPower) / slUnloadCapacity * dCapRatio + slNoLoadPower
                                End If
                            End If
                        Else
                            If m_ControlType = ControlTypes.INLET_MODULATION_WITH_UNLOAD Then
                                slPowerRatio = 1.0# + (dCapRatio - 1.0#) * (1.0# - slUnloadPower) / (1.0# - slUnloadCapacity)
                            Else
                                ' Quadratic curve through (unload capacity, unload power) and (1,
                                ' 1). KW2ACFM's square-root branch solves this same expression for
                                ' flow.
                                slPowerRatio = 1.0# - (1.0# - dCapRatio ^ 2) * (1.0# - slUnloadPower) / (1.0# - slUnloadCapacity ^ 2)
                            End If
                        End If
                    End If
                End If
            End If
        End If

        ' The power fraction times site- and pressure-corrected full-load kW gives the kW
        ' estimate.
        ACFM2KW = slPowerRatio * slKWCorr
    End Function
    ' Clone copy. In an ICloneable interface.
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim NewClass As AirCompressor

        ' Fields are copied directly, so the copy raises no events, and handlers attached to the
        ' source are not attached to the copy.
        NewClass = New AirCompressor
        NewClass.m_CompressorID = m_CompressorID
        NewClass.m_Manufacturer = m_Manufacturer
        NewClass.m_Model = m_Model
        NewClass.m_SerialNum = m_SerialNum
        NewClass.m_CompressorType = m_CompressorType
        NewClass.m_FullLoadKW = m_FullLoadKW
        NewClass.m_FullLoadPressure = m_FullLoadPressure
        NewClass.m_RatedCapacity = m_RatedCapacity
        NewClass.m_OperatingMode = m_OperatingMode
        NewClass.m_ControlType = m_ControlType
        NewClass.m_UnloadCapacity = m_UnloadCapacity
        NewClass.m_UnloadPower = m_UnloadPower
        NewClass.m_NoLoadPower = m_NoLoadPower
        NewClass.m_FullLoadPressureCutIn = m_FullLoadPressureCutIn
        NewClass.m_FullFlowPressureCutOut = m_FullFlowPressureCutOut
        NewClass.m_ShutdownTimer = m_ShutdownTimer
        NewClass.m_AfterCoolingType = m_AfterCoolingType
        NewClass.m_MinSpeedPercent = m_MinSpeedPercent
        NewClass.m_MinSpeedPower = m_MinSpeedPower
        NewClass.m_MinSpeedCapacity = m_MinSpeedCapacity
        ' Motors are cloned rather than shared, so later motor edits on either compressor stay
        ' separate.
        NewClass.m_DriveMotor = CType(Me.m_DriveMotor.Clone, CALRENEX.AirCompressorMotor)

        NewClass.m_AirCoolerMotor = CType(Me.m_AirCoolerMotor.Clone, CALRENEX.AirCompressorMotor)

        Clone = NewClass
    End Function
    Public Overloads Sub LoadFromDB(ByVal ID As Integer, ByVal Index As Integer, ByVal Existing As Boolean, _
                           ByRef Conn As ADODB.Connection)
        Dim rs As ADODB.Recordset
        Dim cmd As New ADODB.Command
        Dim SQLStatement As String
        SQLStatement = "SELECT * FROM AirCompressorDetails WHERE " & _
                       "ID=? AND LineItem=?"
        cmd.ActiveConnection = Conn
        cmd.CommandText = SQLStatement
        cmd.Parameters.Append(cmd.CreateParameter("ID", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 0, ID))
        ' The line item is Index+1 when Existing is true and Index+11 otherwise. For example,
        ' Index 0 reads line item 1 or 11, so both sets share an ID without colliding. SaveToDB
        ' uses the same rule.
        cmd.Parameters.Append(cmd.CreateParameter("LineItem", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 0, Index + IIf(Existing, 1, 11)))
        rs = cmd.Execute()
        Call LoadFromDB(rs)
        rs.Close()
        rs = Nothing
    End Sub
    Public Overloads Sub LoadFromDB(ByRef rs As ADODB.Recordset)
        ' Stays 0 when the recordset is empty, which keeps the FullLoadKW derivation below from
        ' running.
        Dim dTempHP As Double = 0.0#
        'if the recordset isn't empty then assign the current database values to the variables
        If rs.EOF = False Then
            'this is for compressor data
            m_CompressorID = SafeCStr(rs.Fields("CompressorID"))
            m_Manufacturer = SafeCStr(rs.Fields("Manufacturer"))
            m_Model = SafeCStr(rs.Fields("Model"))
            m_SerialNum = SafeCStr(rs.Fields("SerialNum"))
            'configuration variables d
            m_CompressorType = SafeCInt(rs.Fields("CompressorType")) 'compressor ID in access database
            dTempHP = SafeCDbl(rs.Fields("RatedBHP"))
            m_FullLoadKW = SafeCDbl(rs.Fields("FullLoadKW"))
            m_FullLoadPressure = SafeCDbl(rs.Fields("FullLoadPressure"))
            m_RatedCapacity = SafeCDbl(rs.Fields("RatedCapacity"))
            m_OperatingMode = SafeCInt(rs.Fields("OperatingMode"))
            m_ControlType = SafeCInt(rs.Fields("ControlType"))
            m_UnloadCapacity = SafeCDbl(rs.Fields("UnloadCapacity"))
            m_UnloadPower = SafeCDbl(rs.Fields("UnloadPower"))
            m_NoLoadPower = SafeCDbl(rs.Fields("NoLoadPower"))
            m_FullLoadPressureCutIn = SafeCDbl(rs.Fields("CutInPressure"))
            m_FullFlowPressureCutOut = SafeCDbl(rs.Fields("CutOutPressure"))
            m_ShutdownTimer = SafeCInt(rs.Fields("ShutdownTimer"))
            m_AfterCoolingType = SafeCInt(rs.Fields("AfterCoolingType"))
            m_MinSpeedPercent = SafeCDbl(rs.Fields("MinSpeedPct"))
            m_MinSpeedPower = SafeCDbl(rs.Fields("MinSpeedPower"))
            m_MinSpeedCapacity = SafeCDbl(rs.Fields("MinSpeedCap"))

            ' Both motors read from the same row. The Boolean tells each motor which role's
            ' columns to use.
            m_DriveMotor.LoadFromDB(True, rs)
            m_AirCoolerMotor.LoadFromDB(False, rs)
        End If
        ' Derives FullLoadKW from brake horsepower only when no kW was stored. This depends on
        ' m_ControlType and the drive motor having been loaded first, through DriveEfficiency and
        ' Efficiency. With 100 BHP and efficiency 95, the result is 74.57/0.95, about 78.49, or
        ' about 82.63 for VSD.
        If m_FullLoadKW = 0.0# Then
            If dTempHP > 0.0# Then
                If m_DriveMotor.Efficiency > 0.0# Then
                    m_FullLoadKW = 0.7457 * dTempHP / (m_DriveMotor.Efficiency * DriveEfficiency / 100.0#)
                End If
            End If
        End If
    End Sub
    Public Overloads Sub SaveToDB(ByVal ID As Integer, ByVal Index As Integer, ByVal Existing As Boolean, _
                   ByRef Conn As ADODB.Connection)
        Dim rs As Recordset
        Dim cmd As New ADODB.Command
        Dim SQLStatement As String
        'create SQL statement
        SQLStatement = "SELECT * FROM AirCompressorDetails WHERE " & _
                       "ID=? AND LineItem=?"
        cmd.ActiveConnection = Conn
        cmd.CommandText = SQLStatement
        cmd.Parameters.Append(cmd.CreateParameter("ID", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 0, ID))
        cmd.Parameters.Append(cmd.CreateParameter("LineItem", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 0, Index + IIf(Existing, 1, 11)))
        rs = New Recordset
        ' Opened dynamic with pessimistic locking so the row can be added or edited in place and
        ' then committed with Update.
        rs.Open(cmd, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
        ' If no row exists for this ID and line item yet, a new one is created with both key
        ' columns set. That makes the row current, so the field-level SaveToDB writes into it.
        If rs.EOF Then
            rs.AddNew()
            rs.Fields("ID").Value = ID
            rs.Fields("LineItem").Value = Index + IIf(Existing, 1, 11)
        End If
        SaveToDB(rs)
        ' The field-level overload only sets values; the row is committed here.
        rs.Update()
        rs.Close()
        rs = Nothing
    End Sub
    Public Overloads Sub SaveToDB(ByRef rs As ADODB.Recordset)
        ' Writes nothing when no row is current. A caller using this overload directly must
        ' position or add the row and call Update itself.
        If rs.EOF = False Then
            'this is for compressor data
            rs.Fields("CompressorID").Value = m_CompressorID
            rs.Fields("Manufacturer").Value = m_Manufacturer
            rs.Fields("Model").Value = m_Model
            rs.Fields("SerialNum").Value = m_SerialNum
            'configuration variables
            rs.Fields("CompressorType").Value = m_CompressorType 'compressor ID in access Database
            rs.Fields("FullLoadKW").Value = m_FullLoadKW
            rs.Fields("FullLoadPressure").Value = m_FullLoadPressure
            rs.Fields("RatedCapacity").Value = m_RatedCapacity
            rs.Fields("OperatingMode").Value = m_OperatingMode
            rs.Fields("ControlType").Value = m_ControlType
            rs.Fields("UnloadCapacity").Value = m_UnloadCapacity
            rs.Fields("UnloadPower").Value = m_UnloadPower
            rs.Fields("NoLoadPower").Value = m_NoLoadPower
            rs.Fields("CutInPressure").Value = m_FullLoadPressureCutIn
            rs.Fields("CutOutPressure").Value = m_FullFlowPressureCutOut
            rs.Fields("ShutdownTimer").Value = m_ShutdownTimer
            rs.Fields("AfterCoolingType").Value = m_AfterCoolingType
            rs.Fields("MinSpeedPct").Value = m_MinSpeedPercent
            rs.Fields("MinSpeedPower").Value = m_MinSpeedPower
            rs.Fields("MinSpeedCap").Value = m_MinSpeedCapacity

            'motor related values
            m_DriveMotor.SaveToDB(True, rs)
            ' Motor columns go into the same row after the compressor columns, each motor choosing
            ' its columns by the Boolean role flag.
            m_AirCoolerMotor.SaveToDB(False, rs)
        End If
    End Sub
End Class
