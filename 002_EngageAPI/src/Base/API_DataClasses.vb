' Wraps result data from the Interop layer in read-only classes. MeasureResultDetails builds three
' RunResultDetails, one each for the existing baseline, code baseline and proposed measure. Each
' of these builds three ElectricityUseDetails and one NaturalGasUseDetails, so one constructor
' call creates fifteen more objects. Every Single value is copied into a private field at
' construction and exposed through a getter, never re-read from the interop data. The
' TypeConverter, Browsable and Category attributes shape how these objects appear in a property
' grid, letting nested run results expand in place.
Namespace Base

    ''' <summary>
    ''' Adds nothing to ApplicationException beyond a constructor that requires a message, so
    ''' callers can catch API failures by this type.
    ''' </summary>
    Public Class APIException
        Inherits ApplicationException
        Public Sub New(ByVal Message As String)
            MyBase.new(Message)
        End Sub
    End Class

    ''' <summary>
    ''' ExpandableObjectConverter lets a property grid expand an instance into its thirteen values
    ''' rather than showing a single type-name string.
    ''' </summary>
    <System.ComponentModel.TypeConverter(GetType(System.ComponentModel.ExpandableObjectConverter))> _
    Public Class ElectricityUseDetails
        ''' <summary>
        ''' fAllElectricity is stored as received, not computed by summing the end-use fields below,
        ''' so it need not equal their total.
        ''' </summary>
        Private m_fAllElectricity As Single
        Private m_fInteriorLighting As Single
        Private m_fTaskLighting As Single
        Private m_fMiscellaneousEquipment As Single
        Private m_fSpaceHeating As Single
        Private m_fSpaceCooling As Single
        Private m_fHeatRejection As Single
        Private m_fPumpingAndAuxiliaries As Single
        Private m_fVentilation As Single
        Private m_fRefrigeration As Single
        Private m_fHeatPumpSupplemental As Single
        Private m_fDomesticHotWater As Single
        Private m_fExteriorUsage As Single

        ''' <summary>
        ''' Copies each interop field into the matching private field one for one; a field added to
        ''' the interop type is not exposed here until it gets its own member, assignment and
        ''' property.
        ''' </summary>
        Sub New(ByVal interop As Interop.D2LSPC_ElectricityUseDetails)
            m_fAllElectricity = interop.fAllElectricity
            m_fInteriorLighting = interop.fInteriorLighting
            m_fTaskLighting = interop.fTaskLighting
            m_fMiscellaneousEquipment = interop.fMiscellaneousEquipment
            m_fSpaceHeating = interop.fSpaceHeating
            m_fSpaceCooling = interop.fSpaceCooling
            m_fHeatRejection = interop.fHeatRejection
            m_fPumpingAndAuxiliaries = interop.fPumpingAndAuxiliaries
            m_fVentilation = interop.fVentilation
            m_fRefrigeration = interop.fRefrigeration
            m_fHeatPumpSupplemental = interop.fHeatPumpSupplemental
            m_fDomesticHotWater = interop.fDomesticHotWater
            m_fExteriorUsage = interop.fExteriorUsage
        End Sub

        ''' <summary>
        ''' Getters return the stored field unchanged and there are no setters, so an instance keeps
        ''' the values its constructor set.
        ''' </summary>
        Public ReadOnly Property fAllElectricity() As Single
            Get
                Return m_fAllElectricity
            End Get
        End Property

        Public ReadOnly Property fInteriorLighting() As Single
            Get
                Return m_fInteriorLighting
            End Get
        End Property

        Public ReadOnly Property fTaskLighting() As Single
            Get
                Return m_fTaskLighting
            End Get
        End Property

        Public ReadOnly Property fMiscellaneousEquipment() As Single
            Get
                Return m_fMiscellaneousEquipment
            End Get
        End Property

        Public ReadOnly Property fSpaceHeating() As Single
            Get
                Return m_fSpaceHeating
            End Get
        End Property

        Public ReadOnly Property fSpaceCooling() As Single
            Get
                Return m_fSpaceCooling
            End Get
        End Property

        Public ReadOnly Property fHeatRejection() As Single
            Get
                Return m_fHeatRejection
            End Get
        End Property

        Public ReadOnly Property fPumpingAndAuxiliaries() As Single
            Get
                Return m_fPumpingAndAuxiliaries
            End Get
        End Property

        Public ReadOnly Property fVentilation() As Single
            Get
                Return m_fVentilation
            End Get
        End Property

        Public ReadOnly Property fRefrigeration() As Single
            Get
                Return m_fRefrigeration
            End Get
        End Property

        Public ReadOnly Property fHeatPumpSupplemental() As Single
            Get
                Return m_fHeatPumpSupplemental
            End Get
        End Property

        Public ReadOnly Property fDomesticHotWater() As Single
            Get
                Return m_fDomesticHotWater
            End Get
        End Property

        Public ReadOnly Property fExteriorUsage() As Single
            Get
                Return m_fExteriorUsage
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same pattern as ElectricityUseDetails with six values; it has no lighting, heat rejection,
    ''' pumping, ventilation, refrigeration or heat pump fields.
    ''' </summary>
    <System.ComponentModel.TypeConverter(GetType(System.ComponentModel.ExpandableObjectConverter))> _
    Public Class NaturalGasUseDetails
        ''' <summary>
        ''' fAllNaturalGas is taken from the interop data as is and is not recomputed from the end
        ''' uses.
        ''' </summary>
        Private m_fAllNaturalGas As Single
        Private m_fMiscellaneousEquipment As Single
        Private m_fSpaceHeating As Single
        Private m_fSpaceCooling As Single
        Private m_fDomesticHotWater As Single
        Private m_fExteriorUsage As Single
        Sub New(ByVal interop As Interop.D2LSPC_NaturalGasUseDetails)
            m_fAllNaturalGas = interop.fAllNaturalGas
            m_fMiscellaneousEquipment = interop.fMiscellaneousEquipment
            m_fSpaceHeating = interop.fSpaceHeating
            m_fSpaceCooling = interop.fSpaceCooling
            m_fDomesticHotWater = interop.fDomesticHotWater
            m_fExteriorUsage = interop.fExteriorUsage
        End Sub

        Public ReadOnly Property fAllNaturalGas() As Single
            Get
                Return m_fAllNaturalGas
            End Get
        End Property

        Public ReadOnly Property fMiscellaneousEquipment() As Single
            Get
                Return m_fMiscellaneousEquipment
            End Get
        End Property

        Public ReadOnly Property fSpaceHeating() As Single
            Get
                Return m_fSpaceHeating
            End Get
        End Property

        Public ReadOnly Property fSpaceCooling() As Single
            Get
                Return m_fSpaceCooling
            End Get
        End Property

        Public ReadOnly Property fDomesticHotWater() As Single
            Get
                Return m_fDomesticHotWater
            End Get
        End Property

        Public ReadOnly Property fExteriorUsage() As Single
            Get
                Return m_fExteriorUsage
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Groups the results of one run: three electricity breakdowns of the same shape and one gas
    ''' breakdown.
    ''' </summary>
    <System.ComponentModel.TypeConverter(GetType(System.ComponentModel.ExpandableObjectConverter))> _
    Public Class RunResultDetails
        ''' <summary>
        ''' EnergyUse, PeakCoincidentDemand and NonCoincidentDemand all use ElectricityUseDetails,
        ''' so each carries the same thirteen end-use values; only the source field in the interop
        ''' run differs.
        ''' </summary>
        Private m_EnergyUse As ElectricityUseDetails
        Private m_PeakCoincidentDemand As ElectricityUseDetails
        Private m_NonCoincidentDemand As ElectricityUseDetails
        Private m_NaturalGasUse As NaturalGasUseDetails

        ''' <summary>
        ''' Builds all four wrappers eagerly, so every nested value is already copied by the time
        ''' the constructor returns.
        ''' </summary>
        Sub New(ByVal interop As Interop.D2LSPC_RunResultDetails)
            m_EnergyUse = New ElectricityUseDetails(interop.energyUse)
            m_PeakCoincidentDemand = New ElectricityUseDetails(interop.peakCoincidentDemand)
            m_NonCoincidentDemand = New ElectricityUseDetails(interop.nonCoincidentDemand)

            m_NaturalGasUse = New NaturalGasUseDetails(interop.naturalGasUse)
        End Sub
        Public ReadOnly Property EnergyUse() As ElectricityUseDetails
            Get
                Return m_EnergyUse
            End Get
        End Property

        Public ReadOnly Property PeakCoincidentDemand() As ElectricityUseDetails
            Get
                Return m_PeakCoincidentDemand
            End Get
        End Property

        Public ReadOnly Property NonCoincidentDemand() As ElectricityUseDetails
            Get
                Return m_NonCoincidentDemand
            End Get
        End Property

        Public ReadOnly Property NaturalGasUse() As NaturalGasUseDetails
            Get
                Return m_NaturalGasUse
            End Get
        End Property

    End Class

    <System.ComponentModel.TypeConverter(GetType(System.ComponentModel.ExpandableObjectConverter))> _
    Public Class MeasureResultDetails
        ''' <summary>
        ''' Kept alongside the wrapped values so the interop results can be handed back through
        ''' InteropResults; Browsable(False) hides that property and lMeasure from a property grid.
        ''' </summary>
        Private m_interopResults As Interop.D2LSPC_MeasureResultDetails

        'identifier for this measure
        Private m_lMeasure As Single

        Private m_existingBaselineRun As RunResultDetails
        Private m_codeBaselineRun As RunResultDetails
        Private m_proposedMeasureRun As RunResultDetails

        Sub New(ByVal interop As Interop.D2LSPC_MeasureResultDetails)
            m_interopResults = interop

            m_lMeasure = interop.lMeasure

            ' The three runs come from different interop fields: existingBaselineRun feeds the
            ' Existing category, codeBaselineRun the Title24 category and proposedMeasureRun the
            ' Proposed category.
            m_existingBaselineRun = New RunResultDetails(interop.existingBaselineRun)
            m_codeBaselineRun = New RunResultDetails(interop.codeBaselineRun)
            m_proposedMeasureRun = New RunResultDetails(interop.proposedMeasureRun)
        End Sub

        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property InteropResults() As Interop.D2LSPC_MeasureResultDetails
            Get
                Return m_interopResults
            End Get
        End Property

        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property lMeasure() As Single
            Get
                Return m_lMeasure
            End Get
        End Property

        <System.ComponentModel.Category("Existing")> _
        Public ReadOnly Property ExistingBaselineRun() As RunResultDetails
            Get
                Return m_existingBaselineRun
            End Get
        End Property

        ''' <summary>
        ''' Each category's Kwh, Kw and Therm totals read the all-fuel field of a different
        ''' breakdown: Kwh from EnergyUse, Kw from PeakCoincidentDemand and Therm from
        ''' NaturalGasUse; NonCoincidentDemand has no total property.
        ''' </summary>
        <System.ComponentModel.Category("Existing")> _
        Public ReadOnly Property ExistingTotalKwh() As Single
            Get
                ' Reads the private field directly, whereas the Title24 and Proposed totals go
                ' through the public run properties; both paths reach the same object.
                Return m_existingBaselineRun.EnergyUse.fAllElectricity
            End Get
        End Property

        <System.ComponentModel.Category("Existing")> _
        Public ReadOnly Property ExistingTotalKw() As Single
            Get
                Return m_existingBaselineRun.PeakCoincidentDemand.fAllElectricity
            End Get
        End Property

        <System.ComponentModel.Category("Existing")> _
        Public ReadOnly Property ExistingTotalTherm() As Single
            Get
                Return m_existingBaselineRun.NaturalGasUse.fAllNaturalGas
            End Get
        End Property

        <System.ComponentModel.Category("Title24")> _
        Public ReadOnly Property CodeBaselineRun() As RunResultDetails
            Get
                Return m_codeBaselineRun
            End Get
        End Property

        ''' <summary>
        ''' Title24 totals mirror the Existing ones but read CodeBaselineRun; e.g. Title24TotalKw is
        ''' CodeBaselineRun.PeakCoincidentDemand.fAllElectricity.
        ''' </summary>
        <System.ComponentModel.Category("Title24")> _
        Public ReadOnly Property Title24TotalKwh() As Single
            Get
                Return CodeBaselineRun.EnergyUse.fAllElectricity
            End Get
        End Property

        <System.ComponentModel.Category("Title24")> _
        Public ReadOnly Property Title24TotalKw() As Single
            Get
                Return CodeBaselineRun.PeakCoincidentDemand.fAllElectricity
            End Get
        End Property

        <System.ComponentModel.Category("Title24")> _
        Public ReadOnly Property Title24TotalTherm() As Single
            Get
                Return CodeBaselineRun.NaturalGasUse.fAllNaturalGas
            End Get
        End Property

        <System.ComponentModel.Category("Proposed")> _
        Public ReadOnly Property ProposedMeasureRun() As RunResultDetails
            Get
                Return m_proposedMeasureRun
            End Get
        End Property

        ''' <summary>
        ''' Proposed totals read ProposedMeasureRun in the same way, so comparing ExistingTotalKwh
        ''' with ProposedTotalKwh compares the fAllElectricity of two EnergyUse breakdowns copied at
        ''' construction.
        ''' </summary>
        <System.ComponentModel.Category("Proposed")> _
        Public ReadOnly Property ProposedTotalKwh() As Single
            Get
                Return ProposedMeasureRun.EnergyUse.fAllElectricity
            End Get
        End Property

        <System.ComponentModel.Category("Proposed")> _
        Public ReadOnly Property ProposedTotalKw() As Single
            Get
                Return ProposedMeasureRun.PeakCoincidentDemand.fAllElectricity
            End Get
        End Property

        <System.ComponentModel.Category("Proposed")> _
        Public ReadOnly Property ProposedTotalTherm() As Single
            Get
                ' Like the other Therm totals, this is the gas breakdown's all-gas field, not a
                ' sum of its end uses.
                Return ProposedMeasureRun.NaturalGasUse.fAllNaturalGas
            End Get
        End Property
    End Class
End Namespace
