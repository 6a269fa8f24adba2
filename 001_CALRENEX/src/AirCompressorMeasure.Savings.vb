Imports System.Collections.Specialized

Partial Public Class AirCompressorMeasure

	Private Sub InitializeFields()
		' Called by New and LoadFromDB to reset the measure to a default state
		Dim idx As Integer

		m_Site = New AirCompressorSite
		For idx = 0 To 2
			m_BaselineCompressors(idx) = New AirCompressor
			m_ProposedCompressors(idx) = New AirCompressor
		Next idx
		For idx = 0 To 3
			m_ReplacementInfo(idx) = New AirCompressorReplacement
			m_DayTypes(idx) = New AirCompressorDayType
			m_ProposedDayTypes(idx) = New AirCompressorDayType
			m_AllocationFailures(idx) = New BitVector32
		Next idx
		m_SequencerInfo = New AirCompressorSequencer
		m_FlowControllerInfo = New AirCompressorFlowController
		m_UpgradeInfo = New AirCompressorStorageUpgrade
		m_NumDayTypes = 0
		m_Units = ProfileUnits.KW
		m_HasReplacement = False
		m_HasSequencer = False
		m_HasFlowController = False
		m_HasStorage = False
		Results = New CalcResults.CALC_RESULTS
		m_ReportMessages = ""
	End Sub

	Public Sub CalcSavingsNormal()
		' Normal retrofit: the proposed compressors carry the existing airflow
		CalcSavingsRetrofit(False)
	End Sub

	Public Sub CalcSavingsIncreasedLoad()
		' Retrofit with an increased load: existing and proposed compressors both carry the
		' existing airflow raised by each day type's AirflowIncrease (percent)
		CalcSavingsRetrofit(True)
	End Sub

	Private Sub CalcSavingsRetrofit(ByVal bIncreasedLoad As Boolean)

		Dim BaseDay As AirCompressorDayType
		Dim PropDay As AirCompressorDayType
		Dim ReportString As String = ""
		Dim fFactor, SaveKW, ProposedKW, BaseKW, BaseOpHours, ProposedTotalKW, ProposedOpHours, fWeight As Double
		Dim bWorking As Boolean
		Dim iComp, iDayType, iDay As Integer

		Results = New CalcResults.CALC_RESULTS
		m_ReportMessages = ""

		' Existing profiles in both units
		BaselineCalcs()

		For iDayType = 0 To m_NumDayTypes - 1

			BaseDay = m_DayTypes(iDayType)
			PropDay = m_ProposedDayTypes(iDayType)
			PropDay.ModeName = BaseDay.ModeName
			PropDay.HasWeekdayOps = BaseDay.HasWeekdayOps
			PropDay.DaysPerWeek = BaseDay.DaysPerWeek
			PropDay.WeeksPerYear = BaseDay.WeeksPerYear
			PropDay.AirflowIncrease = BaseDay.AirflowIncrease
			PropDay.HoursPerDay = BaseDay.HoursPerDay
			PropDay.AverageFlow = BaseDay.AverageFlow
			PropDay.PeakFlow = BaseDay.PeakFlow
			fFactor = IIf(bIncreasedLoad, 1.0# + BaseDay.AirflowIncrease / 100.0#, 1.0#)

			' The proposed compressors carry the (increased) existing airflow
			For iDay = 0 To 23
				PropDay.ProfileACFM(0)(iDay) = BaseDay.HourlyACFM(iDay) * fFactor
			Next iDay
			AllocateACFM(PropDay, False, Me.m_AllocationFailures(iDayType))
			ConvertDayType2KW(PropDay, False, False)

			' With an increased load the baseline is the existing compressors at that load; the
			' entered existing profiles stay as they are
			If bIncreasedLoad Then
				Dim IncDay As New AirCompressorDayType
				For iDay = 0 To 23
					IncDay.ProfileACFM(0)(iDay) = BaseDay.HourlyACFM(iDay) * fFactor
				Next iDay
				AllocateACFM(IncDay, True, New BitVector32)
				ConvertDayType2KW(IncDay, True, False)
				IncDay.DaysPerWeek = BaseDay.DaysPerWeek
				IncDay.WeeksPerYear = BaseDay.WeeksPerYear
				IncDay.HasWeekdayOps = BaseDay.HasWeekdayOps
				BaseDay = IncDay
			End If

			DoProfileChecks(BaseDay, PropDay, Me.m_AllocationFailures(iDayType))
			If BaseDay.BaselineNotes <> "" Then
				Me.m_ReportMessages &= ReportString & "Day Type #" & CStr(iDayType + 1) & ": " & BaseDay.BaselineNotes
				ReportString = vbCrLf
			End If
			If BaseDay.ProposedNotes <> "" Then
				Me.m_ReportMessages &= ReportString & "Day Type #" & CStr(iDayType + 1) & ": " & BaseDay.ProposedNotes
				ReportString = vbCrLf
			End If

			' Total this day type as CalcSavingsNewInstall does
			bWorking = False
			fWeight = BaseDay.DaysPerWeek * BaseDay.WeeksPerYear
			For iDay = 0 To 23
				SaveKW = 0.0#
				ProposedKW = 0.0#
				For iComp = 0 To m_Site.NumCompressors - 1
					SaveKW += BaseDay.KWProfile(iComp)(iDay)
					ProposedKW += PropDay.KWProfile(iComp)(iDay)
				Next iComp
				Results.dBaselineKWH += SaveKW * fWeight
				Results.dProposedKWH += ProposedKW * fWeight
				If SaveKW > 0.0# Then Results.dBaselineHourMod += fWeight
				If ProposedKW > 0.0# Then Results.dProposedHourMod += fWeight

				' Period 1 (first 3 hours) gives the demand
				If BaseDay.HasWeekdayOps And iDay <= 2 AndAlso SaveKW > 0.0# Then
					bWorking = True
					BaseKW += SaveKW * fWeight
					ProposedTotalKW += ProposedKW * fWeight
				End If
			Next iDay
			If bWorking Then
				BaseOpHours += 3 * fWeight
				ProposedOpHours += 3 * fWeight
			End If
		Next iDayType

		Results.dBaselineKW = IIf(BaseOpHours > 0.0#, BaseKW / BaseOpHours, 0.0#)
		Results.dProposedKW = IIf(ProposedOpHours > 0.0#, ProposedTotalKW / ProposedOpHours, 0.0#)

	End Sub

End Class
