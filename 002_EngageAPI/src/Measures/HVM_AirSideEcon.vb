' Builds the input form for an air-side economizer measure: a tons-served figure, three hidden
' integer helpers and two parallel panels, baseline and measure, each holding an economizer type
' list, a value label and units, high drybulb and high enthalpy limits, and PVAV and VAV
' minimum-OA method lists. The constructor registers each bound item with AddDataItem, giving it a
' key string, the shared m_Rule, another item as third argument and two integers. The baseline
' items end in 0 and the measure items in 1. RefreshEnabledStatus decides which fields are
' editable from the tons value, the chosen economizer index and the helpers. Validate enforces
' numeric bounds, and LoadDataSource reloads the helpers, the tons value and the two label
' strings.
Imports EngageAPI.Data

Namespace Measures
''' <summary>
''' Each member comes in a baseline and a measure pair with identical keys, so a change to one
''' panel's wiring normally needs the matching change in the other.
''' </summary>
Public Class HVM_AirSideEcon
    Inherits Measure

#Region " Private Instance Declarations "

    'Measure Inputs
    Private WithEvents m_LabelMsrTonsServed As DataItemStatic
    ''' <summary>
    ''' This is the only gate shared by every editable field: at zero tons the whole form is
    ''' switched off in RefreshEnabledStatus.
    ''' </summary>
    Private WithEvents m_FltMsrTonsServed As DataItemFlt

    'Helper Inputs
    Private h_IntMsrApplicable1 As DataItemInt
    ''' <summary>
    ''' The three helpers are read only inside this class, by RefreshEnabledStatus and by the two
    ''' PVAVorVAV labels; none is shown to users.
    ''' </summary>
    Private h_IntMsrApplicable2 As DataItemInt
    Private h_IntMsrApplicable3 As DataItemInt

    'Grouping UI
    Private WithEvents m_LabelBaseline As DataItemStatic
    Private WithEvents m_LabelBaseEconoType As DataItemStatic
    Private WithEvents m_LabelBaseMinOAControl As DataItemStatic
    Private WithEvents m_LabelBasePVAVorVAVLabel As DataItemStr
    Private WithEvents m_StrBaseEconoValLabel As DataItemStr
    Private WithEvents m_StrBaseEconoValUnits As DataItemStr
    Private WithEvents m_ListBaseEconoType As DataItemList
    Private WithEvents m_FltBaseEconoHiDBTemp As DataItemFlt
    Private WithEvents m_FltBaseEconoHiEnth As DataItemFlt
    Private WithEvents m_ListBasePVAVMinOAMeth As DataItemList
    Private WithEvents m_ListBaseVAVMinOAMeth As DataItemList
    Private WithEvents m_grpBaseline As DataItemStatic

    'Grouping UI
    Private WithEvents m_LabelMeasure As DataItemStatic
    Private WithEvents m_LabelMsrEconoType As DataItemStatic
    Private WithEvents m_LabelMsrMinOAControl As DataItemStatic
    Private WithEvents m_LabelMsrPVAVorVAVLabel As DataItemStr
    Private WithEvents m_StrMsrEconoValLabel As DataItemStr
    Private WithEvents m_StrMsrEconoValUnits As DataItemStr
    Private WithEvents m_ListMsrEconoType As DataItemList
    Private WithEvents m_FltMsrEconoHiDBTemp As DataItemFlt
    Private WithEvents m_FltMsrEconoHiEnth As DataItemFlt
    Private WithEvents m_ListMsrPVAVMinOAMeth As DataItemList
    Private WithEvents m_ListMsrVAVMinOAMeth As DataItemList
    Private WithEvents m_grpMeasure As DataItemStatic

#End Region 'Private Declarations

#Region " Construction "
    ''' <summary>
    ''' Items are registered in order, then the static captions are built, then data is loaded.
    ''' LoadDataSource dereferences fields assigned here, so it must stay the final call.
    ''' </summary>
    Public Sub New()
        MyBase.New(MeasureCategory.HVACMiscellaneous, MeasureID.ID_HVM_AirSideEcon)
        'Inputs
        AddDataItem(m_FltMsrTonsServed, _
                     New DataItemFlt("DEERProto:MsrTonsServed", m_Rule, Nothing, 0, 0))

        ' All three helpers share the key "DEERProto:MsrHavePVAVorVAV" and differ only in the last
        ' argument (0, 1, 2). Helper 1 selects the PVAV list, helper 2 the VAV list when helper 1
        ' is zero, and helper 3 gates the group items.
        AddDataItem(h_IntMsrApplicable1, _
             New DataItemInt("DEERProto:MsrHavePVAVorVAV", m_Rule, Nothing, 0, 0))
        AddDataItem(h_IntMsrApplicable2, _
             New DataItemInt("DEERProto:MsrHavePVAVorVAV", m_Rule, Nothing, 0, 1))
        AddDataItem(h_IntMsrApplicable3, _
             New DataItemInt("DEERProto:MsrHavePVAVorVAV", m_Rule, Nothing, 0, 2))

        'Baseline Economizer
        AddDataItem(m_ListBaseEconoType, _
                    New DataItemList("DEERProto:MsrEconoType", _
                    m_Rule, m_FltMsrTonsServed, 0, 0))

        ' The value label, units and both limits take the baseline type list as their third
        ' argument, while the type list itself takes the tons item.
        AddDataItem(m_StrBaseEconoValLabel, _
                    New DataItemStr("DEERProto:MsrEconoValLabel", _
                    m_Rule, m_ListBaseEconoType, 0, 0))

        AddDataItem(m_StrBaseEconoValUnits, _
                    New DataItemStr("DEERProto:MsrEconoValUnits", _
                    m_Rule, m_ListBaseEconoType, 0, 0))

        AddDataItem(m_FltBaseEconoHiDBTemp, _
                New DataItemFlt("DEERProto:MsrEconoHiDBTemp", _
                m_Rule, m_ListBaseEconoType, 0, 0))

        AddDataItem(m_FltBaseEconoHiEnth, _
                New DataItemFlt("DEERProto:MsrEconoHiEnth", _
                m_Rule, m_ListBaseEconoType, 0, 0))

        'this is an odd one, its a listy text field =PVAV if 1
        'but listy if 0
        AddDataItem(m_LabelBasePVAVorVAVLabel, _
                    New DataItemStr("DEERProto:MsrPVAVorVAVLabel", _
                    m_Rule))

        ' This label is created without a third-argument item, so its link to the first two
        ' helpers is added explicitly here.
        m_LabelBasePVAVorVAVLabel.RegisterDependency(h_IntMsrApplicable1, _
                                                      h_IntMsrApplicable2)


        'Baseline Minimum OA Measure
        AddDataItem(m_ListBasePVAVMinOAMeth, _
                    New DataItemList("DEERProto:MsrPVAVMinOAMeth", _
                    m_Rule, m_FltMsrTonsServed, 0, 0))
        ' The baseline VAV method list takes the economizer type list as its third argument,
        ' whereas the PVAV list above takes the tons item.
        AddDataItem(m_ListBaseVAVMinOAMeth, _
                    New DataItemList("DEERProto:MsrVAVMinOAMeth", _
                    m_Rule, m_ListBaseEconoType, 0, 0))

        'Measure Economizer
        AddDataItem(m_ListMsrEconoType, _
                    New DataItemList("DEERProto:MsrEconoType", _
                    m_Rule, m_FltMsrTonsServed, 0, 1))

        ' Each measure item mirrors its baseline counterpart, with 1 instead of 0 as the last
        ' argument and the measure type list in place of the baseline one.
        AddDataItem(m_StrMsrEconoValLabel, _
                    New DataItemStr("DEERProto:MsrEconoValLabel", _
                    m_Rule, m_ListMsrEconoType, 0, 1))

        AddDataItem(m_StrMsrEconoValUnits, _
                    New DataItemStr("DEERProto:MsrEconoValUnits", _
                    m_Rule, m_ListMsrEconoType, 0, 1))

        AddDataItem(m_FltMsrEconoHiDBTemp, _
                New DataItemFlt("DEERProto:MsrEconoHiDBTemp", _
                m_Rule, m_ListMsrEconoType, 0, 1))

        AddDataItem(m_FltMsrEconoHiEnth, _
                New DataItemFlt("DEERProto:MsrEconoHiEnth", _
                m_Rule, m_ListMsrEconoType, 0, 1))

        'this is an odd one, its a listy text field =PVAV if 1
        'but listy if 0
        AddDataItem(m_LabelMsrPVAVorVAVLabel, _
                    New DataItemStr("DEERProto:MsrPVAVorVAVLabel", _
                    m_Rule))

        ' This mirrors the baseline label's dependency on helpers 1 and 2.
        m_LabelMsrPVAVorVAVLabel.RegisterDependency(h_IntMsrApplicable1, _
                                                    h_IntMsrApplicable2)

        'Measure Minimum OA Measure
        AddDataItem(m_ListMsrPVAVMinOAMeth, _
                    New DataItemList("DEERProto:MsrPVAVMinOAMeth", _
                    m_Rule, m_FltMsrTonsServed, 0, 1))
        AddDataItem(m_ListMsrVAVMinOAMeth, _
                    New DataItemList("DEERProto:MsrVAVMinOAMeth", _
                    m_Rule, m_ListMsrEconoType, 0, 1))

        'Setup Static Items
        'Inputs
        m_LabelMsrTonsServed = _
            New DataItemStatic("Cooling Equipment Served: ")

        'Baseline Econo
        m_LabelBaseline = New DataItemStatic("Baseline")
        ' These captions are plain DataItemStatic objects and are not passed to AddDataItem.
        ' RefreshEnabledStatus changes only the Baseline and Measure headings and the two group
        ' items among them.
        m_LabelBaseEconoType = New DataItemStatic("Economizer Type: ")
        m_LabelBaseMinOAControl = _
            New DataItemStatic("Minimum OA Control Method ")
        'Setup Static Items
        m_LabelMeasure = New DataItemStatic("Measure")
        m_LabelMsrEconoType = New DataItemStatic("Economizer Type: ")
        m_LabelMsrMinOAControl = _
            New DataItemStatic("Minimum OA Control Method ")

        ' Both group items reuse the minimum-OA caption text. Their Enabled state follows helper 3
        ' rather than helpers 1 and 2.
        m_grpBaseline = New DataItemStatic("Minimum OA Control Method ")

        m_grpMeasure = New DataItemStatic("Minimum OA Control Method ")

        ' This is an overridable call made from the constructor, so an override in a subclass runs
        ' before that subclass's own constructor body.
        LoadDataSource()
    End Sub

#End Region

    ''' <summary>
    ''' These read-only properties hand out the same item instances held in the fields. Callers can
    ''' change an item's value but cannot replace the item.
    ''' </summary>
    Public ReadOnly Property FltMsrTonsServed() As DataItemFlt
        Get
            Return Me.m_FltMsrTonsServed
        End Get
    End Property
    Public ReadOnly Property ListBaseEconoType() As DataItemList
        Get
            Return Me.m_ListBaseEconoType
        End Get
    End Property
    Public ReadOnly Property StrBaseEconoValLabel() As DataItemStr
        Get
            Return Me.m_StrBaseEconoValLabel
        End Get
    End Property
    Public ReadOnly Property StrBaseEconoValUnits() As DataItemStr
        Get
            Return Me.m_StrBaseEconoValUnits
        End Get
    End Property
    Public ReadOnly Property LabelBasePVAVorVAVLabel() As DataItemStr
        Get
            Return Me.m_LabelBasePVAVorVAVLabel
        End Get
    End Property
    Public ReadOnly Property FltBaseEconoHiDBTemp() As DataItemFlt
        Get
            Return Me.m_FltBaseEconoHiDBTemp
        End Get
    End Property
    Public ReadOnly Property FltBaseEconoHiEnth() As DataItemFlt
        Get
            Return Me.m_FltBaseEconoHiEnth
        End Get
    End Property
    Public ReadOnly Property ListBasePVAVMinOAMeth() As DataItemList
        Get
            Return Me.m_ListBasePVAVMinOAMeth
        End Get
    End Property
    Public ReadOnly Property ListBaseVAVMinOAMeth() As DataItemList
        Get
            Return Me.m_ListBaseVAVMinOAMeth
        End Get
    End Property
    Public ReadOnly Property ListMsrEconoType() As DataItemList
        Get
            Return Me.m_ListMsrEconoType
        End Get
    End Property
    Public ReadOnly Property StrMsrEconoValLabel() As DataItemStr
        Get
            Return Me.m_StrMsrEconoValLabel
        End Get
    End Property
    Public ReadOnly Property StrMsrEconoValUnits() As DataItemStr
        Get
            Return Me.m_StrMsrEconoValUnits
        End Get
    End Property
    Public ReadOnly Property LabelMsrPVAVorVAVLabel() As DataItemStr
        Get
            Return Me.m_LabelMsrPVAVorVAVLabel
        End Get
    End Property
    Public ReadOnly Property FltMsrEconoHiDBTemp() As DataItemFlt
        Get
            Return Me.m_FltMsrEconoHiDBTemp
        End Get
    End Property
    Public ReadOnly Property FltMsrEconoHiEnth() As DataItemFlt
        Get
            Return Me.m_FltMsrEconoHiEnth
        End Get
    End Property
    Public ReadOnly Property ListMsrPVAVMinOAMeth() As DataItemList
        Get
            Return Me.m_ListMsrPVAVMinOAMeth
        End Get
    End Property
    Public ReadOnly Property ListMsrVAVMinOAMeth() As DataItemList
        Get
            Return Me.m_ListMsrVAVMinOAMeth
        End Get
    End Property
#Region " Public Properties "
    Public ReadOnly Property grpBaseline() As DataItemStatic
        Get
            Return Me.m_grpBaseline
        End Get
    End Property
    Public ReadOnly Property grpMeasure() As DataItemStatic
        Get
            Return Me.m_grpMeasure
        End Get
    End Property
#End Region 'Public Properties

    ''' <summary>
    ''' Every Enabled flag is recomputed from scratch on each call from the current values,
    ''' whichever item triggered it. For example, with tons 5 and baseline index 1, the label, units
    ''' and high drybulb limit are enabled and the enthalpy limit is disabled. If helper 1 is 0 and
    ''' helper 2 is 1, the VAV method list is enabled and the PVAV list is not.
    ''' </summary>
    Public Overrides Sub RefreshEnabledStatus(ByRef sender As Data.DataItem)
        ' Tons is read once and reused, so every test below sees the same value.
        Dim dblTons As Double

        dblTons = FltMsrTonsServed.Value

        'statics
        Me.m_LabelBaseline.Enabled = (dblTons > 0)
        Me.m_LabelMeasure.Enabled = (dblTons > 0)

        'Econo Tyypes
        Me.m_ListBaseEconoType.Enabled = (dblTons > 0)
        Me.m_ListMsrEconoType.Enabled = (dblTons > 0)

        'Baseline Econo Val Label / Val Units
        Me.m_StrBaseEconoValLabel.Enabled = (dblTons > 0) And (Me.m_ListBaseEconoType.SelectedIndex > 0)
        Me.m_StrBaseEconoValUnits.Enabled = (dblTons > 0) And (Me.m_ListBaseEconoType.SelectedIndex > 0)

        'Baseline High Drybulb Limit Temp
        Me.m_FltBaseEconoHiDBTemp.Enabled = (dblTons > 0) And (m_ListBaseEconoType.SelectedIndex = 1)

        'Baseline High Enthalpy Limit
        Me.m_FltBaseEconoHiEnth.Enabled = (dblTons > 0) And (m_ListBaseEconoType.SelectedIndex = 2)

        'Baseline Methods
        Me.m_ListBasePVAVMinOAMeth.Enabled = (dblTons > 0) And _
                                                    (m_ListBaseEconoType.SelectedIndex > 0) And _
                                                    (Me.h_IntMsrApplicable1.Value > 0)

        ' Because this requires helper 1 to equal 0 and the PVAV list requires it to be above 0,
        ' the two method lists can never be enabled together. Both are off when helpers 1 and 2
        ' are both 0.
        Me.m_ListBaseVAVMinOAMeth.Enabled = (dblTons > 0) And _
                                            (m_ListBaseEconoType.SelectedIndex > 0) And _
                                            (Me.h_IntMsrApplicable1.Value = 0) And _
                                            (Me.h_IntMsrApplicable2.Value > 0)

        ' VB's And does not short-circuit here, so every operand is evaluated even when tons is
        ' already 0.
        Me.m_grpBaseline.Enabled = (dblTons > 0) And _
                                   (m_ListBaseEconoType.SelectedIndex > 0) And _
                                   (Me.h_IntMsrApplicable3.Value > 0)

        'Measure Econo Val Label / Val Units
        Me.m_StrMsrEconoValLabel.Enabled = (dblTons > 0) And (Me.m_ListMsrEconoType.SelectedIndex > 0)
        Me.m_StrMsrEconoValUnits.Enabled = (dblTons > 0) And (Me.m_ListMsrEconoType.SelectedIndex > 0)

        'Measure High Drybulb Limit Temp
        Me.m_FltMsrEconoHiDBTemp.Enabled = (dblTons > 0) And (m_ListMsrEconoType.SelectedIndex = 1)

        'Measure High Enthalpy Limit
        Me.m_FltMsrEconoHiEnth.Enabled = (dblTons > 0) And (m_ListMsrEconoType.SelectedIndex = 2)

        'Measure Methods
        Me.m_ListMsrPVAVMinOAMeth.Enabled = (dblTons > 0) And _
                                    (m_ListMsrEconoType.SelectedIndex > 0) And _
                                    (Me.h_IntMsrApplicable1.Value > 0)

        Me.m_ListMsrVAVMinOAMeth.Enabled = (dblTons > 0) And _
                                            (m_ListMsrEconoType.SelectedIndex > 0) And _
                                            (Me.h_IntMsrApplicable1.Value = 0) And _
                                            (Me.h_IntMsrApplicable2.Value > 0)

        ' This uses the same rule as the baseline group but reads the measure type list, so the
        ' two groups can differ when the panels pick different types.
        Me.m_grpMeasure.Enabled = (dblTons > 0) And _
                                   (m_ListMsrEconoType.SelectedIndex > 0) And _
                                   (Me.h_IntMsrApplicable3.Value > 0)


    End Sub

    ''' <summary>
    ''' The base class checks run first. The first failing check throws, so later checks are not
    ''' reached and only one message is reported at a time.
    ''' </summary>
    Public Overrides Sub Validate()
        MyBase.Validate()
        'Econo High Limits
        If FltBaseEconoHiDBTemp.Value <= 45 Then Throw New Data.DataValidationException("Economizer High Drybulb Limit Temperature must be greater than 45°F.")
        If FltMsrEconoHiDBTemp.Value <= 45 Then Throw New Data.DataValidationException("Economizer High Drybulb Limit Temperature must be greater than 45°F.")
        ' The enthalpy limit must be strictly positive, so a value of 0 is rejected.
        If FltBaseEconoHiEnth.Value <= 0 Then Throw New Data.DataValidationException("Economizer High Enthalpy Limit must be greater than 0 Btu.")
        If FltMsrEconoHiEnth.Value <= 0 Then Throw New Data.DataValidationException("Economizer High Enthalpy Limit must be greater than 0 Btu.")

        'Tons Served
        If FltMsrTonsServed.Value < 0 Then Throw New Data.DataValidationException("Tons of served HVAC equipment cannot be less than 0.")

    End Sub

    ''' <summary>
    ''' Only the helpers, the tons value and the two label strings are loaded with True. The type
    ''' lists, limits and method lists are not loaded here.
    ''' </summary>
    Public Overrides Sub LoadDataSource()

        ' The helpers are loaded first, before the tons value and the labels that are registered
        ' to depend on them.
        h_IntMsrApplicable1.LoadDataSource(True)
        h_IntMsrApplicable2.LoadDataSource(True)
        h_IntMsrApplicable3.LoadDataSource(True)
        'Inputs
        m_FltMsrTonsServed.LoadDataSource(True)

        'lousy strings don't save any other way
        m_LabelBasePVAVorVAVLabel.LoadDataSource(True)

        ' The measure label is reloaded the same way as the baseline label, so both panels show
        ' text based on the same helper values.
        m_LabelMsrPVAVorVAVLabel.LoadDataSource(True)

    End Sub

End Class

End Namespace
