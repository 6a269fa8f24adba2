' Shows the results of a measure analysis as formatted text in five numbered categories: existing
' baseline, code baseline, proposed replacement, customer savings and above-code savings.
' LoadDataSource hands m_Results to API.GetMeasureAnalysisResults, and every getter reads through
' that field. So m_Results must hold a result object before any property is read; if it is
' Nothing, the getter throws a null reference error. Savings are the difference between a baseline
' run and the proposed run. The setters are empty, so values typed into a property grid are
' discarded.
Option Strict On
Option Explicit On
Imports EngageAPI.Base
Imports EngageAPI.Data
Namespace Stages
	Public Class BuildingResults
		Inherits BuildingStage

		Public Sub New(ByRef Project As BuildingProject)
			MyBase.New("None", Project)
		End Sub

		''' <summary>
		''' Holds the three runs (existing baseline, code baseline, proposed measure) that every
		''' property below reads.
		''' </summary>
		Private m_Results As MeasureResultDetails
		<System.ComponentModel.Category("Details")> _
		Public ReadOnly Property Results() As MeasureResultDetails
			Get
				Return m_Results
			End Get
		End Property

		''' <summary>
		''' The numeric prefix on each category name sets the order of the groups when a property
		''' grid sorts them alphabetically.
		''' </summary>
		<System.ComponentModel.Category("4. Customer Savings")> _
		Public Property CustomerSavings__kWh() As String
			Get
				' Existing use minus proposed use, so a positive result is a saving. For example,
				' 12,500.4 minus 10,000.2 is 2,500.2, which "N0" shows as "2,500". If the proposed
				' run uses more, the result is negative, such as "-300".
				Return (m_Results.ExistingBaselineRun.EnergyUse.fAllElectricity - _
						m_Results.ProposedMeasureRun.EnergyUse.fAllElectricity).ToString("N0")
			End Get
			Set(ByVal value As String)
			End Set
		End Property
		<System.ComponentModel.Category("4. Customer Savings")> _
		Public Property CustomerSavings_kW() As String
			Get
				' This uses peak coincident demand rather than energy use. Rounding to "N0" can
				' hide small kW savings: 4.8 minus 3.1 is 1.7, which is shown as "2".
				Return (m_Results.ExistingBaselineRun.PeakCoincidentDemand.fAllElectricity - _
						m_Results.ProposedMeasureRun.PeakCoincidentDemand.fAllElectricity).ToString("N0")
			End Get
			Set(ByVal value As String)
			End Set
		End Property

		<System.ComponentModel.Category("5. Above Code Savings")> _
		Public Property AboveCodeSavings__kWh() As String
			Get
				' The baseline here is the code run rather than the existing run, so this figure
				' can differ in sign from the customer savings for the same proposal.
				Return (m_Results.CodeBaselineRun.EnergyUse.fAllElectricity - _
						m_Results.ProposedMeasureRun.EnergyUse.fAllElectricity).ToString("N0")
			End Get
			Set(ByVal value As String)
			End Set
		End Property
		<System.ComponentModel.Category("5. Above Code Savings")> _
		Public Property AboveCodeSavings_kW() As String
			Get
				Return (m_Results.CodeBaselineRun.PeakCoincidentDemand.fAllElectricity - _
						m_Results.ProposedMeasureRun.PeakCoincidentDemand.fAllElectricity).ToString("N0")
			End Get
			Set(ByVal value As String)
			End Set
		End Property

		<System.ComponentModel.Category("1. Existing Baseline")> _
		Public Property ExistingBaseline__kWh() As String
			Get
				Return m_Results.ExistingBaselineRun.EnergyUse.fAllElectricity.ToString("N0")
			End Get
			Set(ByVal value As String)
			End Set
		End Property
		<System.ComponentModel.Category("1. Existing Baseline")> _
		Public Property ExistingBaseline_kW() As String
			Get
				Return m_Results.ExistingBaselineRun.PeakCoincidentDemand.fAllElectricity.ToString("N0")
			End Get
			Set(ByVal value As String)
			End Set
		End Property

		<System.ComponentModel.Category("2. Code Baseline")> _
		Public Property CodeBaseline__kWh() As String
			Get
				Return m_Results.CodeBaselineRun.EnergyUse.fAllElectricity.ToString("N0")
			End Get
			Set(ByVal value As String)
			End Set
		End Property
		<System.ComponentModel.Category("2. Code Baseline")> _
		Public Property CodeBaseline_kW() As String
			Get
				Return m_Results.CodeBaselineRun.PeakCoincidentDemand.fAllElectricity.ToString("N0")
			End Get
			Set(ByVal value As String)
			End Set
		End Property

		<System.ComponentModel.Category("3. Proposed Replacement")> _
		Public Property Proposed__kWh() As String
			Get
				Return m_Results.ProposedMeasureRun.EnergyUse.fAllElectricity.ToString("N0")
			End Get
			Set(ByVal value As String)
			End Set
		End Property
		<System.ComponentModel.Category("3. Proposed Replacement")> _
		Public Property Proposed_kW() As String
			Get
				Return m_Results.ProposedMeasureRun.PeakCoincidentDemand.fAllElectricity.ToString("N0")
			End Get
			Set(ByVal value As String)
			End Set
		End Property

		<System.ComponentModel.Category("4. Customer Savings")> _
		Public Property CustomerSavings_Therms() As String
			Get
				' Gas figures read NaturalGasUse.fAllNaturalGas rather than the electricity
				' fields. Otherwise they follow the same baseline-minus-proposed pattern.
				Return (m_Results.ExistingBaselineRun.NaturalGasUse.fAllNaturalGas - _
						m_Results.ProposedMeasureRun.NaturalGasUse.fAllNaturalGas).ToString("N0")
			End Get
			Set(ByVal value As String)
			End Set
		End Property

		<System.ComponentModel.Category("5. Above Code Savings")> _
		Public Property AboveCodeSavings_Therms() As String
			Get
				Return (m_Results.CodeBaselineRun.NaturalGasUse.fAllNaturalGas - _
						m_Results.ProposedMeasureRun.NaturalGasUse.fAllNaturalGas).ToString("N0")
			End Get
			Set(ByVal value As String)
			End Set
		End Property

		<System.ComponentModel.Category("1. Existing Baseline")> _
		Public Property ExistingBaseline_Therms() As String
			Get
				Return m_Results.ExistingBaselineRun.NaturalGasUse.fAllNaturalGas.ToString("N0")
			End Get
			Set(ByVal value As String)
			End Set
		End Property

		<System.ComponentModel.Category("2. Code Baseline")> _
		Public Property CodeBaseline_Therms() As String
			Get
				Return m_Results.CodeBaselineRun.NaturalGasUse.fAllNaturalGas.ToString("N0")
			End Get
			Set(ByVal value As String)
			End Set
		End Property

		<System.ComponentModel.Category("3. Proposed Replacement")> _
		Public Property Proposed_Therms() As String
			Get
				Return m_Results.ProposedMeasureRun.NaturalGasUse.fAllNaturalGas.ToString("N0")
			End Get
			Set(ByVal value As String)
			End Set
		End Property


		''' <summary>
		''' This is a no-op. LoadDataSource calls it with Nothing after loading.
		''' </summary>
		Public Overrides Sub RefreshEnabledStatus(ByRef sender As DataItem)
			'No special restrictions.
		End Sub

		''' <summary>
		''' Adds no checks beyond those in the base class.
		''' </summary>
		Public Overrides Sub Validate()
			MyBase.Validate()
		End Sub

		Public Overrides Sub LoadDataSource()
			' This must run before any getter above is read, because all of them read through
			' m_Results.
			API.GetMeasureAnalysisResults(m_Results)

			' Called after the results are loaded so that the enabled state reflects the new data.
			' It does nothing in this class.
			RefreshEnabledStatus(Nothing)
		End Sub
	End Class
End Namespace
