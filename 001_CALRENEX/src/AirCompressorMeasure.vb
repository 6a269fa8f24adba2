Imports System.Collections.Specialized
Imports System.Runtime.Serialization.Formatters.Soap
Imports System.Xml
Imports CALRENEX.Utils

<Serializable()> Partial Public Class AirCompressorMeasure

	Public Const KW_PER_BHP As Double = 0.7457

	Private m_Site As AirCompressorSite
	Private m_BaselineCompressors(2) As AirCompressor
	Private m_HasReplacement As Boolean
	Private m_HasSequencer As Boolean
	Private m_HasFlowController As Boolean
	Private m_HasStorage As Boolean
	Private m_Units As ProfileUnits
	Private m_ProposedCompressors(2) As AirCompressor
	Private m_NumDayTypes As Integer
	Private m_DayTypes(3) As AirCompressorDayType
	Private m_ReplacementInfo(3) As AirCompressorReplacement
	Private m_SequencerInfo As AirCompressorSequencer
	Private m_FlowControllerInfo As AirCompressorFlowController
	Private m_UpgradeInfo As AirCompressorStorageUpgrade
	Private m_ProposedDayTypes(3) As AirCompressorDayType
	Private m_ReportMessages As String

    Public Enum ProfileUnits
        KW
        ACFM
        KW_COMPRESSOR
    End Enum

	<NonSerializedAttribute()> Dim m_AllocationFailures(3) As BitVector32
	<NonSerializedAttribute()> Public Results As CalcResults.CALC_RESULTS

	Public Sub New()

		Me.InitializeFields()
	End Sub

	Public Property Site() As AirCompressorSite
		Get
			Return m_Site
		End Get
		Set(ByVal Value As AirCompressorSite)
			m_Site = Value
		End Set
	End Property

	Default Public Property BaselineCompressors(ByVal Idx As Integer) As AirCompressor
		Get
			Return m_BaselineCompressors(Idx)
		End Get
		Set(ByVal Value As AirCompressor)
			m_BaselineCompressors(Idx) = Value
		End Set
	End Property
	Public ReadOnly Property Compressor(ByVal Idx As Integer) As AirCompressor
		Get
			Return m_BaselineCompressors(Idx)
		End Get
	End Property
	Public ReadOnly Property Compressors(ByVal Idx As Integer) As AirCompressor
		Get
			Return m_BaselineCompressors(Idx)
		End Get
	End Property

	Public Event HasReplacementChanged As EventHandler
	Public Property HasReplacement() As Boolean
		Get
			Return m_HasReplacement
		End Get
		Set(ByVal Value As Boolean)
			m_HasReplacement = Value
			RaiseEvent HasReplacementChanged(Me, New EventArgs)
		End Set
	End Property

	Public Event ReplacementInfoChanged As EventHandler
	Public Property ReplacementInfo(ByVal idx As Integer) As AirCompressorReplacement
		Get
			Return m_ReplacementInfo(idx)
		End Get
		Set(ByVal Value As AirCompressorReplacement)
			m_ReplacementInfo(idx) = Value
			RaiseEvent ReplacementInfoChanged(Me, New EventArgs)
		End Set
	End Property

	Public Event HasSequencerChanged As EventHandler
	Public Property HasSequencer() As Boolean
		Get
			Return m_HasSequencer
		End Get
		Set(ByVal Value As Boolean)
			m_HasSequencer = Value
			RaiseEvent HasSequencerChanged(Me, New EventArgs)
		End Set
	End Property

	Public Event HasFlowControllerChanged As EventHandler
	Public Property HasFlowController() As Boolean
		Get
			Return m_HasFlowController
		End Get
		Set(ByVal Value As Boolean)
			m_HasFlowController = Value
			RaiseEvent HasFlowControllerChanged(Me, New EventArgs)
		End Set
	End Property

	Public Event FlowControllerInfoChanged As EventHandler
	Public Property FlowControllerInfo() As AirCompressorFlowController
		Get
			Return m_FlowControllerInfo
		End Get
		Set(ByVal Value As AirCompressorFlowController)
			m_FlowControllerInfo = Value
			RaiseEvent FlowControllerInfoChanged(Me, New EventArgs)
		End Set
	End Property

	Public Event HasStorageChanged As EventHandler
	Public Property HasStorage() As Boolean
		Get
			Return m_HasStorage
		End Get
		Set(ByVal Value As Boolean)
			m_HasStorage = Value
			RaiseEvent HasStorageChanged(Me, New EventArgs)
		End Set
	End Property

	Public Event StorageInfoChanged As EventHandler
	Public Property StorageInfo() As AirCompressorStorageUpgrade
		Get
			Return m_UpgradeInfo
		End Get
		Set(ByVal Value As AirCompressorStorageUpgrade)
			m_UpgradeInfo = Value
			RaiseEvent StorageInfoChanged(Me, New EventArgs)
		End Set
	End Property

	Public Event UnitsChanged As EventHandler
	Public Property Units() As ProfileUnits
		Get
			Return m_Units
		End Get
		Set(ByVal Value As ProfileUnits)
			m_Units = Value
			RaiseEvent UnitsChanged(Me, New EventArgs)
		End Set
	End Property

	Public Property ProposedCompressors(ByVal Idx As Integer) As AirCompressor
		Get
			Return m_ProposedCompressors(Idx)
		End Get
		Set(ByVal Value As AirCompressor)
			m_ProposedCompressors(Idx) = Value
		End Set
	End Property

	Public Event NumDayTypesChanged As EventHandler
	Public Property NumDayTypes() As Integer
		Get
			Return m_NumDayTypes
		End Get
		Set(ByVal Value As Integer)
			m_NumDayTypes = Value
			RaiseEvent NumDayTypesChanged(Me, New EventArgs)
		End Set
	End Property

	Public Property DayTypes(ByVal idx As Integer) As AirCompressorDayType
		Get
			Return m_DayTypes(idx)
		End Get
		Set(ByVal Value As AirCompressorDayType)
			m_DayTypes(idx) = Value
		End Set
	End Property

	Public Property ProposedDayTypes(ByVal idx As Integer) As AirCompressorDayType
		Get
			Return m_ProposedDayTypes(idx)
		End Get
		Set(ByVal Value As AirCompressorDayType)
			m_ProposedDayTypes(idx) = Value
		End Set
	End Property

	Public ReadOnly Property AllocationFailures(ByVal idx As Integer) As BitVector32
		Get
			Return m_AllocationFailures(idx)
		End Get
	End Property

	Public Event ReportMessagesChanged As EventHandler
	Public Property ReportMessages() As String
		Get
			Return m_ReportMessages
		End Get
		Set(ByVal Value As String)
			m_ReportMessages = Value
			RaiseEvent ReportMessagesChanged(Me, New EventArgs)
		End Set
	End Property

	Public Sub ConvertDayType2KW(ByVal CurDay As AirCompressorDayType, ByVal bExisting As Boolean, Optional ByVal bUserInput As Boolean = True)

		Dim bVSD As Boolean
		Dim Comp As AirCompressor
		Dim fLeadDemand As Double
		Dim iComp As Integer
		Dim fSupplyPressure As Double
		Dim dPrType2Vol As Double

		Dim Idx As Integer

		dPrType2Vol = 0.0#

		' Calculate the extra volume due to added storage
		fSupplyPressure = 0.0#
		If Not bExisting Then
			If m_HasStorage Then
				dPrType2Vol = m_UpgradeInfo.TotalAddedVolume * m_UpgradeInfo.UpstreamPercentage / 100.0#
			End If
			If m_HasFlowController Then
				dPrType2Vol -= (m_Site.SystemVolume * m_FlowControllerInfo.ExistingDownstreamVolume / 100.0#)
				fSupplyPressure = m_FlowControllerInfo.NewUpstreamPressure
			End If
		End If

		' Calculate all the KW
		For iComp = 0 To m_Site.NumCompressors - 1

			' Get the current compressor
			Comp = IIf(bExisting, m_BaselineCompressors(iComp), m_ProposedCompressors(iComp))

			' Get the lead capacity of the cooler fan
			bVSD = False
			If bVSD And Comp.AfterCoolingType = AirCompressor.AfterCoolingTypes.AIR_SEPARATE Then
				fLeadDemand = Comp.AirCoolerMotor.FullLoadKW * 0.75
			Else
				fLeadDemand = 0.0#
			End If

			For Idx = 0 To 23

				' Calculate it
				CurDay.KWProfile(iComp)(Idx) = fLeadDemand + Comp.ACFM2KW(CurDay.ProfileACFM(iComp)(Idx), m_Site, bUserInput, dPrType2Vol, fSupplyPressure)
			Next Idx

		Next iComp

		' Set the rest to zero
		For iComp = m_Site.NumCompressors To 2
			For Idx = 0 To 23
				CurDay.KWProfile(iComp)(Idx) = 0.0#
				CurDay.ProfileACFM(iComp)(Idx) = 0.0#
			Next Idx
		Next iComp
	End Sub

	Public Sub ConvertDayType2ACFM(ByVal CurDay As AirCompressorDayType, ByVal bExisting As Boolean, Optional ByVal bUserInput As Boolean = True)

		Dim Comp As AirCompressor
		Dim fLeadDemand As Double
		Dim iComp As Integer
		Dim fSupplyPressure As Double

		Dim Idx As Integer

		' Get the supply pressure of a new flow controller
		fSupplyPressure = 0.0#
		If (Not bExisting) AndAlso m_HasFlowController Then
			fSupplyPressure = m_FlowControllerInfo.NewUpstreamPressure
		End If

		' Calculate all the ACFM
		For iComp = 0 To m_Site.NumCompressors - 1

			' Get the current compressor
			Comp = IIf(bExisting, m_BaselineCompressors(iComp), m_ProposedCompressors(iComp))

			' Lead capacity adder if it makes sense
			If Comp.AfterCoolingType = AirCompressor.AfterCoolingTypes.AIR_SEPARATE AndAlso m_Units = ProfileUnits.KW_COMPRESSOR Then
				fLeadDemand = Comp.AirCoolerMotor.FullLoadKW * 0.75
			Else
				fLeadDemand = 0.0#
			End If

			For Idx = 0 To 23

				' Calculate it
				CurDay.ProfileACFM(iComp)(Idx) = Comp.KW2ACFM(CurDay.KWProfile(iComp)(Idx), fLeadDemand, m_Site, bUserInput, 0.0#, fSupplyPressure)
			Next Idx

		Next iComp

		' Set the rest to zero
		For iComp = m_Site.NumCompressors To 2
			For Idx = 0 To 23
				CurDay.KWProfile(iComp)(Idx) = 0.0#
				CurDay.ProfileACFM(iComp)(Idx) = 0.0#
			Next Idx
		Next iComp
	End Sub

	Public Sub BaselineCalcs()

		Dim iDay As Integer

        ' Condition existing profile
        For iDay = 0 To m_NumDayTypes - 1
            If m_Units <> ProfileUnits.ACFM Then
                ' KW/KW_C2K(0-2)
                ConvertDayType2ACFM(m_DayTypes(iDay), True, True)
            Else
                ConvertDayType2KW(m_DayTypes(iDay), True, True)
            End If
        Next iDay

	End Sub

	Public Sub CalcSavingsNewInstall()

		Dim BaseDay As AirCompressorDayType
		Dim ReportString As String
		Dim BaseKW As Double
		Dim BaseOpHours As Double
		Dim bWorking As Boolean
		Dim SaveKW As Double
		Dim iComp As Integer
		Dim BaseHrWkCnt As Double
		Dim LoadCoeff(m_Site.NumCompressors - 1) As Double
		Dim ProposedKW As Double
		Dim ProposedTotalKW As Double
		Dim ProposedOpHours As Double
		Dim iDayType As Integer
		Dim iDay As Integer
		Dim PropDay As AirCompressorDayType

		ReportString = ""
		ProposedTotalKW = 0.0#
		ProposedOpHours = 0.0#
		BaseKW = 0.0#
		BaseOpHours = 0.0#

		' Clean the results structure
		Results.dBaselineHourFL = 0.0#
		Results.dBaselineHourMod = 0.0#
		Results.dBaselineKW = 0.0#
		Results.dBaselineKWH = 0.0#
		Results.dBaselineTherms = 0.0#
		Results.dProposedHourFL = 0.0#
		Results.dProposedHourMod = 0.0#
		Results.dProposedKW = 0.0#
		Results.dProposedKWH = 0.0#
		Results.dProposedTherms = 0.0#

		' Clean the report
		m_ReportMessages = ""

		' Loop on weekday/weekend
		BaseHrWkCnt = 1.0#

		' Baseline the compressor data
        For iComp = 0 To m_Site.NumCompressors - 1

            ' Point today's baseline to the proposed compressor
            m_BaselineCompressors(iComp) = m_ProposedCompressors(iComp).Clone
            Select Case m_BaselineCompressors(iComp).CompressorType

                Case AirCompressor.CompressorTypes.RECIPROCATING
                    m_BaselineCompressors(iComp).ControlType = AirCompressor.ControlTypes.LOAD_UNLOAD

                Case AirCompressor.CompressorTypes.ROTARY_SCREW_LUB_FREE
                    m_BaselineCompressors(iComp).ControlType = AirCompressor.ControlTypes.LOAD_UNLOAD

                Case AirCompressor.CompressorTypes.ROTARY_SCREW_LUB_INJECT
                    m_BaselineCompressors(iComp).ControlType = AirCompressor.ControlTypes.INLET_MODULATION_WITH_UNLOAD

                Case AirCompressor.CompressorTypes.TWOSTAGE_RECIPROCATING
                    m_BaselineCompressors(iComp).ControlType = AirCompressor.ControlTypes.LOAD_UNLOAD

                Case AirCompressor.CompressorTypes.TWOSTAGE_ROTARY_SCREW_LUB_FREE
                    m_BaselineCompressors(iComp).ControlType = AirCompressor.ControlTypes.LOAD_UNLOAD

                Case AirCompressor.CompressorTypes.TWOSTAGE_ROTARY_SCREW_LUB_INJECT
                    m_BaselineCompressors(iComp).ControlType = AirCompressor.ControlTypes.INLET_MODULATION_WITH_UNLOAD

            End Select

			' Clean the compressor data 
			Select Case m_BaselineCompressors(iComp).ControlType
				Case AirCompressor.ControlTypes.LOAD_UNLOAD
				Case AirCompressor.ControlTypes.INLET_MODULATION_WITH_UNLOAD
					m_BaselineCompressors(iComp).UnloadCapacity = 60.0#
					m_BaselineCompressors(iComp).UnloadPower = 88.0#
					m_BaselineCompressors(iComp).NoLoadPower = 25.0#
					m_BaselineCompressors(iComp).FullLoadPressureCutIn = m_Site.NominalSupplyPressure - 5.0#
					m_BaselineCompressors(iComp).FullFlowPressureCutOut = m_Site.NominalSupplyPressure + 5.0#
			End Select
        Next iComp

		' Calc the specific power
		For iComp = 0 To m_Site.NumCompressors - 1
            m_BaselineCompressors(iComp).FullLoadKW = m_BaselineCompressors(iComp).SpecificPackagePower(GlobalVars.WorkingDatabase)

            ' Force all the load coeffecients to one since new install
            LoadCoeff(iComp) = 1.0#

        Next iComp

		' Loop on each day type and convert to KW
		For iDayType = 0 To m_NumDayTypes - 1

			' Get this day type
			BaseDay = m_DayTypes(iDayType)

			' Get the proposed day too
			PropDay = m_ProposedDayTypes(iDayType)

			' Bring all the day type descriptors over
			PropDay.ModeName = BaseDay.ModeName
			PropDay.HasWeekdayOps = BaseDay.HasWeekdayOps
			PropDay.DaysPerWeek = BaseDay.DaysPerWeek
			PropDay.WeeksPerYear = BaseDay.WeeksPerYear
			PropDay.AirflowIncrease = BaseDay.AirflowIncrease
			PropDay.HoursPerDay = BaseDay.HoursPerDay
			PropDay.AverageFlow = BaseDay.AverageFlow
			PropDay.PeakFlow = BaseDay.PeakFlow

			' Make the baseline flat
			For iDay = 0 To 23
				If iDay < BaseDay.HoursPerDay Then
					BaseDay.ProfileACFM(0)(iDay) = BaseDay.AverageFlow
				Else
					BaseDay.ProfileACFM(0)(iDay) = 0.0#
				End If
			Next iDay

			' Allocate the flows
			AllocateACFM(BaseDay, True, New BitVector32)

			' Convert Existing flows to KW
			ConvertDayType2KW(BaseDay, True, False)

			' Proposed is the same for now
			For iDay = 0 To 23
				If iDay < BaseDay.HoursPerDay Then
					PropDay.ProfileACFM(0)(iDay) = BaseDay.AverageFlow
				Else
					PropDay.ProfileACFM(0)(iDay) = 0.0#
				End If
			Next iDay

			' Allocate the flows
			AllocateACFM(PropDay, False, Me.m_AllocationFailures(iDayType))

			' Convert Proposed flows to KW
			ConvertDayType2KW(PropDay, False, False)

			' Loop on each hour
			For iDay = 0 To 23

				' Check for hours of interest
				If iDay >= BaseDay.HoursPerDay Then

					' Zero out all the flows
					For iComp = 0 To m_Site.NumCompressors - 1
						BaseDay.KWProfile(iComp)(iDay) = 0.0#
						BaseDay.ProfileACFM(iComp)(iDay) = 0.0#
						PropDay.KWProfile(iComp)(iDay) = 0.0#
						PropDay.ProfileACFM(iComp)(iDay) = 0.0#
					Next iComp
				End If
			Next iDay

			BaseDay.BaselineNotes = ""
			BaseDay.ProposedNotes = ""
			DoProfileChecks(BaseDay, PropDay, Me.m_AllocationFailures(iDayType))

			If BaseDay.BaselineNotes <> "" Then
				Me.m_ReportMessages &= ReportString & "Day Type #" & CStr(iDayType + 1) & ": " & BaseDay.BaselineNotes
				ReportString = vbCrLf
			End If

			If BaseDay.ProposedNotes <> "" Then
				Me.m_ReportMessages &= ReportString & "Day Type #" & CStr(iDayType + 1) & ": " & BaseDay.ProposedNotes
				ReportString = vbCrLf
			End If

			' Reset the weekday flag
			bWorking = False

			' Total this day type
			For iDay = 0 To 23

				' Accumulate the baseline kw weighting the load coeffecient and total hours of op for thsi day type
				SaveKW = 0.0#
				ProposedKW = 0.0#
				For iComp = 0 To m_Site.NumCompressors - 1
					SaveKW += BaseDay.KWProfile(iComp)(iDay) * LoadCoeff(iComp)
					ProposedKW += PropDay.KWProfile(iComp)(iDay)
				Next iComp

				' Accumulate the kwh
				Results.dBaselineKWH += (SaveKW * BaseDay.DaysPerWeek * BaseDay.WeeksPerYear)
				Results.dProposedKWH += (ProposedKW * BaseDay.DaysPerWeek * BaseDay.WeeksPerYear)

				' Record if this hour has a compressor running
				If SaveKW > 0.0# Then Results.dBaselineHourMod = Results.dBaselineHourMod + BaseDay.DaysPerWeek * BaseDay.WeeksPerYear
				If ProposedKW > 0.0# Then Results.dProposedHourMod = Results.dProposedHourMod + BaseDay.DaysPerWeek * BaseDay.WeeksPerYear

				' Look for period 1 (first 3 hours)
				If BaseDay.HasWeekdayOps And iDay <= 2 AndAlso SaveKW > 0.0# Then
					bWorking = True
					BaseKW = BaseKW + SaveKW * BaseDay.DaysPerWeek * BaseDay.WeeksPerYear
					ProposedTotalKW = ProposedTotalKW + ProposedKW * BaseDay.DaysPerWeek * BaseDay.WeeksPerYear
				End If

			Next iDay

			If bWorking Then
				BaseOpHours = BaseOpHours + 3 * BaseDay.DaysPerWeek * BaseDay.WeeksPerYear
				ProposedOpHours = ProposedOpHours + 3 * BaseDay.DaysPerWeek * BaseDay.WeeksPerYear
			End If
		Next iDayType

		' Average kw
		If BaseOpHours > 0.0# Then
			Results.dBaselineKW = BaseKW / BaseOpHours
		Else
			Results.dBaselineKW = 0.0#
		End If

		' Average proposed kw
		If ProposedOpHours > 0.0# Then
			Results.dProposedKW = ProposedTotalKW / ProposedOpHours
		Else
			Results.dProposedKW = 0.0#
		End If

	End Sub

	Public Sub CalcSavings(ByVal InstType As GlobalVars.InstallType)

		Select Case InstType

			Case GlobalVars.InstallType.RETROFIT
				' Normal retrofit case
				CalcSavingsNormal()

			Case GlobalVars.InstallType.RETROFIT_INCREASED_LOAD
				' Retrofit with an increased load
				CalcSavingsIncreasedLoad()

			Case GlobalVars.InstallType.NEW_INSTALL
				' New installation
				CalcSavingsNewInstall()

		End Select

	End Sub

	Public Function GetBaselineKWH() As Double

		Dim dKWH As Double
		Dim TotKWH As Double
		Dim iComp As Integer
		Dim iHr As Integer
		Dim iDayType As Integer

		' Sum all baseline hours
		TotKWH = 0.0#
		For iDayType = 0 To m_NumDayTypes - 1

			' Clear this day types total
			dKWH = 0.0#
			For iComp = 0 To m_Site.NumCompressors - 1
				For iHr = 0 To 23
					dKWH += m_DayTypes(iDayType).KWProfile(iComp)(iHr)
				Next iHr
			Next iComp
			TotKWH += (dKWH * m_DayTypes(iDayType).DaysPerWeek * m_DayTypes(iDayType).WeeksPerYear)
		Next iDayType

		Return TotKWH
	End Function

	Public Function GetProposedKWH() As Double

		Dim dKWH As Double
		Dim TotKWH As Double
		Dim iComp As Integer
		Dim iHr As Integer
		Dim iDayType As Integer

		' Sum all proposed hours
		TotKWH = 0.0#
		For iDayType = 0 To m_NumDayTypes - 1

			' Clear this day types total
			dKWH = 0.0#
			For iComp = 0 To m_Site.NumCompressors - 1
				For iHr = 0 To 23
					dKWH += m_ProposedDayTypes(iDayType).KWProfile(iComp)(iHr)
				Next iHr
			Next iComp
			TotKWH += (dKWH * m_ProposedDayTypes(iDayType).DaysPerWeek * m_DayTypes(iDayType).WeeksPerYear)
		Next iDayType

		Return TotKWH
	End Function


	Public Sub AllocateACFM(ByRef CurDayType As AirCompressorDayType, ByVal bExisting As Boolean, ByRef Failures As BitVector32)

		Dim Idx As Integer
		Dim BaseComp As AirCompressor = Nothing
		Dim dBasePrimFull As Double
		Dim dBasePrimMod As Double
		Dim dBasePrimOff As Double
		Dim BaseProfile As AirCompressorProfile = Nothing
		Dim PrimAirFlow As Double
		Dim SecComp As AirCompressor = Nothing
		Dim dBaseSecFull As Double
		Dim dBaseSecMod As Double
		Dim dBaseSecOff As Double
		Dim SecProfile As AirCompressorProfile = Nothing
		Dim SecAirFlow As Double
		Dim CurCom As AirCompressor = Nothing
		Dim dBaseCurFull As Double
		Dim dBaseCurMod As Double
		Dim dBaseCurOff As Double
		Dim CurProfile As AirCompressorProfile = Nothing
		Dim CurAirFlow As Double
		Dim CurHour As Double
		Dim iComp As Integer

		' Allocate this days flows
		PrimAirFlow = 0.0#
		dBasePrimFull = 0.0#
		dBasePrimOff = 0.0#
		SecAirFlow = 0.0#
		dBaseSecFull = 0.0#
		dBaseSecOff = 0.0#
		CurAirFlow = 0.0#
		dBaseCurFull = 0.0#
		dBaseCurOff = 0.0#
		If bExisting Then
			' Find the lead baseline compressor
			For iComp = 0 To m_Site.NumCompressors - 1
				If m_BaselineCompressors(iComp).OperatingMode = AirCompressor.OperatingModes.LEAD_BASELOAD Then
					BaseComp = m_BaselineCompressors(iComp)
					BaseProfile = CurDayType.ProfileACFM(iComp)
					dBasePrimFull = BaseComp.RatedCapacity()
					dBasePrimMod = (BaseComp.UnloadCapacity() / 100.0#) * dBasePrimFull
					dBasePrimOff = IIf(BaseComp.ControlType = AirCompressor.ControlTypes.VSD, 0.2 * dBasePrimFull, 0.0#)
				ElseIf m_BaselineCompressors(iComp).OperatingMode = AirCompressor.OperatingModes.ADDITIONAL_BASELOAD Then
					SecComp = m_BaselineCompressors(iComp)
					SecProfile = CurDayType.ProfileACFM(iComp)
					dBaseSecFull = SecComp.RatedCapacity()
					dBaseSecMod = (SecComp.UnloadCapacity() / 100.0#) * dBaseSecFull
					dBaseSecOff = IIf(SecComp.ControlType = AirCompressor.ControlTypes.VSD, 0.2 * dBaseSecFull, 0.0#)
				ElseIf m_BaselineCompressors(iComp).OperatingMode = AirCompressor.OperatingModes.TRIM_VARIABLE Then
					CurCom = m_BaselineCompressors(iComp)
					CurProfile = CurDayType.ProfileACFM(iComp)
					dBaseCurFull = CurCom.RatedCapacity()
					dBaseCurMod = (CurCom.UnloadCapacity() / 100.0#) * dBaseCurFull
					dBaseCurOff = IIf(CurCom.ControlType = AirCompressor.ControlTypes.VSD, 0.2 * dBaseCurFull, 0.0#)
				End If
			Next iComp

		Else
			' Find the lead proposed compressor
			For iComp = 0 To m_Site.NumCompressors - 1
				If m_ProposedCompressors(iComp).OperatingMode = AirCompressor.OperatingModes.LEAD_BASELOAD Then
					BaseComp = m_ProposedCompressors(iComp)
					BaseProfile = CurDayType.ProfileACFM(iComp)
					dBasePrimFull = BaseComp.RatedCapacity()
					dBasePrimMod = (BaseComp.UnloadCapacity() / 100.0#) * dBasePrimFull
					dBasePrimOff = IIf(BaseComp.ControlType = AirCompressor.ControlTypes.VSD, 0.2 * dBasePrimFull, 0.0#)
				ElseIf m_ProposedCompressors(iComp).OperatingMode = AirCompressor.OperatingModes.ADDITIONAL_BASELOAD Then
					SecComp = m_ProposedCompressors(iComp)
					SecProfile = CurDayType.ProfileACFM(iComp)
					dBaseSecFull = SecComp.RatedCapacity()
					dBaseSecMod = (SecComp.UnloadCapacity() / 100.0#) * dBaseSecFull
					dBaseSecOff = IIf(SecComp.ControlType = AirCompressor.ControlTypes.VSD, 0.2 * dBaseSecFull, 0.0#)
				ElseIf m_ProposedCompressors(iComp).OperatingMode = AirCompressor.OperatingModes.TRIM_VARIABLE Then
					CurCom = m_ProposedCompressors(iComp)
					CurProfile = CurDayType.ProfileACFM(iComp)
					dBaseCurFull = CurCom.RatedCapacity()
					dBaseCurMod = (CurCom.UnloadCapacity() / 100.0#) * dBaseCurFull
					dBaseCurOff = IIf(CurCom.ControlType = AirCompressor.ControlTypes.VSD, 0.2 * dBaseCurFull, 0.0#)
				End If
			Next iComp

		End If

		' Loop on each hour
		For Idx = 0 To 23

			' Get this hours airflow
			CurHour = CurDayType.ProfileACFM(0)(Idx)

			' Get the lead compressors airflow
			PrimAirFlow = IIf(BaseProfile Is Nothing, 0, dBasePrimOff)
			SecAirFlow = IIf(SecProfile Is Nothing, 0, dBaseSecOff)
			CurAirFlow = IIf(CurProfile Is Nothing, 0, dBaseCurOff)

			' If the lead has no capacity at all then just load the trim compressor
			If (dBasePrimFull = 0.0#) And (dBaseSecFull = 0.0#) Then

				' Load the trim compressor
				CurAirFlow = Math.Min(dBaseCurFull, Math.Max(CurHour, dBaseCurOff))

				' Here the trim compressor can carry the remaining load
			ElseIf (CurHour - dBasePrimOff - dBaseSecOff) < dBaseCurFull Then

				' Load the trim compressor with the remaining volume
				CurAirFlow = CurHour - dBasePrimOff - dBaseSecOff

				' Here the primary compressor is firing
			Else

				' Try to load the lead enough to minimize the trim volume
				PrimAirFlow = Math.Max(CurHour - CurAirFlow - SecAirFlow, dBasePrimOff)

				' Did we try to load the primary compressor past its to loading point (full capacity)?
				If PrimAirFlow > dBasePrimFull Then

					' Limit the prim airflow
					PrimAirFlow = dBasePrimFull

					' Reload the trim compressor and check for trim overload condition
					CurAirFlow = Math.Max(CurHour - PrimAirFlow - SecAirFlow, dBaseCurOff)

					' Check for too much trim compressor volume
					If CurAirFlow > dBaseCurFull Then

						' Check for no additional baseload
						If dBaseSecFull = 0.0# Then

							' Trim compressor to maximum
							CurAirFlow = dBaseCurFull

						Else

							' Use the trim compressor minimum airflow
							CurAirFlow = dBaseCurOff

							' Try to fire the additional baseload compressor to minimize the trim volume
							SecAirFlow = Math.Max(CurHour - CurAirFlow - PrimAirFlow, dBaseSecOff)

							' If the baseload compressor reaches full loading, just trim load it
							If SecAirFlow > dBaseSecFull Then
								SecAirFlow = dBaseSecFull
								CurAirFlow = Math.Min(dBaseCurFull, Math.Max(CurHour - PrimAirFlow - SecAirFlow, dBaseCurOff))
							End If
						End If
					End If
				End If
			End If

			' Assign the airflow to the compressors
			If Not BaseProfile Is Nothing Then BaseProfile.HourlyACFM(Idx) = PrimAirFlow
			If Not SecProfile Is Nothing Then SecProfile.HourlyACFM(Idx) = SecAirFlow
			If Not CurProfile Is Nothing Then CurProfile.HourlyACFM(Idx) = CurAirFlow

			' Check for failure
			If (PrimAirFlow + SecAirFlow + CurAirFlow) >= CurHour Then
				Failures(CInt(2 ^ Idx)) = False
			Else
				Failures(CInt(2 ^ Idx)) = True
			End If

		Next Idx

		' Check for minimum airflow
		If Not BaseProfile Is Nothing Then
			For Idx = 0 To 23

				' Check for noise
				BaseProfile.HourlyACFM(Idx) = IIf(BaseProfile.HourlyACFM(Idx) < (dBasePrimFull * 0.005), 0, BaseProfile.HourlyACFM(Idx))
			Next Idx
		End If
		If Not SecProfile Is Nothing Then
			For Idx = 0 To 23

				' Check for noise
				SecProfile.HourlyACFM(Idx) = IIf(SecProfile.HourlyACFM(Idx) < (dBaseSecFull * 0.005), 0, SecProfile.HourlyACFM(Idx))
			Next Idx
		End If
		If Not CurProfile Is Nothing Then
			For Idx = 0 To 23

				' Check for noise
				CurProfile.HourlyACFM(Idx) = IIf(CurProfile.HourlyACFM(Idx) < (dBaseCurFull * 0.005), 0, CurProfile.HourlyACFM(Idx))
			Next Idx
		End If

		' Make sure any stand-by are off for the proposed
		If Not bExisting Then
			For iComp = 0 To m_Site.NumCompressors - 1

				' Check for a stand-by
				If m_ProposedCompressors(iComp).OperatingMode = AirCompressor.OperatingModes.STAND_BY Then

					' Yup make sure it's off
					For Idx = 0 To 23
						CurDayType.ProfileACFM(iComp)(Idx) = 0.0#
					Next Idx
				End If
			Next iComp
		End If

	End Sub

	Private Sub DoProfileChecks(ByRef BaseDayType As AirCompressorDayType, ByRef PropDayType As AirCompressorDayType, ByRef AllocFailures As BitVector32)

		Dim bTooMany As Boolean
		Dim fFlow As Double
		Dim sTooMany As String
		Dim sTooFew As String
		Dim sFailures As String
		Dim Idx As Integer
		Dim iComp As Integer
		Dim iBaseCt As Integer
		Dim iPropCt As Integer
		Dim BaselineRated(m_Site.NumCompressors - 1) As Double
		Dim iNumComp As Integer

		sTooMany = ""
		sTooFew = ""
		sFailures = ""

		' Count the number of baseline compressors
		iNumComp = 0
		For iComp = 0 To m_Site.NumCompressors - 1
			BaselineRated(iComp) = m_BaselineCompressors(iComp).RatedCapacity
			If Not m_ReplacementInfo(iComp).IsRemoving Then iNumComp += 1
		Next iComp

		' Loop on each hour
		For Idx = 0 To 23

			' Initialize the Additional Comp ref flag and counts each time since the share allocation alogirthm is erratic
			iBaseCt = 0
			iPropCt = 0
			bTooMany = False

			' Get this hours airflow
			fFlow = BaseDayType.HourlyACFM(Idx)

			' Loop on each  compressor to subtract out their support
			For iComp = 0 To m_Site.NumCompressors - 1

				' Check for this compressor up
				If BaseDayType.ProfileACFM(iComp)(Idx) > 0.0# Then

					' Count it and check volume
					iBaseCt += 1
					If fFlow <= 0.0# Then bTooMany = True

					' Subtract off this compressors volume
					fFlow -= BaselineRated(iComp)
				End If

				If PropDayType.ProfileACFM(iComp)(Idx) > 0.0# Then

					' Count it and check volume
					iPropCt += 1
				End If
			Next iComp

			' Test for too many base compressors
			If bTooMany Then sTooMany &= (", " & HourToString(Idx))

			' Test for too few
			If iPropCt < iNumComp And iPropCt < iBaseCt Then sTooFew &= (", " & HourToString(Idx))

			' Test for airflow failures
			If AllocFailures(CInt(2 ^ Idx)) Then sFailures &= (", " & HourToString(Idx))

		Next Idx

		' Check for too many baseline
		If sTooMany.Length = 0 Then
			BaseDayType.BaselineNotes = ""
		Else
			BaseDayType.BaselineNotes = "Baseline airflows indicate that multiple compressor operation may not be needed during some hours of operation."
		End If

		' Check for too few proposed
		If sTooFew.Length = 0 Then
			BaseDayType.ProposedNotes = ""
		Else
			BaseDayType.ProposedNotes = "Proposed operation includes periods when one or more compressors do not operate."
		End If

		' Check for unmet load hours
		If sFailures.Length > 0 Then
			If BaseDayType.ProposedNotes.Length > 0 Then BaseDayType.ProposedNotes &= vbCrLf
			BaseDayType.ProposedNotes &= "The proposed compressors are unable to meet the airflow requirements during some hours of operation."
		End If

	End Sub

	Public Sub LoadFromFile(ByVal sFile As String)

		Dim mData As XmlDocument = New XmlDocument
		Dim mNode As XmlNode
		Dim mSubNode As XmlNode
		Dim mStream As New System.IO.MemoryStream
		Dim mFormatter As New SoapFormatter
		Dim mASCII As New System.Text.ASCIIEncoding
		Dim mWriter As System.IO.TextWriter = New System.IO.StreamWriter(mStream)
		Dim obj As Object
		Dim idx As Integer

		' Only the compressed air types may be read back from the file
		mFormatter.Binder = New TypeBinder

		' Load the file into the xml document
		mData.XmlResolver = Nothing
		mData.Load(sFile)

		' Get the compressed air node
		mNode = mData.FirstChild

		' Get the basic parameters first
		m_NumDayTypes = CInt(mNode.Attributes("NumDayTypes").Value)
		m_Units = CInt(mNode.Attributes("ProfileUnits").Value)
		m_HasReplacement = CBool(mNode.Attributes("HasReplacement").Value)
		m_HasSequencer = CBool(mNode.Attributes("HasSequencer").Value)
		m_HasFlowController = CBool(mNode.Attributes("HasFlowController").Value)
		m_HasStorage = CBool(mNode.Attributes("HasStorage").Value)

		' Loop on each child node
		mSubNode = mNode.FirstChild
		Do While mSubNode IsNot Nothing

			' Get the index
			idx = CInt(mSubNode.Attributes("idx").Value)

			Try
				' Empty the stream
				mStream.SetLength(0)

				' Write to the stream
				mWriter.Write(mSubNode.InnerXml)
				mWriter.Flush()
				mStream.Seek(0, IO.SeekOrigin.Begin)

				' Deserialize the item 
				obj = mFormatter.Deserialize(mStream)

				' Store the object
				Select Case mSubNode.Name

					Case "AirCompressorSite"
						m_Site = DirectCast(obj, AirCompressorSite)

					Case "BaselineCompressor"
						m_BaselineCompressors(idx) = DirectCast(obj, AirCompressor)

					Case "AirCompressorDayType"
						m_DayTypes(idx) = DirectCast(obj, AirCompressorDayType)

					Case "ReplacementInfo"
						m_ReplacementInfo(idx) = DirectCast(obj, AirCompressorReplacement)

					Case "FlowController"
						m_FlowControllerInfo = DirectCast(obj, AirCompressorFlowController)

					Case "StorageUpgrade"
						m_UpgradeInfo = DirectCast(obj, AirCompressorStorageUpgrade)

					Case "ProposedCompressor"
						m_ProposedCompressors(idx) = DirectCast(obj, AirCompressor)

				End Select

			Catch ex As System.Exception
				Throw
			End Try

			mSubNode = mSubNode.NextSibling
		Loop

	End Sub

	Public Sub SaveToFile(ByVal sFile As String)

		Dim mData As XmlDocument = New XmlDocument
		Dim mWriter As XmlTextWriter
		Dim mStream As New System.IO.MemoryStream
		Dim mFormatter As New SoapFormatter
		Dim mUTF8 As New System.Text.UTF8Encoding
		Dim idx As Integer

		' Create a new writer
		mWriter = New XmlTextWriter(sFile, Nothing)

		' Build the node
		mWriter.WriteStartElement("AirCompMeasure")

		' Write out the scalar parameters as attributes
		mWriter.WriteAttributeString("HasReplacement", Nothing, m_HasReplacement)
		mWriter.WriteAttributeString("HasSequencer", Nothing, m_HasSequencer)
		mWriter.WriteAttributeString("HasFlowController", Nothing, m_HasFlowController)
		mWriter.WriteAttributeString("HasStorage", Nothing, m_HasStorage)
		mWriter.WriteAttributeString("ProfileUnits", Nothing, m_Units)
		mWriter.WriteAttributeString("NumDayTypes", Nothing, m_NumDayTypes)

		' **** Site related information ****

		' ... Do the mea site information
		mWriter.WriteStartElement("AirCompressorSite")
		mWriter.WriteAttributeString("idx", Nothing, "0")
		mFormatter.Serialize(mStream, m_Site)
		mWriter.WriteRaw(mUTF8.GetString((mStream.ToArray())))
		mWriter.WriteEndElement()	' End MEA Site Information
		mStream.SetLength(0)

		' Loop on the existing compressor information
		For idx = 0 To m_Site.NumCompressors - 1
			mWriter.WriteStartElement("BaselineCompressor")
			mWriter.WriteAttributeString("idx", Nothing, idx)
			mFormatter.Serialize(mStream, m_BaselineCompressors(idx))
			mWriter.WriteRaw(mUTF8.GetString((mStream.ToArray())))
			mWriter.WriteEndElement()	' End BaselineCompressor Information
			mStream.SetLength(0)
		Next idx

		' Save each of the day types
		For idx = 0 To m_NumDayTypes - 1
			mWriter.WriteStartElement("AirCompressorDayType")
			mWriter.WriteAttributeString("idx", Nothing, idx)
			mFormatter.Serialize(mStream, m_DayTypes(idx))
			mWriter.WriteRaw(mUTF8.GetString((mStream.ToArray())))
			mWriter.WriteEndElement()	' End AirCompressorDayType
			mStream.SetLength(0)
		Next idx

		' Save any replacement info
		For idx = 0 To m_Site.NumCompressors - 1
			mWriter.WriteStartElement("ReplacementInfo")
			mWriter.WriteAttributeString("idx", Nothing, idx)
			mFormatter.Serialize(mStream, m_ReplacementInfo(idx))
			mWriter.WriteRaw(mUTF8.GetString((mStream.ToArray())))
			mWriter.WriteEndElement()	' End ReplacementInfo
			mStream.SetLength(0)
		Next idx

		' Save the flow controller
		mWriter.WriteStartElement("FlowController")
		mWriter.WriteAttributeString("idx", Nothing, "0")
		mFormatter.Serialize(mStream, m_FlowControllerInfo)
		mWriter.WriteRaw(mUTF8.GetString((mStream.ToArray())))
		mWriter.WriteEndElement()	' End FlowController
		mStream.SetLength(0)

		' Save the storage information
		mWriter.WriteStartElement("StorageUpgrade")
		mWriter.WriteAttributeString("idx", Nothing, "0")
		mFormatter.Serialize(mStream, m_UpgradeInfo)
		mWriter.WriteRaw(mUTF8.GetString((mStream.ToArray())))
		mWriter.WriteEndElement()	' End StorageUpgrade
		mStream.SetLength(0)

		' Save any proposed Compressors data
		For idx = 0 To m_Site.NumCompressors - 1
			If Not m_ProposedCompressors(idx) Is Nothing Then
				mWriter.WriteStartElement("ProposedCompressor")
				mWriter.WriteAttributeString("idx", Nothing, idx)
				mFormatter.Serialize(mStream, m_ProposedCompressors(idx))
				mWriter.WriteRaw(mUTF8.GetString((mStream.ToArray())))
				mWriter.WriteEndElement()	' End ProposedCompressor
				mStream.SetLength(0)
			End If
		Next idx

		' wrap up the node
		mWriter.WriteEndElement()	' End Measure

		' Write the xml file
		mWriter.Close()

	End Sub

	Public Sub LoadFromDB(ByVal ID As Integer, ByRef Conn As ADODB.Connection)

		' Called when editing an existing report or transferring data from the gathering process

		' ** Loading From The Database **

		Dim RS As ADODB.Recordset
		Dim sSQL As String
		Dim idx As Integer
		Dim iNum As Integer

		' Start by initializing
		Me.InitializeFields()

		' Query the master record
		sSQL = "SELECT * FROM AirCompressorMeasure WHERE ID=" & CStr(ID)
		RS = Conn.Execute(sSQL)

		' Just make sure
		If RS.EOF Then
			RS.Close()
			Exit Sub
		End If

		' Get the master record from the DB
		m_NumDayTypes = SafeCInt(RS.Fields("NumDayTypes"))
		m_Units = CType(SafeCInt(RS.Fields("ProfileUnits")), AirCompressorMeasure.ProfileUnits)
		m_HasReplacement = CBool(SafeCInt(RS.Fields("HasReplacement")))
		m_HasSequencer = CBool(SafeCInt(RS.Fields("HasSequencer")))
		m_HasFlowController = CBool(SafeCInt(RS.Fields("HasFlowController")))
		m_HasStorage = CBool(SafeCInt(RS.Fields("HasStorage")))
		m_ReportMessages = SafeCStr(RS.Fields("ReportMessages"))

		' Now call all the child modules to load themselves
		m_Site.LoadFromDB(RS)
		If m_HasReplacement Then
			For idx = 0 To m_Site.NumCompressors - 1
				m_ReplacementInfo(idx).LoadFromDB(idx, RS)
			Next idx
		End If
		m_SequencerInfo.LoadFromDB(RS)
		m_FlowControllerInfo.LoadFromDB(RS)
		m_UpgradeInfo.LoadFromDB(RS)

		RS.Close()
		RS = Nothing

		' *** Loading Data From The Database ***
		' Now load the existing compressor data
		For idx = 0 To m_Site.NumCompressors - 1
			m_BaselineCompressors(idx).LoadFromDB(ID, idx, True, Conn)
		Next idx

		' Now load the profile data for each of the day types
		For idx = 0 To m_NumDayTypes - 1
			m_DayTypes(idx).LoadFromDB(ID, idx, True, m_Units, Conn)
		Next idx

		' Now get the proposed compressors
		sSQL = "SELECT * FROM AirCompressorDetails WHERE ID=" & CStr(ID) & " AND LineItem>10"
		RS = Conn.Execute(sSQL)
		Do While Not RS.EOF

			' Get the index
			iNum = SafeCInt(RS.Fields("LineItem"))
			idx = iNum - 11
			' Just test to make sure we don't get a garbage calc here
			If idx >= 0 Then

				' Create the object and load it
				m_ProposedCompressors(idx) = New AirCompressor
				m_ProposedCompressors(idx).LoadFromDB(RS)
			End If
			RS.MoveNext()
		Loop
		RS.Close()
		RS = Nothing

	End Sub

	Public Sub SaveToDB(ByVal ID As Integer, ByRef Conn As ADODB.Connection)
		' This is called from the gathering process to save a record to the database
		Dim idx As Integer
		Dim RS As ADODB.Recordset

		' Define the recordset and save the master record
		RS = New ADODB.Recordset
        RS.Open("SELECT * FROM AirCompressorMeasure WHERE ID=" & CStr(ID), Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
		If RS.EOF Then
			RS.AddNew()
			RS.Fields("ID").Value = ID
		End If


		RS.Fields("NumDayTypes").Value = m_NumDayTypes
		RS.Fields("ProfileUnits").Value = m_Units
		RS.Fields("HasReplacement").Value = m_HasReplacement
		RS.Fields("HasSequencer").Value = m_HasSequencer
		RS.Fields("HasFlowController").Value = m_HasFlowController
		RS.Fields("HasStorage").Value = m_HasStorage
		RS.Fields("ReportMessages").Value = m_ReportMessages

		' Now call all the child modules to save themselves
		m_Site.SaveToDB(RS)
		If m_HasReplacement Then
			For idx = 0 To m_Site.NumCompressors - 1
				m_ReplacementInfo(idx).SaveToDB(idx, RS)
			Next idx
		End If
		m_SequencerInfo.SaveToDB(RS)
		m_FlowControllerInfo.SaveToDB(RS)
		m_UpgradeInfo.SaveToDB(RS)
		RS.Update()
		RS.Close()
		RS = Nothing

		' Save the existing compressor data
		For idx = 0 To m_Site.NumCompressors - 1
			m_BaselineCompressors(idx).SaveToDB(ID, idx, True, Conn)
		Next idx

		' Save the profile data for each of the day types
		For idx = 0 To m_NumDayTypes - 1
			m_DayTypes(idx).SaveToDB(ID, idx, True, m_Units, Conn)
		Next idx

		' Save the new compressor data
		For idx = 0 To m_Site.NumCompressors - 1
			If Not m_ProposedCompressors(idx) Is Nothing Then
				m_ProposedCompressors(idx).SaveToDB(ID, idx, False, Conn)
			End If
		Next idx

	End Sub

    Public Sub SaveDayTypes(ByVal sFile As String)

        Dim stream As System.IO.StreamWriter
        Dim iDayType As Integer
        Dim iDay As Integer
        Dim TimeStamp As Date


        ' Save each of the day types
        stream = System.IO.File.CreateText(sFile)
        For iDayType = 0 To m_NumDayTypes - 1
            stream.WriteLine("Day Type " & CStr(iDayType + 1) & ": " & m_DayTypes(iDayType).ModeName)
            stream.Write("Hour, Baseline KW 1, Baseline KW 2, Baseline KW 3, Baseline ACFM 1, Baseline ACFM 2, Baseline ACFM 3,")
            stream.WriteLine("Proposed KW 1, Proposed KW 2, Proposed KW 3, Proposed ACFM 1, Proposed ACFM 2, Proposed ACFM 3")

            ' Step each hour
            TimeStamp = "01/01/2000 0:00"
            For iDay = 0 To 23

                ' Output the hour
                stream.Write(Format(TimeStamp, "h:mm tt") & ",")

                ' Output the KW
                stream.Write(Format(m_DayTypes(iDayType).KWProfile(0)(iDay), "0.0") & ",")
                stream.Write(Format(m_DayTypes(iDayType).KWProfile(1)(iDay), "0.0") & ",")
                stream.Write(Format(m_DayTypes(iDayType).KWProfile(2)(iDay), "0.0") & ",")

                ' Output the ACFM
                stream.Write(Format(m_DayTypes(iDayType).ProfileACFM(0)(iDay), "0.0") & ",")
                stream.Write(Format(m_DayTypes(iDayType).ProfileACFM(1)(iDay), "0.0") & ",")
                stream.Write(Format(m_DayTypes(iDayType).ProfileACFM(2)(iDay), "0.0") & ",")

                ' Output the KW
                stream.Write(Format(m_ProposedDayTypes(iDayType).KWProfile(0)(iDay), "0.0") & ",")
                stream.Write(Format(m_ProposedDayTypes(iDayType).KWProfile(1)(iDay), "0.0") & ",")
                stream.Write(Format(m_ProposedDayTypes(iDayType).KWProfile(2)(iDay), "0.0") & ",")

                ' Output the ACFM
                stream.Write(Format(m_ProposedDayTypes(iDayType).ProfileACFM(0)(iDay), "0.0") & ",")
                stream.Write(Format(m_ProposedDayTypes(iDayType).ProfileACFM(1)(iDay), "0.0") & ",")
                stream.Write(Format(m_ProposedDayTypes(iDayType).ProfileACFM(2)(iDay), "0.0"))

                ' End the day type
                stream.WriteLine()


                ' on to the next hr
                TimeStamp = TimeStamp.AddHours(1)

            Next iDay
        Next iDayType

        ' Write the file
        stream.Flush()
        stream.Close()

    End Sub

	Public Function CompressorOpsOK(ByVal bExisting As Boolean, ByVal bShowWarnings As Boolean) As Boolean

		' This function checks the baseline and proposed operational modes
		'	to make sure a minimum of 1 trim, 1 lead and 1 additional baseload
		'	are specified. It can also optionally present a warning if one or
		'	more of the three required modes are not specified.

		Dim aCompressors(2) As AirCompressor
		Dim Comp As AirCompressor
		Dim Mode As AirCompressor.OperatingModes
		Dim TmpFormat As New AirCompressorFormatter
		Dim Idx As Integer
		Dim iNumComps As Integer

        aCompressors(0) = Nothing
        aCompressors(1) = Nothing
        aCompressors(2) = Nothing

        iNumComps = m_Site.NumCompressors
		For Idx = 0 To m_Site.NumCompressors - 1

            ' Get this compressor
            Comp = IIf(bExisting, m_BaselineCompressors(Idx), m_ProposedCompressors(Idx))

            ' Make sure the current compressor entry is valid
			If Comp IsNot Nothing Then

                ' What operational mode is this compressor in?
                Mode = Comp.OperatingMode
				If Mode <> AirCompressor.OperatingModes.STAND_BY Then

                    ' Make sure we only identified one compressor in this mode
                    If aCompressors(Mode) IsNot Nothing Then
						If bShowWarnings Then MsgBox("You have more than one compressor configured as " & TmpFormat.Format("Enum", Mode, Nothing) & ". Please fix this before continuing.")
						Return False
                    Else
                        aCompressors(Mode) = Comp
                    End If
                Else

					' Count the number of stand-by's
					iNumComps -= 1
                End If
            End If
        Next Idx

		' Check for at least 1 compressor in each mode
		For Idx = 0 To iNumComps - 1

            ' Look for modes 1-3 (slot 0-2 in the arrays)
			Mode = CType(IIf(Idx = 0, AirCompressor.OperatingModes.TRIM_VARIABLE, IIf(Idx = 1, AirCompressor.OperatingModes.LEAD_BASELOAD, AirCompressor.OperatingModes.ADDITIONAL_BASELOAD)), AirCompressor.OperatingModes)
			If aCompressors(Mode) Is Nothing Then
				If bShowWarnings Then MsgBox("You must configure one compressor as " & TmpFormat.Format("Enum", Mode, Nothing) & ". Please fix this before continuing.")
				Return False
            End If

        Next Idx

        ' Looks like things lined up
        Return True

	End Function

	''' <summary>
	''' Lets the SOAP formatter build only numbers, strings and the compressed air classes, their
	''' enums and arrays of these. Any other type in a file makes loading throw.
	''' </summary>
	Friend NotInheritable Class TypeBinder
		Inherits System.Runtime.Serialization.SerializationBinder

		Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
			Dim t As Type = Type.GetType(typeName & ", " & assemblyName)
			If t IsNot Nothing Then
				Dim et As Type = If(t.IsArray, t.GetElementType(), t)
				Dim sName As String = If(et.DeclaringType Is Nothing, et.Name, et.DeclaringType.Name)
				If et.IsPrimitive OrElse et Is GetType(String) _
					OrElse (et.Assembly Is GetType(AirCompressorMeasure).Assembly AndAlso sName.StartsWith("AirCompressor")) Then
					Return t
				End If
			End If
			Throw New System.Runtime.Serialization.SerializationException("Unexpected type in compressed air data: " & typeName)
		End Function
	End Class

End Class
