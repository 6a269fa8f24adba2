' Runs a measure analysis through a native library. Building and equipment inputs are read from
' the working database into two interop structures, the analysis runs on a worker thread, and the
' returned energy totals are scaled into a CALC_RESULTS2 object. Callers use it in a fixed order:
' LoadMeasureInfo first, which loads the measure results, sizes the daily schedule arrays and
' dispatches by measure type to one Load routine; then StartMsrAnalysis; then repeated
' MsrAnalysisComplete calls, or CancelMsrAnalysis. Each of the last two, when it finishes, calls
' ConvertResults and then Cleanup. The polling methods and the worker thread share the m_cancel,
' m_isDone and m_analysisFailed flags, and no lock guards them.
Option Explicit On

Imports System.Threading
Imports System.Runtime.InteropServices
Imports System.IO
Imports CALRENEX.GlobalVars
Imports CALRENEX.EngageEngine

Namespace EngageEngine

	''' <summary>
	''' One instance holds the inputs for one measure at a time. The private Declare functions bind
	''' to the native DOE2SPC library. D2LVB_PerformMeasureAnalysis takes both input structures by
	''' reference and blocks until the analysis returns, which is why it is called only from the
	''' worker thread. The other three are safe to call from the polling side while that call is
	''' still running, as the class relies on.
	''' </summary>
	Public Class EngageEngine

		' ----- member variables
		Private Declare Function D2LVB_PerformMeasureAnalysis Lib "Engage_SPC\DOE2SPC.dll" (ByRef analInps As MsrAnalInps, ByRef spcInps As SPCAnalInps) As Integer
		''' <summary>
		''' Fills m_progress and returns a code that both polling methods interpret the same way.
		''' Setting iCancelAnalysis in the structure before the call is the only way a cancel
		''' request reaches the running analysis.
		''' </summary>
		Private Declare Function D2LVB_MeasureAnalysisProgress Lib "Engage_SPC\DOE2SPC.dll" (ByRef progress As MsrProgress) As Integer
		''' <summary>
		''' Called only once a run is judged done and no pause was signalled. A return of 0 is what
		''' sets m_resultsAvailable, which in turn gates ConvertResults.
		''' </summary>
		Private Declare Function D2LVB_MeasureAnalysisResults Lib "Engage_SPC\DOE2SPC.dll" (ByRef analRes As MsrAnalRes) As Integer
		''' <summary>
		''' Called by Cleanup before the unmanaged window buffer is freed.
		''' </summary>
		Private Declare Function D2LVB_Cleanup Lib "Engage_SPC\DOE2SPC.dll" () As Integer
		''' <summary>
		''' Added to m_analStart to mark the moment before which MsrAnalysisComplete reads progress
		''' but ignores its return code.
		''' </summary>
		Private m_timerDeadband As TimeSpan
		''' <summary>
		''' First structure handed to the native analysis. BuildingType, Vintage, WeatherZone and
		''' EngageMeasure write straight into it, and RunMsrAnalysis fills in its paths and
		''' configuration flags just before the call.
		''' </summary>
		Private m_analInps As MsrAnalInps
		''' <summary>
		''' Second structure handed to the native analysis. Most public properties read and write
		''' its fields directly. Its five day arrays must be ReDimmed by LoadMeasureInfo before any
		''' indexed property touches them. pAdditionalData points at an unmanaged copy of m_shgcInps
		''' for window measures, and is Zero otherwise.
		''' </summary>
		Private m_spcInps As SPCAnalInps
		''' <summary>
		''' Filled by LoadLowSHGCWindowInputs and copied into unmanaged memory for the native call.
		''' The managed copy is read again in ConvertResults to compute the window-area scale
		''' factor.
		''' </summary>
		Private m_shgcInps As SHGCInputs
		Private m_procThread As Thread
		Private m_analStart As DateTime
		''' <summary>
		''' Set only by CancelMsrAnalysis and cleared by StartMsrAnalysis. RunMsrAnalysis reads it
		''' so that a nonzero return from a cancelled run is not marked as a failure.
		''' </summary>
		Private m_cancel As Boolean
		''' <summary>
		''' Set only on the polling side, never by the worker thread. Once it is true,
		''' MsrAnalysisComplete skips all native calls and just returns True.
		''' </summary>
		Private m_isDone As Boolean
		''' <summary>
		''' True only after a finished, unpaused run whose results call returned 0. While it is
		''' False, ConvertResults leaves m_calcResults cleared.
		''' </summary>
		Private m_resultsAvailable As Boolean
		''' <summary>
		''' Set when the progress call returns 3. A later return of 2 then ends the run without
		''' fetching results. It is cleared again after Cleanup, and at the start of
		''' CancelMsrAnalysis.
		''' </summary>
		Private m_pauseBeforeCleanup As Boolean
		Private m_analysisReturnCode As Integer
		Private m_showProgress As Boolean
		''' <summary>
		''' Set by the worker when the native call throws or returns nonzero without a cancel, and
		''' by MsrAnalysisComplete when anything in its body throws.
		''' </summary>
		Private m_analysisFailed As Boolean
		Private m_owningForm As System.Windows.Forms.Form
		''' <summary>
		''' Exchange buffer for the progress call. It is also read through the Progress property by
		''' whoever watches the run.
		''' </summary>
		Private m_progress As MsrProgress
		''' <summary>
		''' Raw totals from the native library. ConvertResults divides demand by 1000, divides gas
		''' by 100 and leaves electric use unchanged before scaling.
		''' </summary>
		Private m_engageResults As MsrAnalRes
		''' <summary>
		''' Loaded with stored measure data by LoadMeasureInfo. It supplies HasEarlyRetirement,
		''' YearBuilt, ProposedHourMod and ProjectName to the Load routines and to RunMsrAnalysis,
		''' and ConvertResults then clears and refills it with the converted results.
		''' </summary>
		Private m_calcResults As New CalcResults.CALC_RESULTS2
		''' <summary>
		''' Chooses both the Load routine in LoadMeasureInfo and the scale-factor formula in
		''' ConvertResults.
		''' </summary>
		Private m_measureType As GlobalVars.MeasureType
		''' <summary>
		''' Copied from m_calcResults in LoadMeasureInfo. RunMsrAnalysis uses it to pick the default
		''' report-baseline code: -1 with early retirement, 0 without.
		''' </summary>
		Private m_hasEarlyRetirement As Boolean
		''' <summary>
		''' Set in LoadTowerFanVSDInputs to unit count times rated capacity; for example, 4 units of
		''' 250 give 1000.
		''' </summary>
		Private m_totalCoolingTons As Double
		''' <summary>
		''' ProposedHourMod narrowed by CInt, which rounds to even on halves, so 2500.5 becomes
		''' 2500. ConvertResults writes it to both the baseline and proposed modified hours.
		''' </summary>
		Private m_totalOperHours As Integer
		' ----- sub-forms
		Private m_progressForm As EngageProgress

		' ----- properties
		Public ReadOnly Property ResultsAvailable() As Boolean
			Get
				' Reset to False by StartMsrAnalysis, so it never carries over from an earlier
				' run.
				Return m_resultsAvailable
			End Get
		End Property

		Public ReadOnly Property AnalysisCancelled() As Boolean
			Get
				' True from the moment CancelMsrAnalysis is called until the next
				' StartMsrAnalysis.
				Return m_cancel
			End Get
		End Property

		Public ReadOnly Property CalcResults() As CalcResults.CALC_RESULTS2
			Get
				' Holds the measure data after LoadMeasureInfo, and the converted results only
				' after ConvertResults has run.
				Return m_calcResults
			End Get
		End Property

		Public ReadOnly Property Progress() As MsrProgress
			Get
				' Holds the last state written by a progress call. Before the first call it holds
				' default field values.
				Return m_progress
			End Get
		End Property

		Public Property ShowProgressDialog() As Boolean
			Get
				Return m_showProgress
			End Get
			Set
				m_showProgress = Value
			End Set
		End Property

		Public Property OwningForm() As System.Windows.Forms.Form
			Get
				Return m_owningForm
			End Get
			Set
				m_owningForm = Value
			End Set
		End Property

		''' <summary>
		''' From here on, each property is a direct pass-through to a field of m_analInps or
		''' m_spcInps. Load routines that assign these properties are therefore filling the native
		''' input structures in place.
		''' </summary>
		Public Property BuildingType() As Integer
			Get
				Return m_analInps.iBuildingType
			End Get
			Set
				m_analInps.iBuildingType = Value
			End Set
		End Property

		Public Property Vintage() As Integer
			Get
				Return m_analInps.iVintage
			End Get
			Set
				m_analInps.iVintage = Value
			End Set
		End Property

		''' <summary>
		''' Stored in iRegion. LoadBuildingInputs sets it to the looked-up zone plus one, or to 0
		''' when the building has no positive city value.
		''' </summary>
		Public Property WeatherZone() As Integer
			Get
				Return m_analInps.iRegion
			End Get
			Set
				m_analInps.iRegion = Value
			End Set
		End Property

		Public Property SPCMeasure() As GlobalVars.MeasureType
			Get
				Return m_measureType
			End Get
			Set
				m_measureType = Value
			End Set
		End Property

		''' <summary>
		''' Stored in iMeasure. Values above 1000 are split by RunMsrAnalysis; for example, 2051
		''' leaves 51 in iMeasure.
		''' </summary>
		Public Property EngageMeasure() As Integer
			Get
				Return m_analInps.iMeasure
			End Get
			Set
				m_analInps.iMeasure = Value
			End Set
		End Property

		Public Property NumUnits() As Integer
			Get
				Return m_spcInps.iNumUnits
			End Get
			Set
				m_spcInps.iNumUnits = Value
			End Set
		End Property

		Public Property UnitSize() As Single
			Get
				Return m_spcInps.fUnitSize
			End Get
			Set
				m_spcInps.fUnitSize = Value
			End Set
		End Property

		Public Property BaselineHVACType() As Integer
			Get
				Return m_spcInps.iBaselineHVACType
			End Get
			Set
				m_spcInps.iBaselineHVACType = Value
			End Set
		End Property

		Public Property BaselineEfficiency() As Single
			Get
				Return m_spcInps.fBaselineEfficiency
			End Get
			Set
				m_spcInps.fBaselineEfficiency = Value
			End Set
		End Property

		Public Property BaselineHeatEfficiency() As Single
			Get
				Return m_spcInps.fBaselineHeatEfficiency
			End Get
			Set
				m_spcInps.fBaselineHeatEfficiency = Value
			End Set
		End Property

		Public Property BaselineEconType() As Integer
			Get
				Return m_spcInps.iBaselineEconType
			End Get
			Set
				m_spcInps.iBaselineEconType = Value
			End Set
		End Property

		Public Property ProposedEfficiency() As Single
			Get
				Return m_spcInps.fProposedEfficiency
			End Get
			Set
				m_spcInps.fProposedEfficiency = Value
			End Set
		End Property

		Public Property ProposedHeatEfficiency() As Single
			Get
				Return m_spcInps.fProposedHeatEfficiency
			End Get
			Set
				m_spcInps.fProposedHeatEfficiency = Value
			End Set
		End Property

		Public Property ProposedEconType() As Integer
			Get
				Return m_spcInps.iProposedEconType
			End Get
			Set
				m_spcInps.iProposedEconType = Value
			End Set
		End Property

		''' <summary>
		''' Default indexed property, so an engine variable indexed directly, as in engine(3), reads
		''' or writes OnTime. LoadMeasureInfo ReDims the array to indices 0 to 6, Monday to Sunday
		''' in LoadBuildingInputs, and any index outside that range throws.
		''' </summary>
		Default Public Property OnTime(ByVal index As Integer) As Integer
			Get
				Return m_spcInps.iOnTime(index)
			End Get
			Set
				m_spcInps.iOnTime(index) = Value
			End Set
		End Property

		Public Property OffTime(ByVal index As Integer) As Integer
			Get
				Return m_spcInps.iOffTime(index)
			End Get
			Set
				m_spcInps.iOffTime(index) = Value
			End Set
		End Property

		Public Property BuildingSize() As Single
			Get
				Return m_spcInps.fBuildingSize
			End Get
			Set
				m_spcInps.fBuildingSize = Value
			End Set
		End Property

		Public Property SecBuildingSize() As Single
			Get
				Return m_spcInps.fSecBuildingSize
			End Get
			Set
				m_spcInps.fSecBuildingSize = Value
			End Set
		End Property

		Public Property AreaServed() As Single
			Get
				Return m_spcInps.fAreaServed
			End Get
			Set
				m_spcInps.fAreaServed = Value
			End Set
		End Property

		Public Property NumFloors() As Integer
			Get
				Return m_spcInps.iNumFloors
			End Get
			Set
				m_spcInps.iNumFloors = Value
			End Set
		End Property

		Public Property SecNumFloors() As Integer
			Get
				Return m_spcInps.iSecNumFloors
			End Get
			Set
				m_spcInps.iSecNumFloors = Value
			End Set
		End Property

		Public Property MotorSpeed() As Integer
			Get
				Return m_spcInps.iMotorSpeed
			End Get
			Set
				m_spcInps.iMotorSpeed = Value
			End Set
		End Property

		Public Property MotorEnclosure() As Integer
			Get
				Return m_spcInps.iMotorEnclosure
			End Get
			Set
				m_spcInps.iMotorEnclosure = Value
			End Set
		End Property

		Public Property TowerFanType() As Integer
			Get
				Return m_spcInps.iTowerFanType
			End Get
			Set
				m_spcInps.iTowerFanType = Value
			End Set
		End Property

		Public Property ElecResistHeat() As Integer
			Get
				Return m_spcInps.iElecResistHeat
			End Get
			Set
				m_spcInps.iElecResistHeat = Value
			End Set
		End Property

		''' <summary>
		''' Backed by an Integer field. Any positive stored value reads back True, so a stored 2
		''' reads True, and writing True stores 1.
		''' </summary>
		Public Property HasCustomProfile() As Boolean
			Get
				Return IIf(m_spcInps.iCustomProfile > 0, True, False)
			End Get
			Set
				m_spcInps.iCustomProfile = IIf(Value, 1, 0)
			End Set
		End Property

		''' <summary>
		''' Equals OnTime for each day unless the schedule has a custom profile. LoadBuildingInputs
		''' copies the ordinary times here when there is none.
		''' </summary>
		Public Property PeakOnTime(ByVal index As Integer) As Integer
			Get
				Return m_spcInps.iPeakOnTime(index)
			End Get
			Set
				m_spcInps.iPeakOnTime(index) = Value
			End Set
		End Property

		Public Property PeakOffTime(ByVal index As Integer) As Integer
			Get
				Return m_spcInps.iPeakOffTime(index)
			End Get
			Set
				m_spcInps.iPeakOffTime(index) = Value
			End Set
		End Property

		''' <summary>
		''' Set to 0 for every day when there is no custom profile.
		''' </summary>
		Public Property NonPeakLevel(ByVal index As Integer) As Single
			Get
				Return m_spcInps.fNonPeakLevel(index)
			End Get
			Set
				m_spcInps.fNonPeakLevel(index) = Value
			End Set
		End Property

		Public Property StaticPressure() As Single
			Get
				Return m_spcInps.fStaticPressure
			End Get
			Set
				m_spcInps.fStaticPressure = Value
			End Set
		End Property

		Public Property AirFlow() As Single
			Get
				Return m_spcInps.fAirflow
			End Get
			Set
				m_spcInps.fAirflow = Value
			End Set
		End Property

		''' <summary>
		''' Stored as 1 or 0. The Load routines assign an Object from IIf(…, 1, 0); the implicit
		''' conversion turns 1 into True and 0 into False.
		''' </summary>
		Public Property ExemptFromT24Econ() As Boolean
			Get
				Return IIf(m_spcInps.iExemptFromT24Econ > 0, True, False)
			End Get
			Set
				m_spcInps.iExemptFromT24Econ = IIf(Value, 1, 0)
			End Set
		End Property

		' ----- member functions
		Public Shared Function LookupAllowableBuildings(ByVal MeasureID As Integer) As String()
			' Returns the building descriptions tied to the measure in EngageMsrBldgVint, sorted
			' by name. It returns an empty array when the measure has no rows.
			Dim sql As String
			Dim rs As ADODB.Recordset
			Dim allowables As New ArrayList

			' DISTINCT is needed because the link table holds one row per building and vintage
			' pair, so a building with three vintages would otherwise appear three times.
			sql = "SELECT DISTINCT es.Description FROM EngageSymbols es, EngageMsrBldgVint embv " & _
				"WHERE es.Type='BuildingType' AND es.ID=embv.BuildingID AND " & _
				 "embv.MeasureID=" & MeasureID & " ORDER BY es.Description"
			rs = WorkingDatabase.Execute(sql)
			Do While Not (rs.EOF)
				allowables.Add(rs.Fields(0).Value)
				rs.MoveNext()
			Loop
			rs.Close()
			' ToArray(GetType(String)) needs every field value to be a String, or the conversion
			' throws InvalidCastException.
			Return CType(allowables.ToArray(GetType(String)), String())
		End Function

		Public Shared Function BuildingStr2ID(ByVal BuildingName As String) As Integer
			' Single quotes are doubled so the name stays one SQL string literal; for example,
			' Children's Hospital is sent as Children''s Hospital.
			Return LookupIntegerField("ID", "EngageSymbols", "Type='BuildingType' AND Description='" & _
				Replace(BuildingName, "'", "''") & "'", -99, Nothing)
		End Function

		Public Shared Function BuildingID2Str(ByVal BuildingID As Integer) As String
			Return LookupStringField("Description", "EngageSymbols", "Type='BuildingType' AND " & _
				"ID=" & BuildingID.ToString, "", Nothing)
		End Function

		Public Shared Function LookupAllowableVintages(ByVal MeasureID As Integer, ByVal BuildingID As Integer) As String()
			Dim sql As String
			Dim rs As ADODB.Recordset
			Dim allowables As New ArrayList

			' es.ID is selected only so that it can appear in ORDER BY alongside DISTINCT. Only
			' the description column is returned, in ID order rather than alphabetical order.
			sql = "SELECT DISTINCT es.Description, es.ID FROM EngageSymbols es, EngageMsrBldgVint embv " & _
			   "WHERE es.Type='Vintage' AND es.ID=embv.VintageID AND embv.MeasureID=" & MeasureID.ToString & _
				" AND embv.BuildingID=" & BuildingID.ToString & " ORDER BY es.ID"
			rs = WorkingDatabase.Execute(sql)
			Do While Not (rs.EOF)
				allowables.Add(rs.Fields(0).Value)
				rs.MoveNext()
			Loop
			rs.Close()
			Return CType(allowables.ToArray(GetType(String)), String())
		End Function

		Public Shared Function VintageStr2ID(ByVal Vintage As String) As Integer
			' The vintage text is quote-doubled the same way as building names before it goes into
			' the filter.
			Return LookupIntegerField("ID", "EngageSymbols", "Type='Vintage' AND Description='" & _
				Replace(Vintage, "'", "''") & "'", -99, Nothing)
		End Function

		Public Shared Function VintageID2Str(ByVal VintageID As Integer) As String
			Return LookupStringField("Description", "EngageSymbols", "Type='Vintage' AND ID=" & _
				VintageID.ToString, "", Nothing)
		End Function

		Public Shared Function LookupBuildingMinSize(ByVal BuildingID As Integer) As Double
			' The four size lookups pass 0 with 10000000 for area, and 1 with 999 for floors, as
			' the values used when no size row is found for the building.
			Return LookupFloatField("MinArea", "EngageBldgSizes", "BuildingID=" & BuildingID.ToString, 0, Nothing)
		End Function

		Public Shared Function LookupBuildingMaxSize(ByVal BuildingID As Integer) As Double
			Return LookupFloatField("MaxArea", "EngageBldgSizes", "BuildingID=" & BuildingID.ToString, 10000000, Nothing)
		End Function

		Public Shared Function LookupBuildingMinFloors(ByVal BuildingID As Integer) As Integer
			Return LookupIntegerField("MinFloors", "EngageBldgSizes", "BuildingID=" & BuildingID.ToString, 1, Nothing)
		End Function

		Public Shared Function LookupBuildingMaxFloors(ByVal BuildingID As Integer) As Integer
			Return LookupIntegerField("MaxFloors", "EngageBldgSizes", "BuildingID=" & BuildingID.ToString, 999, Nothing)
		End Function

		''' <summary>
		''' Copies one BuildingDetail row into the input structures, then loads that building's
		''' seven daily start and stop times from StartStopTimes. A missing building row zeroes the
		''' building fields and sets the run-period ID to -1, so all schedule arrays are zeroed too.
		''' It writes indices 0 to 6, so LoadMeasureInfo must have ReDimmed the arrays first.
		''' </summary>
		Public Sub LoadBuildingInputs(ByVal iBuildingID As Integer)
			Dim weatherConstant As Integer
			Dim runPeriodConstant As Integer
			Dim rs As ADODB.Recordset
			Dim CY As Integer

			' get the required building inputs
			rs = GlobalVars.WorkingDatabase.Execute("SELECT * FROM BuildingDetail WHERE ID=" & iBuildingID)
			If Not (rs.EOF) Then
				BuildingType = SafeCInt(rs.Fields("BldgType"))
				weatherConstant = CInt(rs.Fields("City").Value)
				Vintage = SafeCInt(rs.Fields("VintageID"))
				AreaServed = CSng(SafeCDbl(rs.Fields("ConditionedArea")))
				BuildingSize = CSng(SafeCDbl(rs.Fields("TotalArea")))
				NumFloors = SafeCInt(rs.Fields("NumFloors"))
				' ID of the StartStopTimes row. The -1 assigned when no building row exists is the
				' value that skips the schedule query.
				runPeriodConstant = SafeCInt(rs.Fields("StartStopTimes"))
			Else
				BuildingType = 0
				weatherConstant = 0
				Vintage = 0
				AreaServed = 0
				BuildingSize = 0
				NumFloors = 0
				runPeriodConstant = -1
			End If
			rs.Close()

			' available for multiple primary buildings eventually, but not for now
			If BuildingType > 100 Then
				' Building types above 100 mark a secondary building. For example, type 105
				' becomes 5, its total area and floors move to the secondary fields, and the
				' primary size and floors are zeroed. Otherwise the secondary area is 0 with one
				' floor.
				BuildingType -= 100
				SecBuildingSize = BuildingSize
				SecNumFloors = NumFloors
				BuildingSize = 0
				NumFloors = 0
			Else
				SecBuildingSize = 0
				SecNumFloors = 1
			End If

			' get the weather zone
			If weatherConstant > 0 Then
				' The zone returned for the city is shifted up by one; for example, a returned
				' zone of 3 is stored as region 4.
				WeatherZone = CInt(DatabaseFuncs.LookupWeatherIDZone(CShort(weatherConstant))) + 1
			Else
				WeatherZone = 0
			End If

			' get the next 'standard' inputs
			If runPeriodConstant > -1 Then
				' Index 0 is Monday through index 6 Sunday, matching the column names read below.
				rs = GlobalVars.WorkingDatabase.Execute("SELECT * FROM StartStopTimes WHERE ID=" & runPeriodConstant.ToString)
				If Not (rs.EOF) Then
					OnTime(0) = CInt(rs.Fields("MondayOn").Value)
					OffTime(0) = CInt(rs.Fields("MondayOff").Value)
					OnTime(1) = CInt(rs.Fields("TuesdayOn").Value)
					OffTime(1) = CInt(rs.Fields("TuesdayOff").Value)
					OnTime(2) = CInt(rs.Fields("WednesdayOn").Value)
					OffTime(2) = CInt(rs.Fields("WednesdayOff").Value)
					OnTime(3) = CInt(rs.Fields("ThursdayOn").Value)
					OffTime(3) = CInt(rs.Fields("ThursdayOff").Value)
					OnTime(4) = CInt(rs.Fields("FridayOn").Value)
					OffTime(4) = CInt(rs.Fields("FridayOff").Value)
					OnTime(5) = CInt(rs.Fields("SaturdayOn").Value)
					OffTime(5) = CInt(rs.Fields("SaturdayOff").Value)
					OnTime(6) = CInt(rs.Fields("SundayOn").Value)
					OffTime(6) = CInt(rs.Fields("SundayOff").Value)
					' The flag is stored before it is read back on the next line, so the branch
					' sees the normalised value, True when the column is positive.
					HasCustomProfile = IIf(SafeCInt(rs.Fields("CustomProfile")) > 0, True, False)

					If HasCustomProfile Then
						PeakOnTime(0) = CInt(rs.Fields("MondayPeakOn").Value)
						PeakOffTime(0) = CInt(rs.Fields("MondayPeakOff").Value)
						PeakOnTime(1) = CInt(rs.Fields("TuesdayPeakOn").Value)
						PeakOffTime(1) = CInt(rs.Fields("TuesdayPeakOff").Value)
						PeakOnTime(2) = CInt(rs.Fields("WednesdayPeakOn").Value)
						PeakOffTime(2) = CInt(rs.Fields("WednesdayPeakOff").Value)
						PeakOnTime(3) = CInt(rs.Fields("ThursdayPeakOn").Value)
						PeakOffTime(3) = CInt(rs.Fields("ThursdayPeakOff").Value)
						PeakOnTime(4) = CInt(rs.Fields("FridayPeakOn").Value)
						PeakOffTime(4) = CInt(rs.Fields("FridayPeakOff").Value)
						PeakOnTime(5) = CInt(rs.Fields("SaturdayPeakOn").Value)
						PeakOffTime(5) = CInt(rs.Fields("SaturdayPeakOff").Value)
						PeakOnTime(6) = CInt(rs.Fields("SundayPeakOn").Value)
						PeakOffTime(6) = CInt(rs.Fields("SundayPeakOff").Value)
						NonPeakLevel(0) = CSng(rs.Fields("MondayLevel").Value)
						NonPeakLevel(1) = CSng(rs.Fields("TuesdayLevel").Value)
						NonPeakLevel(2) = CSng(rs.Fields("WednesdayLevel").Value)
						NonPeakLevel(3) = CSng(rs.Fields("ThursdayLevel").Value)
						NonPeakLevel(4) = CSng(rs.Fields("FridayLevel").Value)
						NonPeakLevel(5) = CSng(rs.Fields("SaturdayLevel").Value)
						NonPeakLevel(6) = CSng(rs.Fields("SundayLevel").Value)
					Else
						' Without a custom profile, the peak window copies the normal on and off
						' times and the non-peak level is 0.
						For CY = 0 To 6
							PeakOnTime(CY) = OnTime(CY)
							PeakOffTime(CY) = OffTime(CY)
							NonPeakLevel(CY) = CSng(0)
						Next
					End If
				Else
					' no records!
					HasCustomProfile = False
					' A run-period ID with no matching row clears every schedule array, the same
					' way an absent building does in the branch below.
					For CY = 0 To 6
						OnTime(CY) = 0
						OffTime(CY) = 0
						PeakOnTime(CY) = 0
						PeakOffTime(CY) = 0
						NonPeakLevel(CY) = 0
					Next
				End If
				rs.Close()
			Else
				' no records!
				HasCustomProfile = False
				For CY = 0 To 6
					OnTime(CY) = 0
					OffTime(CY) = 0
					PeakOnTime(CY) = 0
					PeakOffTime(CY) = 0
					NonPeakLevel(CY) = 0
				Next
			End If
		End Sub

		Public Sub LoadMeasureInfo(ByVal iMeasureID As Integer)
			' Loaded first because HasEarlyRetirement, YearBuilt, ProposedHourMod and ProjectName
			' are read later by the Load routines and by RunMsrAnalysis.
			m_calcResults.LoadMeasureResults(CShort(iMeasureID), GlobalVars.WorkingDatabase)

			m_hasEarlyRetirement = m_calcResults.HasEarlyRetirement
			m_totalOperHours = CInt(m_calcResults.ProposedHourMod)

			' pre-set some values
			m_spcInps.pAdditionalData = IntPtr.Zero
			' ReDim(6) gives seven elements, 0 to 6, one per weekday. It must come before the Load
			' routines because LoadBuildingInputs writes through the indexed properties.
			ReDim m_spcInps.iOnTime(6), m_spcInps.iOffTime(6), m_spcInps.iPeakOnTime(6), m_spcInps.iPeakOffTime(6), m_spcInps.fNonPeakLevel(6)

			' get the generic information
			m_measureType = DatabaseFuncs.LookupMeasureType(CShort(iMeasureID))
			' A measure type matching no case runs no Load routine. Only the pointer and the
			' freshly sized arrays are reset.
			Select Case m_measureType
				Case MeasureType.TYPE_HVAC
					LoadHVACInputs(iMeasureID)
				Case MeasureType.TYPE_CHILLER_VSD
					LoadChillerVSDInputs(iMeasureID)
				Case MeasureType.TYPE_VSD
					LoadSupplyFanVSDInputs(iMeasureID)
				Case MeasureType.TYPE_ECONO_CYCLE
					LoadEconomizerInputs(iMeasureID)
				Case MeasureType.TYPE_COOLING_TOWER_VSD
					LoadTowerFanVSDInputs(iMeasureID)
				Case MeasureType.TYPE_BOILER
					LoadBoilerInputs(iMeasureID)
				Case MeasureType.TYPE_LOW_SHGC_WINDOWS
					LoadLowSHGCWindowInputs(iMeasureID)
					' Allocates unmanaged memory the size of the marshalled structure and copies
					' m_shgcInps into it. False is passed because the block is new and holds no
					' earlier structure to destroy. The block is released only by Cleanup.
					m_spcInps.pAdditionalData = Marshal.AllocHGlobal(Marshal.SizeOf(m_shgcInps))
					System.Runtime.InteropServices.Marshal.StructureToPtr(m_shgcInps, m_spcInps.pAdditionalData, False)
				Case MeasureType.TYPE_OTHER_OTHER
					' This measure type is loaded through the same window path, with the same
					' unmanaged copy.
					LoadLowSHGCWindowInputs(iMeasureID)
					m_spcInps.pAdditionalData = Marshal.AllocHGlobal(Marshal.SizeOf(m_shgcInps))
					System.Runtime.InteropServices.Marshal.StructureToPtr(m_shgcInps, m_spcInps.pAdditionalData, False)
			End Select
		End Sub

		''' <summary>
		''' Builds HVAC inputs in two passes. The new equipment sets the measure, the proposed
		''' values and default baseline efficiencies from CoolSystemType. Then, if existing
		''' equipment is recorded, its row overrides the baseline type and efficiencies. The T24
		''' economiser exemption is applied last, so it wins over every economiser type read before
		''' it.
		''' </summary>
		Private Sub LoadHVACInputs(ByVal iMeasureID As Integer)
			Dim rs As ADODB.Recordset
			Dim existIsVSD As Boolean
			Dim newIsVSD As Boolean
			Dim btuFactor As Double
			Dim newBldgDetail As Short
			Dim newHVACDetail As Short
			Dim existHVACDetail As Short
			Dim fromCOP As Boolean
			Dim newUnits As GlobalVars.EfficiencyUnits
			Dim newEffUnits As GlobalVars.EfficiencyUnits
			Dim newApp As Integer
			Dim erCategory As GlobalVars.CoolSystemERCategory

			' get the later definitions
			rs = GlobalVars.WorkingDatabase.Execute("SELECT * FROM HVACMeasure WHERE ID=" & iMeasureID)
			' A missing HVACMeasure row leaves all three detail IDs at 0, so both equipment
			' sections are skipped entirely.
			If Not (rs.EOF) Then
				newBldgDetail = SafeCInt(rs.Fields("BuildingDetail"))
				newHVACDetail = SafeCInt(rs.Fields("HVACDetail"))
				existHVACDetail = SafeCInt(rs.Fields("HVACDetailExist"))
				' if we are evaluating this project before 2007, don't look up ER (measured) baseline data
				If GlobalVars.iProjectYear >= 2007 Then
					' When true, the existing equipment's own converted efficiency is kept as the
					' baseline instead of being replaced by the table standard. Projects before
					' 2007 always take the standard.
					fromCOP = CBool(rs.Fields("HasMeasuredBaseline").Value)
				Else
					fromCOP = False
				End If
			Else
				newBldgDetail = 0
				newHVACDetail = 0
				existHVACDetail = 0
				fromCOP = False
			End If
			rs.Close()

			' get the building level info
			If newBldgDetail > 0 Then
				LoadBuildingInputs(newBldgDetail)
			End If

			' get the new equipment
			If newHVACDetail > 0 Then
				rs = GlobalVars.WorkingDatabase.Execute("SELECT * FROM HVACDetail WHERE ID=" & newHVACDetail.ToString)
				If Not (rs.EOF) Then
					' UnitType serves as both the measure and the baseline type at first. The
					' existing-equipment pass may later overwrite the baseline type.
					EngageMeasure = CInt(rs.Fields("UnitType").Value)
					BaselineHVACType = CInt(rs.Fields("UnitType").Value)
					NumUnits = SafeCInt(rs.Fields("NumUnits"))
					UnitSize = CSng(SafeCDbl(rs.Fields("RatedCap")))
					btuFactor = SafeCDbl(rs.Fields("Efficiency"))
					newUnits = CType(SafeCInt(rs.Fields("EffType")), GlobalVars.EfficiencyUnits)
					' The target units come from the CoolSystemType row for this unit type.
					' ConvertEff converts the recorded efficiency from its stored unit type into
					' those units.
					newEffUnits = CType(LookupIntegerField("EffUnits", "CoolSystemType", "ID=" & EngageMeasure.ToString, 0, Nothing), GlobalVars.EfficiencyUnits)
					ProposedEfficiency = CSng(ConvertEff(btuFactor, newUnits, newEffUnits))
					ProposedHeatEfficiency = CSng(SafeCDbl(rs.Fields("HeatEff")))
					TowerFanType = SafeCInt(rs.Fields("CoolingTowerFanType"))
					ElecResistHeat = IIf(CBool(rs.Fields("HasResistanceHeat").Value), 1, 0)
					existIsVSD = IIf(rs.Fields("VSDExist").Value > 0, True, False)
					newIsVSD = IIf(rs.Fields("VSDNew").Value > 0, True, False)
					BaselineEconType = SafeCInt(rs.Fields("EconoCycExist"))
					ProposedEconType = SafeCInt(rs.Fields("EconoCycNew"))
					StaticPressure = CSng(SafeCDbl(rs.Fields("StaticPressure")))
					AirFlow = CSng(SafeCDbl(rs.Fields("AirFlow")))
					ExemptFromT24Econ = IIf(CBool(rs.Fields("ExemptFromT24Econ").Value), 1, 0)
				Else
					EngageMeasure = 0
					NumUnits = 0
					UnitSize = 0
					BaselineEconType = 0
					ProposedEconType = 0
				End If
				rs.Close()

				' use the defaults for "missing" baseline values
				rs = GlobalVars.WorkingDatabase.Execute("SELECT * FROM CoolSystemType WHERE ID=" & EngageMeasure.ToString)
				' If the detail row was missing, EngageMeasure is 0 here and the query looks up ID
				' 0.
				If Not (rs.EOF) Then
					' The column is chosen by GenEfficiencyField from the early-retirement flag
					' and the year built. The value read is then converted out of COP into the
					' units found for the proposed unit.
					BaselineEfficiency = CSng(rs.Fields(GenEfficiencyField(m_calcResults.HasEarlyRetirement, m_calcResults.YearBuilt)).Value)
					BaselineEfficiency = CSng(ConvertFromCOP(BaselineEfficiency, newEffUnits))
					BaselineHeatEfficiency = CSng(rs.Fields("StandardHeatEff").Value)

					' if the measure includes a VSD for ER, then reset the measure to the VSD option
					erCategory = CType(CInt(rs.Fields("EarlyRetirementCategory").Value), GlobalVars.CoolSystemERCategory)
					' A new VSD swaps the measure to the unit type's VSD measure, except for the
					' frictionless-chiller category, which keeps its original measure.
					If newIsVSD And erCategory <> GlobalVars.CoolSystemERCategory.CAT_FRICTIONLESS_CHILLER Then
						EngageMeasure = CInt(rs.Fields("MeasureIDVSD").Value)
					End If

					' An economiser measure ID of 59 zeroes static pressure and airflow and clears
					' the exemption, whatever was read from the detail row.
					newApp = SafeCInt(rs.Fields("MeasureIDEconomizer"))
					If newApp = 59 Then
						StaticPressure = 0
						AirFlow = 0
						ExemptFromT24Econ = False
					End If
				Else
					BaselineEfficiency = 0
				End If
				rs.Close()
			End If

			' get the old equipment (which overrides the defaults that we previously set)
			If existHVACDetail > 0 Then
				' The existing-equipment pass runs only when HVACDetailExist is positive. Without
				' it, the baseline defaults set above stand.
				rs = GlobalVars.WorkingDatabase.Execute("SELECT * FROM HVACDetail WHERE ID=" & existHVACDetail.ToString)
				If Not (rs.EOF) Then
					BaselineHVACType = CInt(rs.Fields("UnitType").Value)
					btuFactor = SafeCDbl(rs.Fields("Efficiency"))
					newUnits = CType(SafeCInt(rs.Fields("EffType")), GlobalVars.EfficiencyUnits)
					newEffUnits = CType(LookupIntegerField("EffUnits", "CoolSystemType", "ID=" & BaselineHVACType.ToString, 0, Nothing), GlobalVars.EfficiencyUnits)
					BaselineEfficiency = CSng(ConvertEff(btuFactor, newUnits, newEffUnits))
					BaselineHeatEfficiency = CSng(SafeCDbl(rs.Fields("HeatEff")))
				Else
					BaselineHVACType = 0
				End If
				rs.Close()

				' use the defaults for "missing" baseline values
				rs = GlobalVars.WorkingDatabase.Execute("SELECT * FROM CoolSystemType WHERE ID=" & BaselineHVACType.ToString)
				If Not (rs.EOF) Then
					' Without a measured baseline, the table standard replaces the existing unit's
					' converted efficiency. With one, the efficiency converted from the existing
					' row is kept. The standard heat efficiency is applied in both cases.
					If Not fromCOP Then
						BaselineEfficiency = CSng(rs.Fields(GenEfficiencyField(m_calcResults.HasEarlyRetirement, m_calcResults.YearBuilt)).Value)
						BaselineEfficiency = CSng(ConvertFromCOP(BaselineEfficiency, newEffUnits))
					End If
					BaselineHeatEfficiency = CSng(rs.Fields("StandardHeatEff").Value)

					' if the existing equipment includes a VSD, then reset the baseline to the VSD option
					If existIsVSD Then
						' The swap to the VSD measure happens after the efficiency lookup, so the
						' efficiencies still come from the non-VSD type's row.
						BaselineHVACType = CInt(rs.Fields("MeasureIDVSD").Value)
					End If
				Else
					BaselineEfficiency = 0
				End If
				rs.Close()
			End If

			' if this is a building that is exempt from T24, don't model the economizer
			If ExemptFromT24Econ Then
				' Placed after both passes, so an exempt building always ends with both economiser
				' types at 0.
				BaselineEconType = 0
				ProposedEconType = 0
			End If
		End Sub

		Private Sub LoadEconomizerInputs(ByVal iMeasureID As Integer)
			Dim rs As ADODB.Recordset
			Dim btuFactor As Double
			Dim newBldgDetail As Short
			Dim newHVACDetail As Short
			Dim existHVACDetail As Short
			Dim newUnits As GlobalVars.EfficiencyUnits
			Dim newEffUnits As GlobalVars.EfficiencyUnits

			' get the basic information
			rs = GlobalVars.WorkingDatabase.Execute("SELECT * FROM HVACMeasure WHERE ID=" & iMeasureID)
			' Only the building and new-equipment IDs are used by this routine; the
			' existing-equipment ID is read but drives nothing here.
			If Not (rs.EOF) Then
				newBldgDetail = SafeCInt(rs.Fields("BuildingDetail"))
				newHVACDetail = SafeCInt(rs.Fields("HVACDetail"))
				existHVACDetail = SafeCInt(rs.Fields("HVACDetailExist"))
			Else
				newBldgDetail = 0
				newHVACDetail = 0
				existHVACDetail = 0
			End If
			rs.Close()

			' get the building level info
			If newBldgDetail > 0 Then
				LoadBuildingInputs(newBldgDetail)
			End If

			' get the new equipment
			If newHVACDetail > 0 Then
				rs = GlobalVars.WorkingDatabase.Execute("SELECT * FROM HVACDetail WHERE ID=" & newHVACDetail.ToString)
				If Not (rs.EOF) Then
					BaselineHVACType = SafeCInt(rs.Fields("UnitType"))
					' The measure comes from the unit type's economiser measure, with 58 passed to
					' the lookup as its fallback.
					EngageMeasure = CInt(LookupIntegerField("MeasureIDEconomizer", "CoolSystemType", "ID=" & BaselineHVACType.ToString, 58, Nothing))
					NumUnits = CInt(rs.Fields("NumUnits").Value)
					UnitSize = CSng(rs.Fields("RatedCap").Value)
					btuFactor = SafeCDbl(rs.Fields("Efficiency"))
					newUnits = CType(SafeCInt(rs.Fields("EffType")), GlobalVars.EfficiencyUnits)
					newEffUnits = CType(LookupIntegerField("EffUnits", "CoolSystemType", "ID=" & BaselineHVACType.ToString, 0, Nothing), GlobalVars.EfficiencyUnits)
					BaselineEfficiency = CSng(ConvertEff(btuFactor, newUnits, newEffUnits))
					BaselineHeatEfficiency = CSng(SafeCDbl(rs.Fields("HeatEff")))
					BaselineEconType = 0
					' Proposed efficiencies copy the baseline and the baseline economiser type is
					' 0, so the economiser setting is the only input that differs between the two
					' cases.
					ProposedEfficiency = BaselineEfficiency
					ProposedHeatEfficiency = BaselineHeatEfficiency
					ProposedEconType = SafeCInt(rs.Fields("EconoCycNew"))
					TowerFanType = SafeCInt(rs.Fields("CoolingTowerFanType"))
					ElecResistHeat = IIf(CBool(rs.Fields("HasResistanceHeat").Value), 1, 0)
					StaticPressure = CSng(SafeCDbl(rs.Fields("StaticPressure")))
					AirFlow = CSng(SafeCDbl(rs.Fields("AirFlow")))
					ExemptFromT24Econ = IIf(CBool(rs.Fields("ExemptFromT24Econ").Value), 1, 0)
				Else
					EngageMeasure = 0
					NumUnits = 0
					UnitSize = 0
					BaselineEfficiency = 0
					BaselineHeatEfficiency = 0
					BaselineEconType = 0
					ProposedEfficiency = 0
					ProposedHeatEfficiency = 0
					ProposedEconType = 0
					StaticPressure = 0
					AirFlow = 0
					ExemptFromT24Econ = False
				End If
				rs.Close()

				' Same rule as in LoadHVACInputs, but tested against the measure itself: measure
				' 59 clears pressure, airflow and exemption.
				If EngageMeasure = 59 Then
					StaticPressure = 0
					AirFlow = 0
					ExemptFromT24Econ = False
				End If
			End If
		End Sub

		Private Sub LoadChillerVSDInputs(ByVal iMeasureID As Integer)
			Dim rs As ADODB.Recordset
			Dim btuFactor As Double
			Dim newBldgDetail As Short
			Dim newHVACDetail As Short
			Dim existHVACDetail As Short
			Dim newUnits As GlobalVars.EfficiencyUnits
			Dim newEffUnits As GlobalVars.EfficiencyUnits

			' get the basic information
			rs = GlobalVars.WorkingDatabase.Execute("SELECT * FROM HVACMeasure WHERE ID=" & iMeasureID)
			If Not (rs.EOF) Then
				newBldgDetail = SafeCInt(rs.Fields("BuildingDetail"))
				newHVACDetail = SafeCInt(rs.Fields("HVACDetail"))
				existHVACDetail = SafeCInt(rs.Fields("HVACDetailExist"))
			Else
				newBldgDetail = 0
				newHVACDetail = 0
				existHVACDetail = 0
			End If
			rs.Close()

			' get the building level info
			If newBldgDetail > 0 Then
				LoadBuildingInputs(newBldgDetail)
			End If

			' get the new equipment
			If newHVACDetail > 0 Then
				rs = GlobalVars.WorkingDatabase.Execute("SELECT * FROM HVACDetail WHERE ID=" & newHVACDetail.ToString)
				If Not (rs.EOF) Then
					' The measure comes from the unit type's VSD measure, with 0 passed to the
					' lookup. Proposed efficiencies then copy the baseline, so only the VSD choice
					' separates the two cases.
					BaselineHVACType = CInt(rs.Fields("UnitType").Value)
					EngageMeasure = CInt(LookupIntegerField("MeasureIDVSD", "CoolSystemType", "ID=" & BaselineHVACType.ToString, 0, Nothing))
					NumUnits = SafeCInt(rs.Fields("NumUnits"))
					UnitSize = CSng(SafeCDbl(rs.Fields("RatedCap")))

					btuFactor = SafeCDbl(rs.Fields("Efficiency"))
					newUnits = CType(SafeCInt(rs.Fields("EffType")), GlobalVars.EfficiencyUnits)
					newEffUnits = CType(LookupIntegerField("EffUnits", "CoolSystemType", "ID=" & BaselineHVACType.ToString, 0, Nothing), GlobalVars.EfficiencyUnits)
					BaselineEfficiency = CSng(ConvertEff(btuFactor, newUnits, newEffUnits))
					BaselineHeatEfficiency = CSng(SafeCDbl(rs.Fields("HeatEff")))
					ProposedEfficiency = BaselineEfficiency
					ProposedHeatEfficiency = BaselineHeatEfficiency

					TowerFanType = SafeCInt(rs.Fields("CoolingTowerFanType"))
					ElecResistHeat = IIf(CBool(rs.Fields("HasResistanceHeat").Value), 1, 0)
					BaselineEconType = SafeCInt(rs.Fields("EconoCycExist"))
					ProposedEconType = SafeCInt(rs.Fields("EconoCycNew"))
				Else
					EngageMeasure = 0
					NumUnits = 0
					UnitSize = 0
					BaselineEconType = 0
					ProposedEconType = 0
				End If
				rs.Close()
			End If

			' default values
			StaticPressure = 0
			' These three are forced after loading, on every path, including when no detail row
			' was found.
			AirFlow = 0
			ExemptFromT24Econ = False
		End Sub

		Private Sub LoadTowerFanVSDInputs(ByVal iMeasureID As Integer)
			Dim rs As ADODB.Recordset
			Dim btuFactor As Double
			Dim newBldgDetail As Short
			Dim newHVACDetail As Short
			Dim existHVACDetail As Short
			Dim newUnits As GlobalVars.EfficiencyUnits
			Dim newEffUnits As GlobalVars.EfficiencyUnits
			Dim newNumTowers As Integer
			Dim newFansPerTower As Integer

			' get the basic information
			rs = GlobalVars.WorkingDatabase.Execute("SELECT * FROM HVACMeasure WHERE ID=" & iMeasureID)
			If Not (rs.EOF) Then
				newBldgDetail = SafeCInt(rs.Fields("BuildingDetail"))
				newHVACDetail = SafeCInt(rs.Fields("HVACDetail"))
				existHVACDetail = SafeCInt(rs.Fields("HVACDetailExist"))
			Else
				newBldgDetail = 0
				newHVACDetail = 0
				existHVACDetail = 0
			End If
			rs.Close()

			' get the building level info
			If newBldgDetail > 0 Then
				LoadBuildingInputs(newBldgDetail)
			End If

			' get the new equipment
			If newHVACDetail > 0 Then
				rs = GlobalVars.WorkingDatabase.Execute("SELECT * FROM HVACDetail WHERE ID=" & newHVACDetail.ToString)
				If Not (rs.EOF) Then
					' The measure ID is fixed for tower fans rather than looked up. The cooling
					' load is kept as total tons instead of units and size, because the tower
					' query below replaces NumUnits and UnitSize.
					EngageMeasure = 64
					BaselineHVACType = CInt(rs.Fields("UnitType").Value)
					m_totalCoolingTons = SafeCInt(rs.Fields("NumUnits")) * SafeCDbl(rs.Fields("RatedCap"))

					btuFactor = SafeCDbl(rs.Fields("Efficiency"))
					newUnits = CType(SafeCInt(rs.Fields("EffType")), GlobalVars.EfficiencyUnits)
					newEffUnits = CType(LookupIntegerField("EffUnits", "CoolSystemType", "ID=" & BaselineHVACType.ToString, 0, Nothing), GlobalVars.EfficiencyUnits)
					BaselineEfficiency = CSng(ConvertEff(btuFactor, newUnits, newEffUnits))
					BaselineHeatEfficiency = CSng(SafeCDbl(rs.Fields("HeatEff")))
					ProposedEfficiency = BaselineEfficiency
					ProposedHeatEfficiency = BaselineHeatEfficiency

					TowerFanType = SafeCInt(rs.Fields("CoolingTowerFanType"))
					ElecResistHeat = IIf(CBool(rs.Fields("HasResistanceHeat").Value), 1, 0)
					BaselineEconType = SafeCInt(rs.Fields("EconoCycExist"))
					ProposedEconType = SafeCInt(rs.Fields("EconoCycNew"))
				Else
					EngageMeasure = 0
					NumUnits = 0
					UnitSize = 0
					BaselineEconType = 0
					ProposedEconType = 0
				End If
				rs.Close()
			End If

			' apply tower values
			rs = GlobalVars.WorkingDatabase.Execute("SELECT * FROM CoolingTowerVSDDetail WHERE ID=" & iMeasureID)
			' Looked up by the measure ID itself, and run even when there is no HVAC detail. A
			' missing row resets the measure to 0.
			If Not (rs.EOF) Then
				newNumTowers = SafeCInt(rs.Fields("NumTowers"))
				newFansPerTower = SafeCInt(rs.Fields("FansPerTower"))
				' Units are total fans; for example, 2 towers with 3 fans each give NumUnits 6,
				' and UnitSize becomes the fan horsepower.
				NumUnits = newNumTowers * newFansPerTower
				UnitSize = CSng(SafeCDbl(rs.Fields("FanHP")))
				MotorSpeed = SafeCInt(rs.Fields("FanSpeed"))
				MotorEnclosure = SafeCInt(rs.Fields("FanEnclosure"))
			Else
				EngageMeasure = 0
				NumUnits = 0
				UnitSize = 0
				MotorSpeed = 0
				MotorEnclosure = 0
			End If
			rs.Close()

			' default values
			StaticPressure = 0
			AirFlow = 0
			ExemptFromT24Econ = False
		End Sub

		Private Sub LoadSupplyFanVSDInputs(ByVal iMeasureID As Integer)
			Dim rs As ADODB.Recordset
			Dim newBldgDetail As Short
			Dim newMotorDetail As Short
			Dim newNumMotors As Short

			' get the basic information
			rs = GlobalVars.WorkingDatabase.Execute("SELECT * FROM VSDMeasure WHERE ID=" & iMeasureID)
			If Not (rs.EOF) Then
				newBldgDetail = CShort(rs.Fields("BuildingDetail").Value)
				newMotorDetail = CShort(rs.Fields("MotorDetail").Value)
				newNumMotors = CShort(rs.Fields("NumMotors").Value)
			Else
				newBldgDetail = 0
				newMotorDetail = 0
				newNumMotors = 0
			End If
			rs.Close()

			' get the building level info
			If newBldgDetail > 0 Then
				LoadBuildingInputs(newBldgDetail)
			End If

			' get the new equipment
			If newMotorDetail > 0 Then
				rs = GlobalVars.WorkingDatabase.Execute("SELECT * FROM MotorDetails WHERE ID=" & newMotorDetail.ToString)
				If Not (rs.EOF) Then
					' The measure ID is fixed for supply-fan VSDs. The motor count comes from the
					' measure row, while size, efficiency, speed and enclosure come from the motor
					' row.
					EngageMeasure = 51
					NumUnits = newNumMotors
					UnitSize = CSng(SafeCDbl(rs.Fields("HP")))
					BaselineEfficiency = CSng(SafeCDbl(rs.Fields("Efficiency")))
					MotorSpeed = SafeCInt(rs.Fields("RPM"))
					MotorEnclosure = SafeCInt(rs.Fields("Enclosure"))
				Else
					EngageMeasure = 0
					NumUnits = 0
					UnitSize = 0
					BaselineEfficiency = 0
					MotorSpeed = 0
					MotorEnclosure = 0
				End If
				rs.Close()
			End If

			' default values
			StaticPressure = 0
			AirFlow = 0
			ExemptFromT24Econ = False
		End Sub

		Private Sub LoadBoilerInputs(ByVal iMeasureID As Integer)
			Dim OutputData As Double
			Dim NewNumOfBoiler As Integer
			Dim AverageAnnualLoad As Double
			Dim AnnualOperatingHours As Short
			Dim EnteringFlueGasTemp As Short
			Dim LeavingFlueGasTemp As Short
			Dim BuildingDetailID As Integer
			Dim StdEff As Double
			Dim rs As ADODB.Recordset
			Dim BoilerApplication As GlobalVars.BoilerApplication
			Dim iStdEff As Double
			Dim BoilerOutTypeP As Short
			Dim overrideCtlr As Integer = 0

			' store the proposed values from the database
			Dim InputIP As Double
			Dim OutputIP As Double
			Dim StdEffIP As Double

			' Reset first, so an output type other than 1 or 2 leaves the measure at 0.
			EngageMeasure = 0

			' BoilerDetail is keyed by the measure ID. When the row is missing, every local keeps
			' its default of 0 and no building inputs are loaded.
			rs = WorkingDatabase.Execute("SELECT * FROM BoilerDetail WHERE ID=" & iMeasureID)

			If Not (rs.EOF) Then
				BoilerApplication = CType(SafeCInt(rs.Fields("Application")), GlobalVars.BoilerApplication)
				OutputData = SafeCDbl(rs.Fields("OutputBtuE"))

				OutputIP = SafeCDbl(rs.Fields("OutputBtuP"))

				NewNumOfBoiler = SafeCInt(rs.Fields("NumOfBoilerP"))
				StdEff = SafeCDbl(rs.Fields("BoilerEfficiencyE"))
				StdEffIP = SafeCDbl(rs.Fields("BoilerEfficiencyP"))
				' Stored as a percentage, so 65 becomes 0.65. The two flue temperatures below are
				' each reduced by 60; for example, 350 becomes 290.
				AverageAnnualLoad = SafeCDbl(rs.Fields("AverageAnnualLoad")) / 100
				AnnualOperatingHours = CShort(SafeCDbl(rs.Fields("AnnualOperatingHours")))
				EnteringFlueGasTemp = CShort(SafeCInt(rs.Fields("EnteringFlueGasTemp")) - 60)
				LeavingFlueGasTemp = CShort(SafeCInt(rs.Fields("LeavingFlueGasTemp")) - 60)

				InputIP = SafeCDbl(rs.Fields("InputBtuP"))

				BoilerOutTypeP = CShort(SafeCInt(rs.Fields("BoilerOutTypeP")))

				BuildingDetailID = SafeCInt(rs.Fields("BuildingDetail"))
			End If
			rs.Close()

			If (BuildingDetailID > 0) Then
				LoadBuildingInputs(BuildingDetailID)
			End If

			' Standard efficiency is computed from the application, the proposed output type and
			' the proposed input rating.
			iStdEff = Utils.GetBoilerStdEffccy(BoilerApplication, BoilerOutTypeP, InputIP)

			Dim isERInstall As Boolean
			' True exactly when the install type equals NEW_INSTALL. In that case the baseline is
			' the standard efficiency, whatever was recorded.
			isERInstall = (DatabaseFuncs.LookupMeasureInstallType(CShort(iMeasureID)) = GlobalVars.InstallType.NEW_INSTALL)

			If (isERInstall) Then
				' for a new installation, the baseline is the standard efficiency
				StdEff = iStdEff
			Else
				' Otherwise the baseline is the higher of the recorded and standard values; for
				' example, a recorded 0.78 against a standard 0.80 gives 0.80. A recorded 0 stays
				' 0.
				If (StdEff > 0) Then
					StdEff = Math.Max(StdEff, iStdEff)
				Else
					' This is an unknown standard boiler. This block is here for completeness only
					StdEff = 0
				End If
			End If

			' The measure depends on output type and input rating. Type 1 below 300000 gives 68,
			' type 2 below 300000 gives 67, and either type at 300000 or above gives 66.
			Select Case BoilerOutTypeP
				Case 1
					If InputIP < 300000 Then
						EngageMeasure = 68
					ElseIf InputIP >= 300000 Then
						EngageMeasure = 66
					End If
				Case 2
					If InputIP < 300000 Then
						EngageMeasure = 67
					ElseIf InputIP >= 300000 Then
						EngageMeasure = 66
					End If
			End Select
			NumUnits = NewNumOfBoiler
			' UnitSize is the proposed output, while the heat efficiencies carry the computed
			' baseline and the recorded proposed value.
			UnitSize = CSng(OutputIP)
			BaselineHeatEfficiency = CSng(StdEff)
			ProposedHeatEfficiency = CSng(StdEffIP)
			StaticPressure = 0
			AirFlow = 0
			ExemptFromT24Econ = False
		End Sub

		Private Sub LoadLowSHGCWindowInputs(ByVal iMeasureID As Integer)
			Dim rs As ADODB.Recordset, ldata As Integer

			' RunMsrAnalysis compares iMeasure with this same constant to force the
			' report-baseline code to 1.
			EngageMeasure = CCT_BldgType.LOW_SHGC_WINDOWS

			' get the low SHGC properties associated with the measure
			rs = WorkingDatabase.Execute("SELECT * FROM LowSHGCWindowsMeasure WHERE ID=" & iMeasureID)
			If Not (rs.EOF) Then
				ldata = SafeCInt(rs.Fields("BuildingDetail"))
				m_shgcInps.iBuildingTypeExt = CType(SafeCInt(rs.Fields("BuildingTypeExt")), SHGCBuildingType)
				m_shgcInps.iHVACType = SafeCInt(rs.Fields("HVACSystemTypeID"))
				' Areas are rounded by CInt, which rounds halves to even: 12.5 becomes 12 and 13.5
				' becomes 14.
				m_shgcInps.iTotalArea = CInt(SafeCDbl(rs.Fields("TotalWindowArea")))
				m_shgcInps.iNorthArea1 = CInt(SafeCDbl(rs.Fields("Type1North")))
				m_shgcInps.iSouthArea1 = CInt(SafeCDbl(rs.Fields("Type1South")))
				m_shgcInps.iEastArea1 = CInt(SafeCDbl(rs.Fields("Type1East")))
				m_shgcInps.iWestArea1 = CInt(SafeCDbl(rs.Fields("Type1West")))
				m_shgcInps.iNorthArea2 = CInt(SafeCDbl(rs.Fields("Type2North")))
				m_shgcInps.iSouthArea2 = CInt(SafeCDbl(rs.Fields("Type2South")))
				m_shgcInps.iEastArea2 = CInt(SafeCDbl(rs.Fields("Type2East")))
				m_shgcInps.iWestArea2 = CInt(SafeCDbl(rs.Fields("Type2West")))
			End If
			rs.Close()

			' load the appropriate window properties (either baseline or proposed)
			rs = WorkingDatabase.Execute("SELECT * FROM LowSHGCWindowsProperties WHERE ID=" & iMeasureID)
			' Each property row fills one slot. Condition 0 fills a baseline slot and condition 1
			' a proposed slot; Type 0 fills window set 1 and any other Type fills set 2. A later
			' row for the same slot overwrites an earlier one, and any other condition is ignored.
			Do While Not rs.EOF
				If SafeCInt(rs.Fields("Condition")) = 0 Then
					If SafeCInt(rs.Fields("Type")) = 0 Then
						' Orientation flags are ORed together; for example, a row with North and
						' East set gives NORTH Or EAST, and a row with none set gives NONE. Only
						' baseline rows set orientations.
						m_shgcInps.iOrientation1 = CType(IIf(SafeCInt(rs.Fields("North")) = 1, SHGCOrientation.NORTH, SHGCOrientation.NONE) _
							Or IIf(SafeCInt(rs.Fields("South")) = 1, SHGCOrientation.SOUTH, SHGCOrientation.NONE) _
							Or IIf(SafeCInt(rs.Fields("East")) = 1, SHGCOrientation.EAST, SHGCOrientation.NONE) _
							Or IIf(SafeCInt(rs.Fields("West")) = 1, SHGCOrientation.WEST, SHGCOrientation.NONE), Integer)
						m_shgcInps.iBaselineDataSource1 = CType(SafeCInt(rs.Fields("PerformanceDataIndex")), SHGCDataSource)
						m_shgcInps.fBaselineUFactor1 = CSng(SafeCDbl(rs.Fields("Ufactor")))
						m_shgcInps.fBaselineSHGC1 = CSng(SafeCDbl(rs.Fields("SHGC")))
					Else
						m_shgcInps.iOrientation2 = CType(IIf(SafeCInt(rs.Fields("North")) = 1, SHGCOrientation.NORTH, SHGCOrientation.NONE) _
							Or IIf(SafeCInt(rs.Fields("South")) = 1, SHGCOrientation.SOUTH, SHGCOrientation.NONE) _
							Or IIf(SafeCInt(rs.Fields("East")) = 1, SHGCOrientation.EAST, SHGCOrientation.NONE) _
							Or IIf(SafeCInt(rs.Fields("West")) = 1, SHGCOrientation.WEST, SHGCOrientation.NONE), Integer)
						m_shgcInps.iBaselineDataSource2 = CType(SafeCInt(rs.Fields("PerformanceDataIndex")), SHGCDataSource)
						m_shgcInps.fBaselineUFactor2 = CSng(SafeCDbl(rs.Fields("Ufactor")))
						m_shgcInps.fBaselineSHGC2 = CSng(SafeCDbl(rs.Fields("SHGC")))
					End If
				Else
					If SafeCInt(rs.Fields("Condition")) = 1 Then
						If SafeCInt(rs.Fields("Type")) = 0 Then
							m_shgcInps.iProposedDataSource1 = CType(SafeCInt(rs.Fields("PerformanceDataIndex")), SHGCDataSource)
							m_shgcInps.fProposedUFactor1 = CSng(SafeCDbl(rs.Fields("Ufactor")))
							m_shgcInps.fProposedSHGC1 = CSng(SafeCDbl(rs.Fields("SHGC")))
						Else
							m_shgcInps.iProposedDataSource2 = CType(SafeCInt(rs.Fields("PerformanceDataIndex")), SHGCDataSource)
							m_shgcInps.fProposedUFactor2 = CSng(SafeCDbl(rs.Fields("Ufactor")))
							m_shgcInps.fProposedSHGC2 = CSng(SafeCDbl(rs.Fields("SHGC")))
						End If
					End If
				End If

				rs.MoveNext()
			Loop
			rs.Close()

			' get the building level info
			If ldata > 0 Then
				' Building inputs are loaded after the window data and do not touch m_shgcInps.
				LoadBuildingInputs(ldata)
			End If

			' default values (inputs that don't apply)
			StaticPressure = 0
			AirFlow = 0
			ExemptFromT24Econ = False
		End Sub

		''' <summary>
		''' Picks the CoolSystemType column holding the standard efficiency. Without early
		''' retirement it is always StandardEff.
		''' </summary>
		Private Function GenEfficiencyField(ByVal bHasEarlyRet As Boolean, ByVal iYearBuilt As Integer) As String
			Dim sResult As String

			If Not bHasEarlyRet Then
				sResult = "StandardEff"
			Else
				' With early retirement, each bound is exclusive; for example, 1986 maps to
				' StandardEff1986, 1990 to StandardEff1988, and 2006 or later to StandardEff.
				If iYearBuilt < 1986 Then
					sResult = "StandardEff1977"
				ElseIf iYearBuilt < 1988 Then
					sResult = "StandardEff1986"
				ElseIf iYearBuilt < 1992 Then
					sResult = "StandardEff1988"
				ElseIf iYearBuilt < 1995 Then
					sResult = "StandardEff1992"
				ElseIf iYearBuilt < 1999 Then
					sResult = "StandardEff1995"
				ElseIf iYearBuilt < 2001 Then
					sResult = "StandardEff1999"
				ElseIf iYearBuilt < 2006 Then
					sResult = "StandardEff2001"
				Else
					sResult = "StandardEff"
				End If
			End If

			Return sResult
		End Function

		Private Sub Cleanup()
			' The native cleanup runs before the free. Resetting the pointer to Zero turns the
			' free into a no-op on any later call.
			Dim rc As Integer, nullPtr As IntPtr

			' cleanup any leftover allocations/loaded DLLs/etc
			rc = D2LVB_Cleanup()

			' clean-up the SHGC inputs that may have been passed via spcInps.pAdditionalData
			' (DOE SPC may use this pointer for other data for other measure types, so go ahead and
			' clean it up whether or not we just allocated the buffer)
			nullPtr = IntPtr.Zero
			If Not nullPtr.Equals(m_spcInps.pAdditionalData) Then
				' free the local data
				Runtime.InteropServices.Marshal.FreeHGlobal(m_spcInps.pAdditionalData)

				' re-set the pointer to a NULL pointer
				m_spcInps.pAdditionalData = IntPtr.Zero
			End If
		End Sub

		Public Sub StartMsrAnalysis()
			Dim sleeptime As Integer = 100

			' reset member variables
			m_cancel = False
			' All run flags are reset before the thread starts, so the worker and the pollers
			' never see values left from a previous run.
			m_isDone = False
			m_resultsAvailable = False
			m_analysisFailed = False

			' start the secondary thread
			m_analStart = Now()
			' A new Thread is a foreground thread by default, so the process stays alive until the
			' native call returns.
			m_procThread = New Thread(New ThreadStart(AddressOf RunMsrAnalysis))
			m_procThread.Start()
			' give the processing thread a few ticks to spin off and get started
			Thread.Sleep(sleeptime)

			' show the progress form
			If m_showProgress = True Then
				' ShowDialog is modal and blocks this method until the form closes. The form is
				' given this engine. With the dialog off, the method returns at once and the
				' caller must poll MsrAnalysisComplete.
				m_progressForm = New EngageProgress
				If Not (m_owningForm Is Nothing) Then
					m_progressForm.Owner = m_owningForm
				End If
				m_progressForm.engine = Me
				m_progressForm.ShowDialog()
			End If
		End Sub

		Public Sub CancelMsrAnalysis()
			Dim sleeptime As Integer = 100
			Dim rc As Integer

			' The pause flag is cleared so that only a return of 3 seen during this loop can hold
			' results back.
			m_cancel = True
			m_pauseBeforeCleanup = False
			' Cancel is requested on every poll, at 100 ms intervals. The codes are judged as in
			' MsrAnalysisComplete but without the deadband: 3 sets the pause flag; 2, or any code
			' above 1, ends the loop; 0 ends it only at 100 percent; 1 or a negative code keeps
			' polling.
			Do Until m_isDone = True
				m_progress.iCancelAnalysis = 1
				rc = D2LVB_MeasureAnalysisProgress(m_progress)
				If rc = 3 Then
					m_pauseBeforeCleanup = True
				ElseIf rc = 2 And m_pauseBeforeCleanup = True Then
					m_isDone = True
				ElseIf rc = 0 Then
					If m_progress.iPercentComplete >= 100 Then
						m_isDone = True
					End If
				Else
					If rc > 1 Then
						m_isDone = True
					End If
				End If
				' If the library never returns a finishing code, this loop does not end.
				Thread.Sleep(sleeptime)
			Loop

			' need to convert results because we probably have a better result set than no result set
			ConvertResults()

			' cleanup
			Cleanup()
		End Sub

		''' <summary>
		''' Check the measure analysis process to see if we are still running
		''' </summary>
		''' <returns>Boolean value indicating whether or not the analysis process is complete</returns>
		''' <remarks>If the process has exited, gather up results, update flags, and close any external
		''' resources in use (the DOE SPC DLL).  It is recommended that users check this with some sort
		''' of timer, rather than checking as quickly as possible</remarks>
		Public Function MsrAnalysisComplete() As Boolean
			Dim rc As Integer

			Try
				' Once done, later calls skip every native call and just return True.
				If m_isDone = False Then
					m_progress.iCancelAnalysis = 0
					' The progress call is made on every poll, even inside the deadband, so
					' m_progress stays current for the progress form.
					rc = D2LVB_MeasureAnalysisProgress(m_progress)

					' check to see if the analysis time is beyond the specified deadband
					If Now() > m_analStart.Add(m_timerDeadband) Then
						' if we succesfully update the progress result, check for process completion
						If rc = 3 Then
							' Return 3 sets the pause flag. A 2 after it ends the run with no
							' results fetched. A 2 without it, or any code above 1, ends the run
							' by the next branch. A 0 ends it only at 100 percent, and a 1 keeps
							' it running.
							m_pauseBeforeCleanup = True
						ElseIf rc = 2 And m_pauseBeforeCleanup = True Then
							m_isDone = True
						ElseIf rc = 0 Then
							If m_progress.iPercentComplete >= 100 Then
								m_isDone = True
							End If
						Else
							If rc > 1 Then
								m_isDone = True
							End If
						End If

						' if we've completed calculating the measure, update the results variable
						If (m_isDone = True) Then
							' A paused run never fetches results, so m_resultsAvailable stays
							' False and ConvertResults only clears the measure results.
							If Not (m_pauseBeforeCleanup) Then
								rc = D2LVB_MeasureAnalysisResults(m_engageResults)
								If rc = 0 Then
									m_resultsAvailable = True
								End If
							End If

							' read in the results
							ConvertResults()

							' cleanup
							Cleanup()

							' end this user delay
							If m_pauseBeforeCleanup Then
								' Cleared only after Cleanup, so the next run starts unpaused.
								m_pauseBeforeCleanup = False
							End If
						End If
					End If
				End If
			Catch ex As Exception
				' Any exception marks the run as failed and done, so callers stop polling. The
				' results are cleared, but Cleanup does not run on this path.
				m_analysisFailed = True
				m_isDone = True
				m_calcResults.ClearResults()
			End Try

			' return the result
			Return m_isDone
		End Function

		''' <summary>
		''' Body of the worker thread. It reads settings from AppConfig with per-key defaults,
		''' strips the thousands part from the measure and baseline type codes, and builds the
		''' processing directory from the project name. It then fills every path in m_analInps and
		''' makes one blocking native call. The report-baseline code is forced to 1 for window
		''' measures; otherwise it comes from configuration, defaulting to -1 with early retirement
		''' and 0 without. IIf evaluates both branches, so that key is read even for windows.
		''' </summary>
		Private Sub RunMsrAnalysis()
			' configuration values that get assigned from AppConfig file
			Dim appCfg As New AppConfig
			m_analInps.iAllowHVACResize = CInt(appCfg.GetValue("AllowHVACResize", GetType(Integer), 0))
			Dim digitsApp As Integer
			Dim digitsPowerVent As Integer
			Dim digitsCurBase As Integer
			Dim engageDir As String
			Dim workDir As String
			Dim processingDir As DirectoryInfo
			Dim iBadCharPos As Short
			Dim sCurInputStr As String

			' setup some variables to help the code run through decisions a bit faster
			If m_analInps.iMeasure > 1000 Then
				' Only values strictly above 1000 are split; for example, 3062 leaves 62 in
				' iMeasure and 3 in digitsApp, while 1000 itself is left unchanged.
				digitsApp = m_analInps.iMeasure \ 1000
				m_analInps.iMeasure = m_analInps.iMeasure Mod 1000
			End If
			If m_spcInps.iBaselineHVACType > 1000 Then
				digitsCurBase = m_spcInps.iBaselineHVACType \ 1000
				m_spcInps.iBaselineHVACType = m_spcInps.iBaselineHVACType Mod 1000
			End If

			' setup the input structure -- these fields probably won't change in CCT, unless it comes down to
			' making the DOE-2 runs faster
			m_analInps.iRptCodeBaseline = CInt(IIf(m_analInps.iMeasure = CCT_BldgType.LOW_SHGC_WINDOWS, 1, appCfg.GetValue("RptCodeBaseline", GetType(Integer), IIf(m_hasEarlyRetirement, -1, 0))))
			m_analInps.iStorageOption = CInt(appCfg.GetValue("StorageOption", GetType(Integer), 0))
			m_analInps.iNumErrors = CInt(appCfg.GetValue("NumErrors", GetType(Integer), 0))
			m_analInps.iDebugOutput = CInt(appCfg.GetValue("DebugOutput", GetType(Integer), 0))
			engageDir = GlobalVars.sEngageDir
			If m_calcResults.ProjectName <> "" Then
				' The trimmed project name is appended directly to the processing root, so the
				' root must already end with a separator.
				workDir = GlobalVars.sEngageProcDir & RTrim(m_calcResults.ProjectName)
			Else
				workDir = GlobalVars.sEngageProcDir
			End If
			' Each pass removes one offending character, found in this order: slash, a colon past
			' the drive letter, asterisk, question mark, double quote, angle brackets and pipe.
			' For example, a trailing folder name A/B becomes AB.
			If Utils.bHasIllegalChars(workDir) Then
				' strip the illegal characters out of the processing directory name
				Do While Utils.bMyBadChars(workDir)
					' find the first instance of a "bad" character in the given input string
					If InStr(1, workDir, "/") > 0 Then
						iBadCharPos = CShort(workDir.IndexOf("/"))
					ElseIf InStr(3, workDir, ":") <> 0 Then
						' The colon search starts at position 3, so the drive-letter colon at
						' position 2 is never a match, and LastIndexOf removes the rightmost
						' colon.
						iBadCharPos = CShort(workDir.LastIndexOf(":"))
					ElseIf InStr(1, workDir, "*") <> 0 Then
						iBadCharPos = CShort(workDir.IndexOf("*"))
					ElseIf InStr(1, workDir, "?") <> 0 Then
						iBadCharPos = CShort(workDir.IndexOf("?"))
					ElseIf InStr(1, workDir, Chr(34)) > 0 Then
						iBadCharPos = CShort(workDir.IndexOf(Chr(34)))
					ElseIf InStr(1, workDir, "<") > 0 Then
						iBadCharPos = CShort(workDir.IndexOf("<"))
					ElseIf InStr(1, workDir, ">") > 0 Then
						iBadCharPos = CShort(workDir.IndexOf(">"))
					ElseIf InStr(1, workDir, "|") > 0 Then
						iBadCharPos = CShort(workDir.IndexOf("|"))
					End If
					' The directory name is rebuilt from the text before the bad character plus,
					' unless it was the final character, the text after it.
					sCurInputStr = workDir.Substring(0, CInt(iBadCharPos))
					' now, replace the problem characters with nothing
					If (iBadCharPos) <> workDir.Length - 1 Then
						sCurInputStr += workDir.Substring(iBadCharPos + 1)
					End If
					workDir = ""
					workDir = sCurInputStr
				Loop
			End If
			' DirectoryInfo.Create also creates any missing parent folders.
			processingDir = New DirectoryInfo(workDir)
			If processingDir.Exists = False Then
				processingDir.Create()
			End If
			m_analInps.sProgVer = "3.56.1234"
			' Install-folder paths add a leading backslash, so sEngageDir must have no trailing
			' separator. The processing path below is given its own trailing backslash.
			m_analInps.sBDBasePathAndFile = engageDir & "\BDBase\BDBase.bin"
			m_analInps.sBDBUserDfltsPathAndFile = ""
			m_analInps.sBDBRulePathAndFile = engageDir & "\BDBase\Rules.bin"
			m_analInps.sStdD2Dir = engageDir & "\DOE-2\"
			m_analInps.sStdD2UserLibPathAndFile = engageDir & "\DOE-2\eQ_Lib.dat"
			m_analInps.sStdD2RulesetPathAndFile = ""
			m_analInps.sStdD2RulesetVersion = ""
			m_analInps.sRfgD2Dir = engageDir & "\DOE-2R\"
			m_analInps.sRfgD2UserLibPathAndFile = engageDir & "\DOE-2R\eQ_Lib.dat"
			m_analInps.sRfgD2RulesetPathAndFile = ""
			m_analInps.sRfgD2RulesetVersion = ""
			m_analInps.sPrototypePath = engageDir & "\Prototypes\"
			m_analInps.sWeatherPath = engageDir & "\Weather\"
			m_analInps.sCustomRateDir = engageDir & "\Rates\"
			m_analInps.sLogPathAndFile = workDir & "\Measure Processing Log.txt"
			m_analInps.sCSVPathAndFile = workDir & "\Measure Processing.csv"
			m_analInps.sProgressDlgCaption = "hide"
			m_analInps.sProcessingPath = workDir & "\"
			m_analInps.sHourlyCSVPathAndFile = ""
			' check all user configuration settings
			m_analInps.iMeasureAnalysisType = CInt(appCfg.GetValue("MeasureAnalysisType", GetType(Integer), 0))
			' These flags default to -1, and the code-baseline flag to -99, whenever the
			' configuration has no value for them.
			m_analInps.iAnalDOE2Ver = CInt(appCfg.GetValue("AnalDOE2Ver", GetType(Integer), -1))
			m_analInps.iSizingRunReqd = CInt(appCfg.GetValue("SizingRunReqd", GetType(Integer), -1))
			m_analInps.iHVACSizesSpecified = CInt(appCfg.GetValue("HVACSizesSpecified", GetType(Integer), -1))
			m_analInps.iResizeAllHVAC = CInt(appCfg.GetValue("ResizeAllHVAC", GetType(Integer), 0))
			m_analInps.iCodeBaselineFlag = CInt(appCfg.GetValue("CodeBaselineFlag", GetType(Integer), -99))
			m_analInps.iSimulateMeasure = CInt(appCfg.GetValue("SimulateMeasure", GetType(Integer), -1))
			m_analInps.iLastMsrAnalysisStep = CInt(appCfg.GetValue("LastMsrAnalysisStep", GetType(Integer), -1))
			m_analInps.sPrototypeFile = ""  ' default value is ""
			m_analInps.sWeatherFile = ""    ' default value is ""
			m_analInps.sRunAcronym = ""     ' default value is ""

			' perform the measure analysis in this thread
			Try
				' Blocks the worker until the analysis returns. Cancellation reaches it only
				' through the progress calls made from the polling side.
				m_analysisReturnCode = D2LVB_PerformMeasureAnalysis(m_analInps, m_spcInps)
			Catch ex As Exception
				m_analysisFailed = True
			End Try

			' check for errors
			If m_cancel = False And m_analysisReturnCode <> 0 Then
				' A nonzero return counts as failure only when no cancel was requested.
				m_analysisFailed = True
			End If
		End Sub

		Private Sub ConvertResults()
			' Clears the measure results, then fills them only when results were fetched. Demand
			' is divided by 1000 and gas by 100, proposed values are baseline minus impact, and
			' everything is then multiplied by a factor chosen by measure type.
			Dim unitFactor As Double

			' reset the values
			m_calcResults.ClearResults()

			' if necessary, convert from eQuest to CCT-capable results
			If m_resultsAvailable Then
				Dim bHasERRet As Boolean

				' check for an early retirement and set the flag
				If m_calcResults.HasEarlyRetirement Then
					bHasERRet = True
				Else
					bHasERRet = False
				End If

				' first, the standard portion
				If bHasERRet Then
					' Standard values are filled only for early retirement. Otherwise they keep
					' the values ClearResults left, and scaling below multiplies those values.
					m_calcResults.StandardKW = m_engageResults.fCodeBase_ElecDem / 1000
					m_calcResults.StandardKWH = m_engageResults.fCodeBase_ElecUse
					m_calcResults.StandardTherms = m_engageResults.fCodeBase_GasUse / 100
				End If

				' now assign the baseline values
				m_calcResults.BaselineKW = m_engageResults.fBaseline_ElecDem / 1000
				' Full-load hours are set to 0, and modified hours to the measure's operating
				' hours, for both baseline and proposed.
				m_calcResults.BaselineKWH = m_engageResults.fBaseline_ElecUse
				m_calcResults.BaselineTherms = m_engageResults.fBaseline_GasUse / 100
				m_calcResults.BaselineHourFL = 0
				m_calcResults.BaselineHourMod = m_totalOperHours

				' and the proposed values
				m_calcResults.ProposedKW = (m_engageResults.fBaseline_ElecDem - m_engageResults.fBaselineImpact_ElecDem) / 1000
				' For example, a baseline demand of 50000 with an impact of 12000 gives a proposed
				' kW of (50000 − 12000) / 1000 = 38 before scaling.
				m_calcResults.ProposedKWH = m_engageResults.fBaseline_ElecUse - m_engageResults.fBaselineImpact_ElecUse
				m_calcResults.ProposedTherms = (m_engageResults.fBaseline_GasUse - m_engageResults.fBaselineImpact_GasUse) / 100
				m_calcResults.ProposedHourFL = 0
				m_calcResults.ProposedHourMod = m_totalOperHours

				' decide how to scale the eQuest results
				Select Case m_measureType
					Case MeasureType.TYPE_HVAC
						' The HVAC factor is units times size, capped by the served-area share.
						' For example, 10 × 5 = 50 against a divisor of 100 gives 0.5. If the area
						' share is 20000 / 50000 = 0.4, then 0.5 > 0.4, so the factor becomes 100
						' × 0.4 = 40.
						unitFactor = m_spcInps.iNumUnits * m_spcInps.fUnitSize
						If unitFactor / m_engageResults.fCommonUnitDiv > m_spcInps.fAreaServed / m_engageResults.fReportArea Then
							unitFactor = m_engageResults.fCommonUnitDiv * (m_spcInps.fAreaServed / m_engageResults.fReportArea)
						End If
					Case MeasureType.TYPE_CHILLER_VSD
						unitFactor = m_spcInps.iNumUnits * m_spcInps.fUnitSize
					Case MeasureType.TYPE_VSD
						unitFactor = m_spcInps.iNumUnits * m_spcInps.fUnitSize
					Case MeasureType.TYPE_ECONO_CYCLE
						unitFactor = m_spcInps.iNumUnits * m_spcInps.fUnitSize
					Case MeasureType.TYPE_COOLING_TOWER_VSD
						unitFactor = m_engageResults.fCommonUnitDiv
					Case MeasureType.TYPE_BOILER
						' For boilers, the factor is served area in thousands; for example, 25000
						' gives 25.
						unitFactor = m_spcInps.fAreaServed / 1000
					Case MeasureType.TYPE_LOW_SHGC_WINDOWS
						' The window areas are Integers, but VB's / returns a Double, so a total
						' of 250 gives 2.5 rather than being truncated.
						unitFactor = (m_shgcInps.iNorthArea1 + m_shgcInps.iSouthArea1 + m_shgcInps.iEastArea1 +
							m_shgcInps.iWestArea1 + m_shgcInps.iNorthArea2 + m_shgcInps.iSouthArea2 + m_shgcInps.iEastArea2 +
							m_shgcInps.iWestArea2) / 100
					Case Else
						' Any other measure type keeps its unscaled values.
						unitFactor = 1
				End Select

				'scale the eQuest results
				If m_measureType = MeasureType.TYPE_LOW_SHGC_WINDOWS Then
					' non-negative
					m_calcResults.StandardKW = Math.Max(0, m_calcResults.StandardKW * unitFactor)
					' Window results are clamped to zero after scaling, so a negative product
					' becomes 0. For other measure types, negative values pass through unchanged.
					m_calcResults.StandardKWH = Math.Max(0, m_calcResults.StandardKWH * unitFactor)
					m_calcResults.StandardTherms = Math.Max(0, m_calcResults.StandardTherms * unitFactor)
					m_calcResults.BaselineKW = Math.Max(0, m_calcResults.BaselineKW * unitFactor)
					m_calcResults.BaselineKWH = Math.Max(0, m_calcResults.BaselineKWH * unitFactor)
					m_calcResults.BaselineTherms = Math.Max(0, m_calcResults.BaselineTherms * unitFactor)
					m_calcResults.ProposedKW = Math.Max(0, m_calcResults.ProposedKW * unitFactor)
					m_calcResults.ProposedKWH = Math.Max(0, m_calcResults.ProposedKWH * unitFactor)
					m_calcResults.ProposedTherms = Math.Max(0, m_calcResults.ProposedTherms * unitFactor)
				Else
					m_calcResults.StandardKW *= unitFactor
					m_calcResults.StandardKWH *= unitFactor
					m_calcResults.StandardTherms *= unitFactor
					m_calcResults.BaselineKW *= unitFactor
					m_calcResults.BaselineKWH *= unitFactor
					m_calcResults.BaselineTherms *= unitFactor
					m_calcResults.ProposedKW *= unitFactor
					m_calcResults.ProposedKWH *= unitFactor
					m_calcResults.ProposedTherms *= unitFactor
				End If
			End If
		End Sub

	End Class

End Namespace
