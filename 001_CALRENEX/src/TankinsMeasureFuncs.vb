''' <summary>
''' Models refrigerated tanks for an energy-savings measure. It estimates per-tank cooling demand
''' and monthly electricity use for existing versus proposed insulation, and saves inputs and
''' results to a working database through ADODB. Each TankinsItem holds one tank type's
''' construction, location, insulation and monthly inputs. Its private chain of SolarTemp, the
''' U-value functions and CValue feeds MonthlyDemand, which MonthlyPowerConsumption and
''' TankWallPowerDemand scale by time and tank count. Weather, dew point, wind and
''' efficiency-adjustment values come from DatabaseFuncs lookups, each keyed by a zone resolved
''' again from CityID. TankinsMeasure holds an array of items saved under LineItem i + 1, and its
''' total functions read back the monthly rows that SaveMonthlyPowerSavings writes, so that method
''' must run first.
''' </summary>
Module TankinsMeasureFuncs
  ''' <summary>
  ''' DataID codes that tag rows of the DataPerMonth table, one row per ID, LineItem and code, with
  ''' a column per month. Codes 0 to 3 key the monthly inputs saved by SaveToDatabase, and 4 to 7
  ''' key the results written by SaveMonthlyPowerSavings.
  ''' </summary>
  Public Const AVG_REFRIGERANT_TEMP As Short = 0
  Public Const AVG_INSIDE_TEMP As Short = 1
  Public Const OPERATING_DAYS As Short = 2
  Public Const AVG_DAILY_MEAN_TEMP As Short = 3
  Public Const BASE_POWER_CONSUMPTION As Short = 4
  Public Const PROP_POWER_CONSUMPTION As Short = 5
  Public Const SAVE_POWER_CONSUMPTION As Short = 6
  Public Const NET_RADIATION_LOST As Short = 7

  ''' <summary>
  ''' One tank type's inputs and calculations. The index fields for colour, solar, wind, condenser,
  ''' pressure head and location are 1-based selectors read by the value functions and
  ''' MonthlyDemand. Monthly arrays are declared with 13 slots, but loading, saving and the month
  ''' calculations touch only slots 0 to 11, one per month.
  ''' </summary>
  <Serializable()> _
  Public Class TankinsItem
    Public Description As String
    Public CoolingEfficiency As Double
    Public NumOfTanks As Integer

    'Tank data
    'Tank Construction Material
    Public TankMaterial As String
    ''' <summary>
    ''' Conductivity is per inch of thickness, so a U factor is conductivity divided by thickness.
    ''' The constructor derives the three U factors once; after that they are stored and loaded as
    ''' independent fields, so changing a conductivity or thickness does not update them.
    ''' </summary>
    Public WallConductivity As Double
    Public JacketConductivity As Double
    Public RoofConductivity As Double
    Public WallThickness As Double
    Public JacketThickness As Double
    Public RoofThickness As Double
    Public WallUFactor As Double
    Public JacketUFactor As Double
    Public RoofUFactor As Double
    'Tank Dimensions
    Public CityID As Integer
    ''' <summary>
    ''' TankWallHeight is the full side height and TankJcktHeight the jacketed part of it. WallArea
    ''' uses their difference, so the jacket height should not exceed the wall height.
    ''' </summary>
    Public TankWallHeight As Double
    Public TankJcktHeight As Double
    Public TankRoofDiameter As Double
    ''' <summary>
    ''' A value of 1 selects the outdoor radiation formula in SaveMonthlyPowerSavings; any other
    ''' value selects the indoor one.
    ''' </summary>
    Public TankLocationIndex As Integer

    'Tank Location
    Public TankColorIndex As Integer
    ''' <summary>
    ''' Indices 1 to 4 map to fractions in SolarExposureValue and WindExposureValue; the constructor
    ''' defaults both to 3, which gives 0.66.
    ''' </summary>
    Public SolarExposureIndex As Integer
    Public WindExposureIndex As Integer
    Public CondensorTypeIndex As Integer
    Public PressureHeadTypeIndex As Integer
    'Existing insulation
    Public ExistInsulation As String
    ''' <summary>
    ''' The R value is multiplied by the wall or roof thickness in TankWallUValue and
    ''' TankRoofUValue, so it acts as a per-unit-thickness resistance; a zero value or thickness
    ''' adds no insulation layer.
    ''' </summary>
    Public ExistRValue As Double
    Public ExistWallThickness As Double
    Public ExistRoofThickness As Double
    'Proposed insulation
    Public PropInsulation As String
    Public PropRValue As Double
    Public PropWallThickness As Double
    Public PropRoofThickness As Double
    ''' <summary>
    ''' TankinsMeasure.SaveToDatabase rebuilds this from GetWarningMessages just before saving, so a
    ''' value set elsewhere is replaced on save.
    ''' </summary>
    Public WarningMessage As String

    'Weather data
    Public ReadOnly Property PeakMonth() As Double
      Get
        ' Resolves the weather zone from CityID, then reads the month number of peak conditions
        ' from TankinsWeatherdata; a negative zone leaves the result 0. CityID passes through a
        ' Short copy that is written back afterward, so it must fit the Short range.
        ' TankWallPowerDemand treats the value as 1-based.
        Dim RetValue As Double
        Dim TZoneID As Integer
        Dim TempID As Short

        TempID = Me.CityID
        TZoneID = DatabaseFuncs.LookupWeatherIDZone(TempID)
        Me.CityID = TempID

        If (TZoneID >= 0) Then
          RetValue = DatabaseFuncs.LookupIntegerField("PeakMonth", "TankinsWeatherdata", "ZoneID=" & TZoneID, 0, Nothing)
        End If
        Return RetValue
      End Get
    End Property
    'Peak Temperature (F)
    Public ReadOnly Property PeakTemp() As Double
      Get
        ' Uses the same zone lookup as PeakMonth and returns the zone's peak temperature, or 0
        ' when no zone is found. MonthlyDemand uses it in place of the monthly mean when computing
        ' peak demand.
        Dim RetValue As Double
        Dim TZoneID As Integer
        Dim TempID As Short

        TempID = Me.CityID
        TZoneID = DatabaseFuncs.LookupWeatherIDZone(TempID)
        Me.CityID = TempID

        If (TZoneID >= 0) Then
          RetValue = DatabaseFuncs.LookupFloatField("PeakTemp", "TankinsWeatherdata", "ZoneID=" & TZoneID, 0, Nothing)
        End If
        Return RetValue
      End Get
    End Property
    'Coincident dewpoint temperature
    Default Public ReadOnly Property DewTempDegC(ByVal CurMonth As Integer) As Double
      Get
        Dim Qry As Object
        Dim RetValue As Double
        Dim TZoneID As Integer
        Dim TempID As Short

        TempID = Me.CityID
        TZoneID = DatabaseFuncs.LookupWeatherIDZone(TempID)
        Me.CityID = TempID

        If (TZoneID >= 0) Then
          Qry = Utils.DMonthName(CurMonth)
          RetValue = DatabaseFuncs.LookupFloatField(Qry, "TankinsDewPointData", "ZoneID=" & TZoneID, 0, Nothing)
        End If
        Return RetValue
      End Get
    End Property

    'Tank input
    'Back Calc Monthly Data
    Private m_AvgDailyMeanTemp(12) As Double 'Avg Daily mean temperature °F
    ''' <summary>
    ''' The indexed accessors expose the monthly arrays with no range check, so an index outside 0
    ''' to 12 raises IndexOutOfRangeException. Unlike the other three arrays, the daily mean
    ''' temperature gets no constructor default and stays 0 until loaded or set.
    ''' </summary>
    Public Property AvgDailyMeanTemp(ByVal Idx As Integer) As Double
      Get
        Return m_AvgDailyMeanTemp(Idx)
      End Get
      Set(ByVal Value As Double)
        m_AvgDailyMeanTemp(Idx) = Value
      End Set
    End Property
    Private m_AvgRefrigerantTemp(12) As Double 'Avg chilled water / glycol temperature °F
    Public Property AvgRefrigerantTemp(ByVal Idx As Integer) As Double
      Get
        Return m_AvgRefrigerantTemp(Idx)
      End Get
      Set(ByVal Value As Double)
        m_AvgRefrigerantTemp(Idx) = Value
      End Set
    End Property
    Private m_AvgInsideTemp(12) As Double 'Average inside tank temperature °F
    Public Property AvgInsideTemp(ByVal Idx As Integer) As Double
      Get
        Return m_AvgInsideTemp(Idx)
      End Get
      Set(ByVal Value As Double)
        m_AvgInsideTemp(Idx) = Value
      End Set
    End Property
    Private m_OperDaysMonth(12) As Double 'Operating days per month days
    Public Property OperDaysMonth(ByVal Idx As Integer) As Double
      Get
        Return m_OperDaysMonth(Idx)
      End Get
      Set(ByVal Value As Double)
        m_OperDaysMonth(Idx) = Value
      End Set
    End Property

    ''' <summary>
    ''' The constructor sets a default of 1.2 kW/ton cooling efficiency, the same figure
    ''' GetWarningMessages uses as its threshold. It also sets a 0.105 in stainless wall with
    ''' conductivity 324, which gives each U factor 324 / 0.105 ≈ 3085.7.
    ''' </summary>
    Public Sub New()
      CoolingEfficiency = 1.2
      TankMaterial = "Stainless Steel"
      WallConductivity = 324 'Btu-in/(hr-ft^2-°F)
      JacketConductivity = 324 'Btu-in/(hr-ft^2-°F)
      RoofConductivity = 324 'Btu-in/(hr-ft^2-°F)
      WallThickness = 0.105 'in
      JacketThickness = 0.105 'in
      RoofThickness = 0.105 'in
      WallUFactor = WallConductivity / WallThickness
      JacketUFactor = JacketConductivity / JacketThickness
      RoofUFactor = RoofConductivity / RoofThickness

      SolarExposureIndex = 3
      WindExposureIndex = 3

      Dim ff As Integer

      ' The loops fill all 13 slots, including slot 12 that no month uses, with 33 °F refrigerant,
      ' 50 °F inside and 24 operating days. These equal the warning thresholds, so the defaults
      ' raise no warnings.
      For ff = LBound(m_AvgRefrigerantTemp) To UBound(m_AvgRefrigerantTemp)
        m_AvgRefrigerantTemp(ff) = 33
      Next

      For ff = LBound(m_AvgInsideTemp) To UBound(m_AvgInsideTemp)
        m_AvgInsideTemp(ff) = 50
      Next

      For ff = LBound(m_OperDaysMonth) To UBound(m_OperDaysMonth)
        m_OperDaysMonth(ff) = 24
      Next

    End Sub

    ''' <summary>
    ''' Returns 0.15, 0.225 or 0.3 for indices 1 to 3, and 0 for any other index, which zeroes both
    ''' solar terms in SolarTemp.
    ''' </summary>
    Public Function TankColorValue() As Double
      If TankColorIndex = 1 Then
        TankColorValue = 0.15 'White or Aluminized Sheet Metal 06Sep2012
      ElseIf TankColorIndex = 2 Then
        TankColorValue = 0.225 'Medium colors (not corroded) 06Sep2012
      ElseIf TankColorIndex = 3 Then
        TankColorValue = 0.3 'Dark colors (blue or grey) (not corroded 06Sep2012
      End If
    End Function
    ''' <summary>
    ''' Index 1 yields 0.001 rather than 0, so for indices 1 to 4 the solar term never vanishes
    ''' entirely; any other index returns 0.
    ''' </summary>
    Public Function SolarExposureValue() As Double
      If SolarExposureIndex = 1 Then
        SolarExposureValue = 0.001 'Exposed to Sun 0% Covered (ex: moving tanks) 06Sep2012
      ElseIf SolarExposureIndex = 2 Then
        SolarExposureValue = 0.33 'Exposed to Sun 33% Covered (ex: Moving Tank near other tanks) 06Sep2012
      ElseIf SolarExposureIndex = 3 Then
        SolarExposureValue = 0.66 'Exposed to Sun 66% Covered (ex: Stationary tanks) (slight 35 chg) 06Sep2012
      ElseIf SolarExposureIndex = 4 Then
        SolarExposureValue = 1 'Covered at all times (ex: Indoor installations) (no chg) 06Sep2012
      End If
    End Function
    ''' <summary>
    ''' The result weights the wind-dependent part of the outside surface coefficient in the U-value
    ''' functions. A value of 1 applies the full wind polynomial, 0.001 nearly removes it, and any
    ''' index outside 1 to 4 returns 0, leaving the coefficient at exactly 1.65.
    ''' </summary>
    Public Function WindExposureValue() As Double
      If WindExposureIndex = 1 Then
        WindExposureValue = 0.001 '0% Covered
      ElseIf WindExposureIndex = 2 Then
        WindExposureValue = 0.33 '33% Covered
      ElseIf WindExposureIndex = 3 Then
        WindExposureValue = 0.66 '66% Covered (slight 35 chg)
      ElseIf WindExposureIndex = 4 Then
        WindExposureValue = 1 '100% Covered (no chg)
      End If
    End Function

    ''' <summary>
    ''' Reads the TankinsMeasure row for this ID and LineItem; when none exists, every field keeps
    ''' its current value. The four monthly input arrays are loaded only when the main row exists,
    ''' and each keeps its values if its DataPerMonth row is absent. The recordset is closed in both
    ''' cases.
    ''' </summary>
    Public Sub LoadFromDatabase(ByRef iID As Short, ByVal LineItem As Integer)
      Dim sqlQuery As String
      Dim TankinsMeasure As ADODB.Recordset

      sqlQuery = "SELECT * FROM TankinsMeasure WHERE ID=" & iID & " And LineItem=" & LineItem
      TankinsMeasure = GlobalVars.WorkingDatabase.Execute(sqlQuery)
      If Not TankinsMeasure.EOF Then
        Me.Description = Utils.SafeCStr(TankinsMeasure.Fields("Description"))
        Me.CoolingEfficiency = Utils.SafeCDbl(TankinsMeasure.Fields("CoolingEfficiency"))
        Me.NumOfTanks = Utils.SafeCInt(TankinsMeasure.Fields("NumberOfTanks"))

        Me.TankMaterial = Utils.SafeCStr(TankinsMeasure.Fields("TankMaterial"))
        Me.WallConductivity = Utils.SafeCDbl(TankinsMeasure.Fields("WallConductivity"))
        Me.JacketConductivity = Utils.SafeCDbl(TankinsMeasure.Fields("JacketConductivity"))
        Me.RoofConductivity = Utils.SafeCDbl(TankinsMeasure.Fields("RoofConductivity"))
        Me.WallThickness = Utils.SafeCDbl(TankinsMeasure.Fields("WallThickness"))
        Me.JacketThickness = Utils.SafeCDbl(TankinsMeasure.Fields("JacketThickness"))
        Me.RoofThickness = Utils.SafeCDbl(TankinsMeasure.Fields("RoofThickness"))
        Me.WallUFactor = Utils.SafeCDbl(TankinsMeasure.Fields("WallUFactor"))
        Me.JacketUFactor = Utils.SafeCDbl(TankinsMeasure.Fields("JacketUFactor"))
        Me.RoofUFactor = Utils.SafeCDbl(TankinsMeasure.Fields("RoofUFactor"))
        Me.CityID = Utils.SafeCInt(TankinsMeasure.Fields("CityID"))
        Me.TankWallHeight = Utils.SafeCDbl(TankinsMeasure.Fields("TankWallHeight"))
        Me.TankJcktHeight = Utils.SafeCDbl(TankinsMeasure.Fields("TankJacketHeight"))
        Me.TankRoofDiameter = Utils.SafeCDbl(TankinsMeasure.Fields("TankRoofDiameter"))
        Me.TankLocationIndex = Utils.SafeCInt(TankinsMeasure.Fields("TankLocationIndex"))
        Me.TankColorIndex = Utils.SafeCInt(TankinsMeasure.Fields("TankColorIndex"))
        Me.SolarExposureIndex = Utils.SafeCInt(TankinsMeasure.Fields("SolarExposureIndex"))
        Me.WindExposureIndex = Utils.SafeCInt(TankinsMeasure.Fields("WindExposureIndex"))
        Me.CondensorTypeIndex = Utils.SafeCInt(TankinsMeasure.Fields("CondensorTypeIndex"))
        Me.PressureHeadTypeIndex = Utils.SafeCInt(TankinsMeasure.Fields("PressureHeadTypeIndex"))

        Me.ExistInsulation = Utils.SafeCStr(TankinsMeasure.Fields("ExistingInsulation"))
        Me.ExistRValue = Utils.SafeCDbl(TankinsMeasure.Fields("ExistingRValue"))
        Me.ExistWallThickness = Utils.SafeCDbl(TankinsMeasure.Fields("ExistingWallThickness"))
        Me.ExistRoofThickness = Utils.SafeCDbl(TankinsMeasure.Fields("ExistingRoofThickness"))
        Me.PropInsulation = Utils.SafeCStr(TankinsMeasure.Fields("ProposedInsulation"))
        Me.PropRValue = Utils.SafeCDbl(TankinsMeasure.Fields("ProposedRValue"))
        Me.PropWallThickness = Utils.SafeCDbl(TankinsMeasure.Fields("ProposedWallThickness"))
        Me.PropRoofThickness = Utils.SafeCDbl(TankinsMeasure.Fields("ProposedRoofThickness"))

        Me.WarningMessage = Utils.SafeCStr(TankinsMeasure.Fields("WarningMessage"))

        'Retrieve monthly data
        Me.LoadArrayFromDatabase(iID, LineItem, AVG_DAILY_MEAN_TEMP, m_AvgDailyMeanTemp) '"AvgDailyMeanTemp"
        Me.LoadArrayFromDatabase(iID, LineItem, AVG_REFRIGERANT_TEMP, m_AvgRefrigerantTemp) '"AvgRefrigerantTemp"
        Me.LoadArrayFromDatabase(iID, LineItem, AVG_INSIDE_TEMP, m_AvgInsideTemp) '"AvgInsideTemp"
        Me.LoadArrayFromDatabase(iID, LineItem, OPERATING_DAYS, m_OperDaysMonth) '"OperDaysMonth"
      End If
      TankinsMeasure.Close()
    End Sub
    ''' <summary>
    ''' Computes and stores four monthly series for the given key, each multiplied by NumOfTanks.
    ''' The radiation term uses the outdoor formula when TankLocationIndex is 1 and the indoor one
    ''' otherwise; because IIf evaluates both branches, both formulas run each month. Base is
    ''' existing-insulation consumption minus radiation, proposed is unadjusted, and savings is
    ''' their difference, each floored at 0.
    ''' </summary>
    Public Sub SaveMonthlyPowerSavings(ByRef iID As Short, ByVal LineItem As Integer)
      Dim MonthlyBasePowerConsumption(12) As Double
      Dim MonthlyPropPowerConsumption(12) As Double
      Dim MonthlySavePowerConsumption(12) As Double
      Dim MonthlyNetRadiationLost(12) As Double
      Dim CurMonth As Short
      Dim Value As Double
      Dim BasePowerConsumption As Double
      Dim PropPowerConsumption As Double

      For CurMonth = 0 To 11
        Value = IIf(Me.TankLocationIndex = 1, Me.MonthlyNetRadiationLost(CurMonth), Me.MonthlyInsideNetRadiationLost(CurMonth)) * Me.NumOfTanks
        BasePowerConsumption = Me.MonthlyPowerConsumption(CurMonth, True) * Me.NumOfTanks
        PropPowerConsumption = Me.MonthlyPowerConsumption(CurMonth, False) * Me.NumOfTanks
        MonthlyNetRadiationLost(CurMonth) = Value
        ' Example: base 5000 kWh and radiation 300 give 4700; proposed 3000 then gives savings
        ' 1700. A negative radiation value, which occurs when outside air is warmer than the tank
        ' interior, raises the base figure instead.
        MonthlyBasePowerConsumption(CurMonth) = Math.Max(BasePowerConsumption - Value, 0)
        MonthlyPropPowerConsumption(CurMonth) = Math.Max(PropPowerConsumption, 0)
        MonthlySavePowerConsumption(CurMonth) = Math.Max(MonthlyBasePowerConsumption(CurMonth) - MonthlyPropPowerConsumption(CurMonth), 0)

        ' When proposed exceeds base, all three consumption figures for the month are stored as 0
        ' rather than as a negative saving, while the radiation value is still kept. Example: base
        ' 4700 and proposed 4800 store 0, 0 and 0.
        If MonthlyPropPowerConsumption(CurMonth) > MonthlyBasePowerConsumption(CurMonth) Then
          MonthlyBasePowerConsumption(CurMonth) = 0
          MonthlyPropPowerConsumption(CurMonth) = 0
          MonthlySavePowerConsumption(CurMonth) = 0
        End If
      Next
      ' These rows are what GetExistingTotalPowerConsumption and GetProposedTotalPowerConsumption
      ' read, so the totals reflect only the last run of this method.
      Me.SaveArrayToDatabase(iID, LineItem, NET_RADIATION_LOST, MonthlyNetRadiationLost) '"MonthlyNetRadiationLost"
      Me.SaveArrayToDatabase(iID, LineItem, BASE_POWER_CONSUMPTION, MonthlyBasePowerConsumption) '"MonthlyBasePowerConsumption"
      Me.SaveArrayToDatabase(iID, LineItem, PROP_POWER_CONSUMPTION, MonthlyPropPowerConsumption) '"MonthlyCheckPowerConsumption"
      Me.SaveArrayToDatabase(iID, LineItem, SAVE_POWER_CONSUMPTION, MonthlySavePowerConsumption) '"MonthlySavingsPowerConsumption"
    End Sub

    ''' <summary>
    ''' Copies the 12 month columns of the matching DataPerMonth row into slots 0 to 11 of the
    ''' array. The array needs at least 12 slots, slot 12 is never touched, and the array is left
    ''' unchanged when no row exists.
    ''' </summary>
    Public Sub LoadArrayFromDatabase(ByRef iID As Short, ByVal LineItem As Integer, ByVal DataID As Short, ByRef SourceArray() As Double)
      Dim sqlQuery As String
      Dim DataPerMonth As ADODB.Recordset
      Dim CurrentMonth As Short

      sqlQuery = "SELECT * FROM DataPerMonth" & " WHERE ID=" & iID & " And LineItem=" & LineItem & " And DataID=" & DataID
      DataPerMonth = GlobalVars.WorkingDatabase.Execute(sqlQuery)
      If Not DataPerMonth.EOF Then
        For CurrentMonth = 0 To 11
          SourceArray(CurrentMonth) = Utils.SafeCDbl(DataPerMonth.Fields(Utils.DMonthName(CurrentMonth)))
        Next
      End If
      DataPerMonth.Close()
    End Sub
    ''' <summary>
    ''' Upserts the main row. It opens a dynamic cursor with pessimistic locking, adds a row with ID
    ''' and LineItem when none matches, writes every field and calls Update. The monthly input
    ''' arrays are then saved the same way; computed results are saved only by
    ''' SaveMonthlyPowerSavings.
    ''' </summary>
    Public Sub SaveToDatabase(ByRef iID As Short, ByVal LineItem As Integer)
      Dim sqlQuery As String
      Dim TankinsMeasure As New ADODB.Recordset

      sqlQuery = "SELECT * FROM TankinsMeasure WHERE ID=" & iID & " AND LineItem=" & LineItem
      TankinsMeasure.Open(sqlQuery, GlobalVars.WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
      If TankinsMeasure.EOF Then
        TankinsMeasure.AddNew()
        TankinsMeasure.Fields("ID").value = iID
        TankinsMeasure.Fields("LineItem").value = LineItem
      End If
      TankinsMeasure.Fields("Description").value = Me.Description
      TankinsMeasure.Fields("CoolingEfficiency").value = Me.CoolingEfficiency
      TankinsMeasure.Fields("NumberOfTanks").value = Me.NumOfTanks

      TankinsMeasure.Fields("TankMaterial").value = Me.TankMaterial
      TankinsMeasure.Fields("WallConductivity").value = Me.WallConductivity
      TankinsMeasure.Fields("JacketConductivity").value = Me.JacketConductivity
      TankinsMeasure.Fields("RoofConductivity").value = Me.RoofConductivity
      TankinsMeasure.Fields("WallThickness").value = Me.WallThickness
      TankinsMeasure.Fields("JacketThickness").value = Me.JacketThickness
      TankinsMeasure.Fields("RoofThickness").value = Me.RoofThickness
      TankinsMeasure.Fields("WallUFactor").value = Me.WallUFactor
      TankinsMeasure.Fields("JacketUFactor").value = Me.JacketUFactor
      TankinsMeasure.Fields("RoofUFactor").value = Me.RoofUFactor
      TankinsMeasure.Fields("CityID").value = Me.CityID
      TankinsMeasure.Fields("TankWallHeight").value = Me.TankWallHeight
      TankinsMeasure.Fields("TankJacketHeight").value = Me.TankJcktHeight
      TankinsMeasure.Fields("TankRoofDiameter").value = Me.TankRoofDiameter
      TankinsMeasure.Fields("TankLocationIndex").value = Me.TankLocationIndex
      TankinsMeasure.Fields("TankColorIndex").value = Me.TankColorIndex
      TankinsMeasure.Fields("SolarExposureIndex").value = Me.SolarExposureIndex
      TankinsMeasure.Fields("WindExposureIndex").value = Me.WindExposureIndex
      TankinsMeasure.Fields("CondensorTypeIndex").value = Me.CondensorTypeIndex
      TankinsMeasure.Fields("PressureHeadTypeIndex").value = Me.PressureHeadTypeIndex
      TankinsMeasure.Fields("ExistingInsulation").value = Me.ExistInsulation
      TankinsMeasure.Fields("ExistingRValue").value = Me.ExistRValue
      TankinsMeasure.Fields("ExistingWallThickness").value = Me.ExistWallThickness
      TankinsMeasure.Fields("ExistingRoofThickness").value = Me.ExistRoofThickness
      TankinsMeasure.Fields("ProposedInsulation").value = Me.PropInsulation
      TankinsMeasure.Fields("ProposedRValue").value = Me.PropRValue
      TankinsMeasure.Fields("ProposedWallThickness").value = Me.PropWallThickness
      TankinsMeasure.Fields("ProposedRoofThickness").value = Me.PropRoofThickness
      TankinsMeasure.Fields("WarningMessage").value = Me.WarningMessage
      TankinsMeasure.Update()
      TankinsMeasure.Close()

      'Save monthly data
      Me.SaveArrayToDatabase(iID, LineItem, AVG_DAILY_MEAN_TEMP, m_AvgDailyMeanTemp) '"AvgDailyMeanTemp"
      Me.SaveArrayToDatabase(iID, LineItem, AVG_REFRIGERANT_TEMP, m_AvgRefrigerantTemp) '"AvgRefrigerantTemp"
      Me.SaveArrayToDatabase(iID, LineItem, AVG_INSIDE_TEMP, m_AvgInsideTemp) '"AvgInsideTemp"
      Me.SaveArrayToDatabase(iID, LineItem, OPERATING_DAYS, m_OperDaysMonth) '"OperDaysMonth"

    End Sub

    ''' <summary>
    ''' Uses the same upsert pattern for one DataPerMonth row keyed by ID, LineItem and DataID; an
    ''' existing row is overwritten month by month from slots 0 to 11.
    ''' </summary>
    Private Sub SaveArrayToDatabase(ByRef iID As Short, ByVal LineItem As Integer, ByVal DataID As Short, ByRef SourceArray() As Double)
      Dim sqlQuery As String
      Dim DataPerMonth As New ADODB.Recordset
      Dim CurrentMonth As Short

      sqlQuery = "SELECT * FROM DataPerMonth" & " WHERE ID=" & iID & " AND LineItem=" & LineItem & " AND DataID=" & DataID
      DataPerMonth.Open(sqlQuery, GlobalVars.WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
      If DataPerMonth.EOF Then
        DataPerMonth.AddNew()
        DataPerMonth.Fields("ID").Value = iID
        DataPerMonth.Fields("LineItem").Value = LineItem
        DataPerMonth.Fields("DataID").Value = DataID
      End If
      For CurrentMonth = 0 To 11
        DataPerMonth.Fields(Utils.DMonthName(CurrentMonth)).value = SourceArray(CurrentMonth)
      Next
      DataPerMonth.Update()
      DataPerMonth.Close()
    End Sub

    ''' <summary>
    ''' Builds a string in which each triggered message is prefixed with a comma, so an empty string
    ''' means no warnings. TankinsMeasure.SaveToDatabase later turns the commas into HTML line
    ''' breaks.
    ''' </summary>
    Public Function GetWarningMessages() As String
      Dim AvgInsideTempUnderMinimum As Integer
      Dim AvgRefrigerantTempUnderMinimum As Integer
      Dim ff As Integer

      If Me.CoolingEfficiency > 1.2 Then '1.2 kw/ton value based on variation of Engage Tankins monthly input value w/o automatic updates over existing database as listed in TWA.mdb/TankinsMonthlyData.
        GetWarningMessages = GetWarningMessages & ",Supporting Documentation Required - In one or more cases, the standard rated cooling efficiency is higher than the default value (1.2 kW/ton)"
      End If

      ' Any single month over 24 operating days adds the message once, because Exit For stops at
      ' the first such month.
      For ff = LBound(m_OperDaysMonth) To UBound(m_OperDaysMonth)
        If Me.m_OperDaysMonth(ff) > 24 Then 'Operating days rated in a month as set in the Engage Tankins.exe monthly input value
          GetWarningMessages = GetWarningMessages & ",Supporting Documentation Required - In one or more cases, operating days per month exceed the default value (24 days/month)"
          Exit For
        End If
      Next

      ' The inside and refrigerant temperature checks each allow one cold month: two or more
      ' months below the limit trigger the message. The loops cover all 13 slots, and slot 12 is
      ' not loaded from the database, so it holds whatever the constructor or the indexed property
      ' put there.
      AvgInsideTempUnderMinimum = 0
      For ff = LBound(m_AvgInsideTemp) To UBound(m_AvgInsideTemp)
        If Me.m_AvgInsideTemp(ff) < 50 Then 'Average inside tank temperature limit 50 degree F as set in the Engage Tankins.exe monthly input value
          AvgInsideTempUnderMinimum += 1
        End If
      Next
      If AvgInsideTempUnderMinimum > 1 Then
        GetWarningMessages = GetWarningMessages & ",Supporting Documentation Required - In one or more cases, average inside tank temperature is below the default value (50°F) for more than the allowable one month of cold stabilization"
      End If

      AvgRefrigerantTempUnderMinimum = 0
      For ff = LBound(m_AvgRefrigerantTemp) To UBound(m_AvgRefrigerantTemp)
        If Me.m_AvgRefrigerantTemp(ff) < 33 Then 'Average chilled water / glycol temperature limit 33 degree F as set in the Engage Tankins.exe monthly input value
          AvgRefrigerantTempUnderMinimum += 1
        End If
      Next
      If AvgRefrigerantTempUnderMinimum > 1 Then
        GetWarningMessages = GetWarningMessages & ",Supporting Documentation Required - In one or more cases, average glycol / chilled water temperature is below the default value (33°F) for more than the allowable one month of cold stabilization"
      End If

    End Function

    ''' <summary>
    ''' Net far-infrared exchange per tank for outdoor tanks. Both fluxes use σT⁴ with σ = 5.67e-8
    ''' and temperatures converted from °F to K, and the outdoor flux is further scaled by a
    ''' dew-point-dependent factor. Each flux is multiplied by operating hours and an absorptivity
    ''' of 0.15. The difference, times the area in m², is divided by 1000, halved and rounded with
    ''' CInt.
    ''' </summary>
    Public Function MonthlyNetRadiationLost(ByVal CurMonth As Integer) As Double
      'Tank Surface Area
      Dim TankSurfaceAreaM2 As Double
      Dim TankSurfaceArea As Double
      Dim AvgMeanTempDegC As Double
      Dim DewTempDegC As Double
      Dim TankWallExternalRadiationHeatFlux As Double
      Dim TankWallMonthlyExternalRadiationHeatFlux As Double
      Dim TankWallMonthlyAbsorbedRadiationHeatFlux As Double
      Dim InsideWallMonthlyExternalRadiationHeatFlux As Double
      Dim InsideWallExternalRadiationHeatFlux As Double
      Dim InsideTempDegC As Double
      Dim RadiationLost As Double
      Dim OperDaysCurMonthHours As Integer

      ' Area is the side wall plus one roof disc in square feet, converted at 0.092903 m² per ft².
      ' Example: height 10 and diameter 8 give 251.33 + 50.27 = 301.59 ft², about 28.02 m².
      TankSurfaceArea = Me.TankWallHeight * Math.PI * Me.TankRoofDiameter + (Math.PI * ((Me.TankRoofDiameter / 2) ^ 2)) 'Tank surface area ft^2
      TankSurfaceAreaM2 = TankSurfaceArea * 0.092903 'Tank surface area m^2

      AvgMeanTempDegC = (Me.AvgDailyMeanTemp(CurMonth) - 32) * 0.5555555555555556 'Outdoor temperature (°C) tank solar heat gains / Tout as calculated in Tankins.dxt
      DewTempDegC = Me.DewTempDegC(CurMonth) 'Dew point temperature Tdew
      ' Me.DewTempDegC(CurMonth) runs its database lookup again here, separately from the local
      ' variable of the same name.
      TankWallExternalRadiationHeatFlux = (0.741 + 0.0062 * Me.DewTempDegC(CurMonth)) * (AvgMeanTempDegC + 273.15) ^ 4 * 0.0000000567 'hourly far-infrared radiation heat flux to the vertical surface of a tank
      ' Assigning to the Integer rounds the product; 24 operating days give 576 hours.
      OperDaysCurMonthHours = Me.OperDaysMonth(CurMonth) * 24
      TankWallMonthlyExternalRadiationHeatFlux = OperDaysCurMonthHours * TankWallExternalRadiationHeatFlux 'kJ/m^2 New Tankins calc in Tanks.dxt
      'Tank surface radiative absorptivity (%) 1 100%, 0.85 85%, 0.6 60%, 0.2 20%
      Dim TankWallAbsorptivity As Double
      TankWallAbsorptivity = 0.15
      TankWallMonthlyAbsorbedRadiationHeatFlux = TankWallAbsorptivity * TankWallMonthlyExternalRadiationHeatFlux
      InsideTempDegC = (Me.AvgInsideTemp(CurMonth) - 32) * 0.5555555555555556 'Inside tank temperature °C tank solar heat gains / Tin as calculated in Tankins.dxt

      InsideWallExternalRadiationHeatFlux = (InsideTempDegC + 273.15) ^ 4 * 0.0000000567
      InsideWallMonthlyExternalRadiationHeatFlux = InsideWallExternalRadiationHeatFlux * TankWallAbsorptivity * OperDaysCurMonthHours

      ' A positive result means the interior radiates more than the wall absorbs from outside;
      ' when outside is warmer, the result is negative.
      RadiationLost = (InsideWallMonthlyExternalRadiationHeatFlux - TankWallMonthlyAbsorbedRadiationHeatFlux) * TankSurfaceAreaM2 / 1000 * 0.5
      Dim ReturnValue As Double
      ReturnValue = CInt(RadiationLost)
      Return ReturnValue
    End Function

    ''' <summary>
    ''' Indoor counterpart of MonthlyNetRadiationLost, with the same steps except that the outside
    ''' flux has no dew-point factor. Example: 68 °F outside (293.15 K, 418.74 W/m²) and 50 °F
    ''' inside (283.15 K, 364.46 W/m²) over 576 hours with absorptivity 0.15 give 31489 - 36179 =
    ''' -4690. Times 28.02 m², divided by 1000 and halved, that is -65.7, returned as -66.
    ''' </summary>
    Public Function MonthlyInsideNetRadiationLost(ByVal CurMonth As Integer) As Double
      Dim AvgMeanTempDegC As Double
      AvgMeanTempDegC = (Me.AvgDailyMeanTemp(CurMonth) - 32) * 0.5555555555555556  'Outdoor temperature (°C) as calculated in Tankins.dxt
      Dim TankWallExternalRadiationHeatFlux As Double
      TankWallExternalRadiationHeatFlux = (AvgMeanTempDegC + 273.15) ^ 4 * 0.0000000567 'hourly far-infrared radiation heat flux to the vertical surface of a tank

      Dim OperDaysCurMonthHours As Integer
      OperDaysCurMonthHours = Me.OperDaysMonth(CurMonth) * 24
      Dim TankWallMonthlyExternalRadiationHeatFlux As Double
      TankWallMonthlyExternalRadiationHeatFlux = OperDaysCurMonthHours * TankWallExternalRadiationHeatFlux 'kJ/m^2 New Tankins calc in Tanks.dxt
      'Tank surface radiative absorptivity (%) 1 100%, 0.85 85%, 0.6 60%, 0.2 20%
      Dim TankWallAbsorptivity As Double
      TankWallAbsorptivity = 0.15

      Dim TankWallMonthlyAbsorbedRadiationHeatFlux As Double
      TankWallMonthlyAbsorbedRadiationHeatFlux = TankWallAbsorptivity * TankWallMonthlyExternalRadiationHeatFlux
      Dim InsideTempDegC As Double
      InsideTempDegC = (Me.AvgInsideTemp(CurMonth) - 32) * 0.5555555555555556 'Inside tank temperature °C as calculated in Tankins.dxt
      Dim TankInsideWallExternalRadiationHeatFlux As Double
      TankInsideWallExternalRadiationHeatFlux = (InsideTempDegC + 273.15) ^ 4 * 0.0000000567

      Dim TankInsideWallMonthlyExternalRadiationHeatFlux As Double
      TankInsideWallMonthlyExternalRadiationHeatFlux = TankInsideWallExternalRadiationHeatFlux * TankWallAbsorptivity * OperDaysCurMonthHours

      'Tank surface area ft^2
      Dim TankSurfaceArea As Double
      TankSurfaceArea = Me.TankWallHeight * Math.PI * Me.TankRoofDiameter + Math.PI * (Me.TankRoofDiameter / 2) ^ 2
      'Tank surface area m^2
      Dim TankSurfaceAreaM2 As Double
      TankSurfaceAreaM2 = TankSurfaceArea * 0.092903

      Dim NetRadiationLost As Double
      NetRadiationLost = (TankInsideWallMonthlyExternalRadiationHeatFlux - TankWallMonthlyAbsorbedRadiationHeatFlux) * TankSurfaceAreaM2 / 1000 * 0.5
      Return CInt(NetRadiationLost)
    End Function

    'Get monthly Electric Power Demand for Peak Month
    Public Function TankWallPowerDemand(ByVal IsExist As Boolean) As Double
      ' Gives peak demand for all tanks of this type by evaluating MonthlyDemand in peak mode for
      ' the zone's peak month, converted from 1-based to a 0-based index. Peak mode uses the peak
      ' temperature and applies the seasonal adjustment. A peak month of 0 or less, including the
      ' no-zone case, yields 0.
      Dim PeakMonth As Integer = CInt(Me.PeakMonth)
      If PeakMonth > 0 Then
        TankWallPowerDemand = MonthlyDemand(PeakMonth - 1, IsExist, True) * Me.NumOfTanks
      Else
        TankWallPowerDemand = 0
      End If
    End Function
    'For Peak Month a factor is applied to adjust the coincident value
    Public Function TankWallPowerDemandAdjustment() As Double
      ' Scales peak demand by the operating days in the months at indices 4 to 9, divided by a
      ' fixed 184 days. Example: the default 24 days in each of those six months give 144 / 184 ≈
      ' 0.783. The running sum is an Integer, so fractional days are rounded at each addition.
      Dim CurrentMonth As Integer
      Dim OperationDaysMonth As Integer
      Dim AnnualOperatingDays As Integer = 184
      OperationDaysMonth = 0
      For CurrentMonth = 4 To 9
        OperationDaysMonth = OperationDaysMonth + Me.OperDaysMonth(CurrentMonth)
      Next
      TankWallPowerDemandAdjustment = OperationDaysMonth / AnnualOperatingDays

    End Function

    'Calculate Power Demand
    Private Function MonthlyDemand(ByVal Index As Integer, ByVal IsExist As Boolean, ByVal IsPeak As Boolean) As Double
      ' Cooling demand in kW for one tank and a 0-based month. Non-peak calls return 0 for months
      ' without operating days, while peak calls skip that check. Heat gain is summed over wall,
      ' jacket and roof as U × area × (solar term + outside temperature − inner temperature). That
      ' sum is multiplied by an adjustment factor from TankinsEfficiencyAdj and by kW/ton over
      ' 12000 Btu/h per ton.
      Dim Temp As Double
      Dim CValue As Double 'Indicate if tank interior is partially filled
      Dim NewMonthlyPowerDemand As Double

      CValue = Me.CValue(Index) 'To account for raised liquid heights, part of tank that is full gets treat as jacketed and estimate energy demand via temp diff between refrigerant and Tank Wall Temp

      If (((Not IsPeak) And (Me.OperDaysMonth(Index) <= 0)) Or CValue < 0) Then
        MonthlyDemand = 0
        Exit Function
      End If

      Dim AvgInsideTemp As Double = Me.AvgInsideTemp(Index)
      Dim AvgRefrigerantTemp As Double = Me.AvgRefrigerantTemp(Index)
      Dim PeakTemp As Double = IIf(IsPeak, Me.PeakTemp, Me.AvgDailyMeanTemp(Index))
      Dim SolarWallTemp As Double = Me.SolarTemp(Index, True)
      Dim SolarRoofTemp As Double = Me.SolarTemp(Index, False)
      Dim WallUValue As Double
      Dim RoofUValue As Double
      Dim TZoneID As Short
      Dim TempID As Short

      ' The zone is resolved again from CityID. The adjustment lookup matches the zone, the
      ' 1-based month, and the condenser and head types, converted from 1-based indices to the
      ' 0-based codes in the table.
      TempID = Me.CityID
      TZoneID = DatabaseFuncs.LookupWeatherIDZone(TempID)
      Me.CityID = TempID

      'Temperature correction for the condenser and pressure head type
      Temp = DatabaseFuncs.LookupFloatField("Adjustment", "TankinsEfficiencyAdj", "ZoneID=" & TZoneID & " AND Month=" & (Index + 1) & " And CondenserType=" & (CondensorTypeIndex - 1) & " And HeadType=" & (PressureHeadTypeIndex - 1), 1, Nothing)
      WallUValue = Me.TankWallUValue(Index, IsExist)
      RoofUValue = Me.TankRoofUValue(Index, IsExist)
      Dim CoolingEfficiency As Double = Me.CoolingEfficiency

      ' Pressure head type 2 lowers the kW/ton figure by 7 percent, so the default 1.2 becomes
      ' 1.116.
      If PressureHeadTypeIndex = 2 Then CoolingEfficiency = CoolingEfficiency - (CoolingEfficiency * 0.07)

      ' C splits the jacketed part. With C = 0, the whole wall-plus-jacket area is driven by the
      ' inside temperature; with C = 1, the bare wall uses the inside temperature and the jacket
      ' uses the refrigerant temperature; values in between blend the two. The roof always uses
      ' the inside temperature. Example: a bracket of 10000 Btu/h with factor 1 and efficiency 1.2
      ' gives 10000 × 1.2 / 12000 = 1.0 kW.
      NewMonthlyPowerDemand = Temp * CoolingEfficiency * (1 / 12000) * _
               (WallUValue * (WallArea() + CoolingJacketArea()) * (SolarWallTemp + PeakTemp - AvgInsideTemp) * _
                 (1 - CValue) + _
                 WallUValue * WallArea() * (SolarWallTemp + PeakTemp - AvgInsideTemp) * _
                 CValue + _
                 WallUValue * CoolingJacketArea() * (SolarWallTemp + PeakTemp - AvgRefrigerantTemp) * _
                 CValue + _
                 RoofUValue * RoofArea() * (SolarRoofTemp + PeakTemp - AvgInsideTemp))

      ' Only peak calls apply TankWallPowerDemandAdjustment, so monthly consumption figures are
      ' unadjusted.
      If IsPeak Then
        NewMonthlyPowerDemand *= TankWallPowerDemandAdjustment()
      End If
      MonthlyDemand = NewMonthlyPowerDemand
    End Function

    'Calculate Power Consumption
    Private Function MonthlyPowerConsumption(ByRef Index As Integer, ByVal IsExist As Boolean) As Double
      ' Energy for one tank is non-peak demand × 24 hours × operating days, rounded to a whole
      ' number by CInt. Example: 1.0 kW over 24 days gives 576.
      MonthlyPowerConsumption = CInt(Me.MonthlyDemand(Index, IsExist, False) * 24 * Me.OperDaysMonth(Index))
    End Function

    'C - Calculations
    Private Function CValue(ByRef Index As Integer) As Double
      ' C is the ratio of outside heat gain on wall, jacket and roof to the jacket's own outside
      ' gain plus the heat it passes from interior to refrigerant. That second part uses
      ' JacketUValue, the jacket U factor with 0.01 resistance added twice. The ratio is clamped
      ' to 0 to 1 and always uses existing-insulation U values, so existing and proposed demand
      ' share one split. No jacket or no operating days gives 0.
      If Me.OperDaysMonth(Index) <= 0 Or CoolingJacketArea() = 0 Then
        CValue = 0
      Else
        Dim AvgDailyMeanTemp As Double = Me.AvgDailyMeanTemp(Index)
        Dim RoofUValue As Double
        Dim WallUValue As Double
        Dim SolarRoofTemp As Double
        Dim SolarWallTemp As Double
        Dim AvgInsideTemp As Double = Me.AvgInsideTemp(Index)
        Dim AvgRefrigerantTemp As Double = Me.AvgRefrigerantTemp(Index)

        SolarWallTemp = SolarTemp(Index, True)
        SolarRoofTemp = SolarTemp(Index, False)
        WallUValue = TankWallUValue(Index, True)
        RoofUValue = TankRoofUValue(Index, True)
        CValue = ((WallUValue * (WallArea() + CoolingJacketArea()) * (SolarWallTemp + AvgDailyMeanTemp - AvgInsideTemp)) + (RoofUValue * RoofArea() * (SolarRoofTemp + AvgDailyMeanTemp - AvgInsideTemp))) / _
          (CoolingJacketArea() * WallUValue * (SolarWallTemp + AvgDailyMeanTemp - AvgInsideTemp) + JacketUValue() * CoolingJacketArea() * (AvgInsideTemp - AvgRefrigerantTemp))

        If CValue > 1 Then
          CValue = 1
        ElseIf CValue < 0 Then
          CValue = 0
        End If
      End If
    End Function

    'Calculate solar radiation temperature
    Private Function SolarTemp(ByRef Index As Integer, Optional ByVal IsWall As Boolean = True) As Double
      'AvgSolarTemp = ((Direct Component) * SolarExposureRidio() + (Diffuse Component))
      'Direct Component = MonthlyDirectSurfaceRadiation(CurMonth) * TankColorValue() * SolarExposureValue()
      'Diffuse Component = MonthlyDiffuseSurfaceRadiation(CurMonth) * TankColorValue() * SolarExposureValue()
      Dim CurMonth As String = Utils.DMonthName(Index) 'Match the array from the function with the Month recorded in the datatable
      ' Produces the solar term added to the outside temperature in MonthlyDemand and CValue.
      ' Direct and diffuse surface radiation for the zone and month are each scaled by the colour
      ' and exposure values. Walls take 0.5 × 0.5 × 0.83 = 0.2075 of the direct part and 0.5 of
      ' the diffuse part; roofs take 0.56 of the direct part and all of the diffuse. Example:
      ' direct 10, diffuse 4, colour 0.3 and exposure 0.66 give 0.41 + 0.40 = 0.81 for a wall and
      ' 1.11 + 0.79 = 1.90 for a roof.
      Dim MonthlyDirectSurfaceRadiation As Double
      Dim MonthlyDiffuseSurfaceRadiation As Double

      Dim TZoneID As Short
      Dim TempID As Short

      TempID = Me.CityID
      TZoneID = DatabaseFuncs.LookupWeatherIDZone(TempID)
      Me.CityID = TempID

      MonthlyDirectSurfaceRadiation = DatabaseFuncs.LookupDirectSurfaceRadiation(TZoneID, CurMonth)
      MonthlyDiffuseSurfaceRadiation = DatabaseFuncs.LookupDiffuseSurfaceRadiation(TZoneID, CurMonth)

      'SolarExposureIndex: ratio coefficient (without change)
      If IsWall Then
        'setting the ratio coefficient of exposure (west/south(0.56),east(0.83)), and the tank coefficient (4*l*w*h PassRadiation/2)
        SolarTemp = (MonthlyDirectSurfaceRadiation * TankColorValue() * Me.SolarExposureValue() * 0.5 * 0.5 * 0.83) + _
                    (MonthlyDiffuseSurfaceRadiation * TankColorValue() * Me.SolarExposureValue() * 0.5)
      Else
        'here we are calculating the roof area so only the direct component is reduced to 0.56
        SolarTemp = MonthlyDirectSurfaceRadiation * TankColorValue() * SolarExposureValue() * 0.56 + _
                    MonthlyDiffuseSurfaceRadiation * TankColorValue() * SolarExposureValue()
      End If
    End Function

    'total tank surface area without the lid & bottom
    Private Function WallArea() As Double
      ' Wall area excludes the jacketed height, which CoolingJacketArea covers, so together they
      ' make the full side area π × D × H; neither includes the top or bottom. Example: D 8, H 10
      ' and jacket height 4 give 150.8 ft² of wall and 100.5 ft² of jacket.
      WallArea = Me.TankRoofDiameter * Math.PI * (Me.TankWallHeight - Me.TankJcktHeight)
    End Function
    'total tank roof area
    Private Function RoofArea() As Double
      ' The roof is a flat disc of the tank diameter, π(D/2)², so 8 ft gives 50.27 ft².
      RoofArea = Math.PI * ((Me.TankRoofDiameter / 2) ^ 2)
    End Function
    'total tank jacket area
    Private Function CoolingJacketArea() As Double
      CoolingJacketArea = Me.TankRoofDiameter * Math.PI * Me.TankJcktHeight
    End Function

    'Estimation of U value per user under improvement project for main jackets
    Private Function JacketUValue() As Double
      '1/U= 1/uc + Rc4+Rc3+Rc2+Rc1
      JacketUValue = 1 / (0.01 + 1 / Me.JacketUFactor + 0.01)
    End Function

    'Estimation of U value per user under improvement project for tank walls
    Private Function TankWallUValue(ByRef Index As Integer, ByRef IsExisting As Boolean) As Double
      'Wind speed equation per TPM
      Dim EqRValueTank As Double
      ' The wall U value is the inverse of summed resistances. These are insulation R times
      ' thickness (existing or proposed per IsExisting), 1/WallUFactor, an outside surface
      ' resistance from the month's average wind speed, and a fixed 1/18. The outside coefficient
      ' is 1.65 plus the wind polynomial times WindExposureValue. Example: wind 10 and ratio 0.66
      ' give 1.65 + 0.66 × 3.057 = 3.668; with R 3 × 2 in, the sum is 6 + 0.0003 + 0.2727 + 0.0556
      ' = 6.329, so U ≈ 0.158.
      Dim WindSpeed As Double
      Dim WindExposureRatio As Double

      If IsExisting Then
        EqRValueTank = Me.ExistRValue * Me.ExistWallThickness
      Else
        EqRValueTank = Me.PropRValue * Me.PropWallThickness
      End If
      WindSpeed = DatabaseFuncs.LookupAverageWindSpeed(DatabaseFuncs.LookupWeatherIDZone(CityID), Utils.DMonthName(Index))
      WindExposureRatio = Me.WindExposureValue()
      TankWallUValue = 1 / (EqRValueTank + 1 / Me.WallUFactor + 1 / ((-0.0031 * WindSpeed ^ 2 + 0.3367 * WindSpeed + 1.65 - 1.65) * WindExposureRatio + 1.65) + 0.05555555555555555)
    End Function

    'Estimation of U value per user under improvement project for tank roof
    Private Function TankRoofUValue(ByRef Index As Integer, ByRef IsExisting As Boolean) As Double
      ' Works like the wall version but uses roof thickness, RoofUFactor and a fixed term of
      ' 1/1.65 instead of 1/18. The same example gives 6 + 0.0003 + 0.2727 + 0.6061 = 6.879, so U
      ' ≈ 0.145.
      Dim EqRValueTank As Double
      Dim WindSpeed As Double
      Dim WindExposureRatio As Double

      If IsExisting Then
        EqRValueTank = Me.ExistRValue * Me.ExistRoofThickness
      Else
        EqRValueTank = Me.PropRValue * Me.PropRoofThickness
      End If
      WindSpeed = DatabaseFuncs.LookupAverageWindSpeed(DatabaseFuncs.LookupWeatherIDZone(CityID), Utils.DMonthName(Index))
      WindExposureRatio = Me.WindExposureValue()
      TankRoofUValue = 1 / (EqRValueTank + 1 / Me.RoofUFactor + 1 / ((-0.0031 * WindSpeed ^ 2 + 0.3367 * WindSpeed + 1.65 - 1.65) * WindExposureRatio + 1.65) + 0.6060606060606061)
    End Function

  End Class

  ''' <summary>
  ''' Holds the tank types for one measure ID, with item i stored under LineItem i + 1. NumTankTypes
  ''' and the array are kept in step by the count setter, and changes raise events for listeners.
  ''' </summary>
  <Serializable()> _
  Public Class TankinsMeasure
    ''' <summary>
    ''' Field initialisers run in declaration order, so m_NumTankTypes is already 1 when the array
    ''' below is sized. That gives slots 0 and 1, and the constructor fills only slot 0.
    ''' </summary>
    Private m_NumTankTypes As Integer = 1
    Public Event NumTankTypesChanged As EventHandler
    ''' <summary>
    ''' Setting the count clamps values below 1 to 1 and resizes the array to count + 1 slots,
    ''' keeping existing items. It then creates items for empty slots below the count and raises
    ''' NumTankTypesChanged. Shrinking drops items beyond the new size. Example: going from 1 to 3
    ''' keeps item 0 and adds items 1 and 2.
    ''' </summary>
    Public Property NumTankTypes() As Integer
      Get
        Return m_NumTankTypes
      End Get
      Set(ByVal Value As Integer)
        Dim i As Integer
        m_NumTankTypes = Value
        If m_NumTankTypes < 1 Then
          m_NumTankTypes = 1
        End If
        ReDim Preserve m_TankinsItem(m_NumTankTypes)
        For i = 0 To m_NumTankTypes - 1
          If m_TankinsItem(i) Is Nothing Then
            m_TankinsItem(i) = New TankinsItem
          End If
        Next
        RaiseEvent NumTankTypesChanged(Me, New System.EventArgs)
      End Set
    End Property
    Private m_TankinsItem(m_NumTankTypes) As TankinsItem
    Public Event TankinsItemChanged As EventHandler
    ''' <summary>
    ''' The default indexer raises TankinsItemChanged when a slot is set, while Item reads the same
    ''' array with no setter. The spare slot at index NumTankTypes is not filled by the setter and
    ''' may hold Nothing.
    ''' </summary>
    Default Public Property TankinsItem(ByVal Idx As Integer) As TankinsItem
      Get
        Return m_TankinsItem(Idx)
      End Get
      Set(ByVal Value As TankinsItem)
        m_TankinsItem(Idx) = Value
        RaiseEvent TankinsItemChanged(Me, New System.EventArgs)
      End Set
    End Property
    Public ReadOnly Property Item(ByVal Idx As Integer) As TankinsItem
      Get
        Return m_TankinsItem(Idx)
      End Get
    End Property
    Public Sub New()
      Dim i As Short
      For i = 0 To m_NumTankTypes - 1
        If m_TankinsItem(i) Is Nothing Then
          m_TankinsItem(i) = New TankinsItem
        End If
      Next
    End Sub
    ''' <summary>
    ''' Counts rows with LineItem &gt; 0 for the ID and sets NumTankTypes to that count, then loads
    ''' item i from LineItem i + 1, so line items are expected to run 1 to N without gaps. With no
    ''' rows, the count and the items keep their current values.
    ''' </summary>
    Public Sub LoadFromDatabase(ByRef iID As Short)
      Dim sqlQuery As String
      Dim TankinsMeasure As ADODB.Recordset
      Dim i As Short

      sqlQuery = "SELECT * FROM TankinsMeasure WHERE ID=" & iID & " AND LineItem > 0"
      TankinsMeasure = GlobalVars.WorkingDatabase.Execute(sqlQuery)
      If Not TankinsMeasure.EOF Then
        Me.NumTankTypes = DatabaseFuncs.CountRecords(TankinsMeasure)
      End If
      TankinsMeasure.Close()

      For i = 0 To Me.NumTankTypes - 1
        Me.TankinsItem(i).LoadFromDatabase(iID, i + 1)
      Next
    End Sub
    ''' <summary>
    ''' For each item up to the count, rebuilds WarningMessage from GetWarningMessages, which is
    ''' called twice. Each comma becomes an HTML break plus indent, and the item's description is
    ''' prefixed. The item is then saved under LineItem i + 1. Rows for line items beyond the
    ''' current count are left as they are.
    ''' </summary>
    Public Sub SaveToDatabase(ByRef iID As Short)
      Dim i As Integer

      For i = 0 To m_NumTankTypes - 1
        If m_TankinsItem(i).GetWarningMessages = "" Then
          m_TankinsItem(i).WarningMessage = ""
        Else
          m_TankinsItem(i).WarningMessage = "The following warning were found for " & m_TankinsItem(i).Description & ": " & Replace(m_TankinsItem(i).GetWarningMessages, ",", "<br>&nbsp;&nbsp;&nbsp;")
        End If
        m_TankinsItem(i).SaveToDatabase(iID, i + 1)
      Next
    End Sub

    ''' <summary>
    ''' Sums the saved monthly base consumption for one line item from the DataPerMonth rows written
    ''' by SaveMonthlyPowerSavings. LineItem must be 1 to NumTankTypes, since it also picks the item
    ''' that performs the read. Slot 12 of the local array is never loaded and adds 0, and a missing
    ''' row gives a total of 0.
    ''' </summary>
    Public Function GetExistingTotalPowerConsumption(ByRef iID As Short, ByVal LineItem As Integer) As Double
      Dim MonthlyPowerConsumption(12) As Double
      Dim ff As Integer
      Dim TotalPowerConsumption As Double

      Call m_TankinsItem(LineItem - 1).LoadArrayFromDatabase(iID, LineItem, BASE_POWER_CONSUMPTION, MonthlyPowerConsumption) '"MonthlyBasePowerConsumption"
      TotalPowerConsumption = 0
      For ff = LBound(MonthlyPowerConsumption) To UBound(MonthlyPowerConsumption)
        TotalPowerConsumption = TotalPowerConsumption + MonthlyPowerConsumption(ff)
      Next

      GetExistingTotalPowerConsumption = TotalPowerConsumption
    End Function
    ''' <summary>
    ''' Works like the existing total but reads the proposed consumption series stored under
    ''' PROP_POWER_CONSUMPTION.
    ''' </summary>
    Public Function GetProposedTotalPowerConsumption(ByRef iID As Short, ByVal LineItem As Integer) As Double
      Dim MonthlyPowerConsumption(12) As Double
      Dim ff As Integer
      Dim TotalPowerConsumption As Double

      Call m_TankinsItem(LineItem - 1).LoadArrayFromDatabase(iID, LineItem, PROP_POWER_CONSUMPTION, MonthlyPowerConsumption) '"MonthlyCheckPowerConsumption"
      TotalPowerConsumption = 0
      For ff = LBound(MonthlyPowerConsumption) To UBound(MonthlyPowerConsumption)
        TotalPowerConsumption = TotalPowerConsumption + MonthlyPowerConsumption(ff)
      Next

      GetProposedTotalPowerConsumption = TotalPowerConsumption
    End Function

  End Class

End Module
