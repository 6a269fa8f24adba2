' Builds one replacement HVAC equipment measure with inputs for cooling capacity, unit count, unit
' type, cooling and heating efficiency, fan static pressure and supply flow, each stored under a
' "DEERProto:RUnit_..." key for this instance. The constructor creates fixed labels and data
' items, attaches range validators, then calls LoadDataSource, which must come last because it
' needs every item to exist. RefreshEnabledStatus unlocks fields in stages as earlier answers
' become nonzero. Validate rejects the measure with a DataValidationException at the first failed
' check. Read-only properties hand the same item objects to callers for binding.
Imports EngageAPI.Data

Namespace Measures

    Public Class HVS_HEAir_REquip
        Inherits Measure

        ''' <summary>
        ''' Failure text for the capacity validator, used for every measure ID except ID_HVS_HEWSHP.
        ''' </summary>
        Private SizeMsg As String = "HVAC equipment unit capacity must be greater than 63.3 tons." & vbCrLf & vbCrLf & "As of March 31st 2009, PG&E and SDG&E limits eligibility of," & vbCrLf & "packaged AC and HP systems, split system AC and HP, and" & vbCrLf & "packaged air-cooled chiller units to sizes over 63.3 tons" & vbCrLf & "for the SPC/NRR programs."
        Private CountMsg As String = "Must have none or at least 1 unit."

        ''' <summary>
        ''' Instance number given to every data item built in the constructor and returned unchanged
        ''' by Instance.
        ''' </summary>
        Private m_Instance As Integer

#Region "REquip"
        ''' <summary>
        ''' Static items carry fixed label text only, while the Flt, Int, List and Str items hold
        ''' values tied to DEERProto keys.
        ''' </summary>
        Private m_LblRUnit_ClSize As DataItemStatic
        Private WithEvents m_FltRUnit_ClSize As DataItemFlt
        Private m_LblRUnit_CLSizeUnits As DataItemStatic
        Private m_LblRUnit_Count As DataItemStatic
        Private WithEvents m_IntRUnit_Count As DataItemInt
        Private m_LblRUnit_Type As DataItemStatic
        Private WithEvents m_LstRUnit_Type As DataItemList
        Private m_LblRUnit_ClEff As DataItemStatic
        Private WithEvents m_FltRUnit_ClEff As DataItemFlt
        Private WithEvents m_LblRUnit_ClEffUnits As DataItemStr
        Private WithEvents m_FltRUnit_ClEffMin As DataItemFlt 'The minimum code required efficiency
        Private WithEvents m_IntRUnit_InpHtEff As DataItemInt
        Private m_LblRUnit_HtEff As DataItemStatic
        Private WithEvents m_FltRUnit_HtEff As DataItemFlt
        Private WithEvents m_LblRUnit_HtEffUnits As DataItemStr
        Private m_LblRUnit_FanStatic As DataItemStatic
        Private WithEvents m_FltRUnit_FanStatic As DataItemFlt
        Private m_LblRUnit_FanStaticUnits As DataItemStatic
        Private m_LblRUnit_FlowPerTon As DataItemStatic
        Private WithEvents m_FltRUnit_FlowPerTon As DataItemFlt
        Private m_LblRUnit_FlowPerTonUnits As DataItemStatic 'shows cfm/ton
        ''' <summary>
        ''' Despite the Lbl prefix this is a DataItemFlt with its own key, and it is enabled and
        ''' disabled together with the supply flow fields.
        ''' </summary>
        Private WithEvents m_LblRUnit_FlowPerUnit As DataItemFlt 'shows cfm/unit
        Private m_LblRUnit_FlowPerUnitUnits As DataItemStatic 'shows cfm/unit
#End Region 'REquip

        Public Sub New(ByVal ID As MeasureID, ByVal Instance As Integer)
            ' The category is always HVACSplitPackage; the ID changes only which capacity
            ' validator is attached below.
            MyBase.New(MeasureCategory.HVACSplitPackage, ID)
            m_Instance = Instance

#Region "REquip"
            m_LblRUnit_ClSize = New DataItemStatic("Cooling Capacity (per unit):")
            m_LblRUnit_CLSizeUnits = New DataItemStatic("tons")
            m_LblRUnit_Count = New DataItemStatic("Number of Units:")
            m_LblRUnit_Type = New DataItemStatic("Unit Type:")
            m_LblRUnit_ClEff = New DataItemStatic("Cool Efficiency:")
            m_LblRUnit_HtEff = New DataItemStatic("Heat Efficiency:")
            m_LblRUnit_FanStatic = New DataItemStatic("Static Pressure:")
            m_LblRUnit_FanStaticUnits = New DataItemStatic("in. WG")
            m_LblRUnit_FlowPerTon = New DataItemStatic("Supply Flow:")
            m_LblRUnit_FlowPerTonUnits = New DataItemStatic("cfm/ton")
            m_LblRUnit_FlowPerUnitUnits = New DataItemStatic("cfm/unit")

            ' Each later AddDataItem call passes the item created just before it as the third
            ' argument. The items therefore chain in this order: capacity, count, type, cooling
            ' efficiency, its units, minimum efficiency, heat input flag, heating efficiency, its
            ' units, static pressure, flow per ton, flow per unit. Some float items also pass a
            ' trailing 2.
            AddDataItem(Of Double)(m_FltRUnit_ClSize, _
                New DataItemFlt("DEERProto:RUnit_ClSize", m_Rule, Nothing, 0, m_Instance, 2))

            AddDataItem(Of Integer)(m_IntRUnit_Count, _
                New DataItemInt("DEERProto:RUnit_Count", m_Rule, m_FltRUnit_ClSize, 0, m_Instance))

            AddDataItem(Of String)(m_LstRUnit_Type, _
                New DataItemList("DEERProto:RUnit_Type", m_Rule, m_IntRUnit_Count, 0, m_Instance))
            '2/17/12 -- item 12a mods - No AIS for HEAir
            AddDataItem(Of Double)(m_FltRUnit_ClEff, _
                New DataItemFlt("DEERProto:RUnit_ClEff", m_Rule, m_LstRUnit_Type, 0, m_Instance, 2))

            AddDataItem(Of String)(m_LblRUnit_ClEffUnits, _
                New DataItemStr("DEERProto:RUnit_ClEffUnits", m_Rule, m_FltRUnit_ClEff, 0, m_Instance))

            AddDataItem(Of Double)(m_FltRUnit_ClEffMin, _
                New DataItemFlt("DEERProto:RUnit_ClEffMin", m_Rule, m_LblRUnit_ClEffUnits, 0, m_Instance, 2))

            AddDataItem(Of Integer)(m_IntRUnit_InpHtEff, _
                New DataItemInt("DEERProto:RUnit_InpHtEff", m_Rule, m_FltRUnit_ClEffMin, 0, m_Instance))

            AddDataItem(Of Double)(m_FltRUnit_HtEff, _
                New DataItemFlt("DEERProto:RUnit_HtEff", m_Rule, m_IntRUnit_InpHtEff, 0, m_Instance, 2))

            AddDataItem(Of String)(m_LblRUnit_HtEffUnits, _
                New DataItemStr("DEERProto:RUnit_HtEffUnits", m_Rule, m_FltRUnit_HtEff, 0, m_Instance))

            AddDataItem(Of Double)(m_FltRUnit_FanStatic, _
                New DataItemFlt("DEERProto:RUnit_FanStatic", m_Rule, m_LblRUnit_HtEffUnits, 0, m_Instance, 2))

            AddDataItem(Of Double)(m_FltRUnit_FlowPerTon, _
                New DataItemFlt("DEERProto:RUnit_FlowPerTon", m_Rule, m_FltRUnit_FanStatic, 0, m_Instance))

            AddDataItem(Of Double)(m_LblRUnit_FlowPerUnit, _
                New DataItemFlt("DEERProto:RUnit_FlowPerUnit", m_Rule, m_FltRUnit_FlowPerTon, 0, m_Instance))

            ' Only the capacity validator depends on the measure ID.
            Select Case ID
                Case MeasureID.ID_HVS_HEWSHP
                    'Heat Pump sizes limited from 0 to 999
                    m_FltRUnit_ClSize.Validator = New DataValueOrRangeValidator(Of Double)(0, 0, 999, "Cooling Capacity must be between 0 and 999 tons.")
                Case Else
                    ' Other IDs use the same validator type with the range starting at 63.3
                    ' instead of 0, so a 40-ton entry is rejected with SizeMsg while 0, the value
                    ' RefreshEnabledStatus treats as no equipment, is passed as the leading
                    ' argument in both cases.
                    m_FltRUnit_ClSize.Validator = New DataValueOrRangeValidator(Of Double)(0, 63.3, 999, SizeMsg)
            End Select
            '2/17/12 -- item 12a mods - No AIS for HEAir
            m_IntRUnit_Count.Validator = New DataRangeValidator(Of Integer)(0, 15, CountMsg)
            ' The lower bound is read from the minimum-efficiency item once, here, before
            ' LoadDataSource runs. Validate separately compares against whatever that item holds
            ' when Validate is called.
            m_FltRUnit_ClEff.Validator = New DataRangeValidator(Of Double)(CDbl(m_FltRUnit_ClEffMin.Value), 100, "Replacement HVAC equipment cooling efficiency must be greater than or equal to code requirements.")
            ' A lower bound of 0.01 rather than 0 keeps an entered heating efficiency strictly
            ' positive.
            m_FltRUnit_HtEff.Validator = New DataRangeValidator(Of Double)(0.01, 100, "HVAC equipment heating efficiency must be greater than 0.")
            ' Runs after all validators are attached, so the loaded values meet the finished item
            ' setup, and it finishes by refreshing enabled states.
            LoadDataSource()
#End Region 'REquip

        End Sub
        Public ReadOnly Property Instance() As Integer
            Get
                Return m_Instance
            End Get
        End Property

#Region "REquip"
        ''' <summary>
        ''' Each getter returns the object created in the constructor, so a caller that changes an
        ''' item changes the state this measure validates.
        ''' </summary>
        Public ReadOnly Property LblRUnit_ClSize() As DataItemStatic
            Get
                Return m_LblRUnit_ClSize
            End Get
        End Property
        Public ReadOnly Property FltRUnit_ClSize() As DataItemFlt
            Get
                Return m_FltRUnit_ClSize
            End Get
        End Property
        Public ReadOnly Property LblRUnit_CLSizeUnits() As DataItemStatic
            Get
                Return m_LblRUnit_CLSizeUnits
            End Get
        End Property
        Public ReadOnly Property LblRUnit_Count() As DataItemStatic
            Get
                Return m_LblRUnit_Count
            End Get
        End Property
        Public ReadOnly Property IntRUnit_Count() As DataItemInt
            Get
                Return m_IntRUnit_Count
            End Get
        End Property
        Public ReadOnly Property LblRUnit_Type() As DataItemStatic
            Get
                Return m_LblRUnit_Type
            End Get
        End Property
        Public ReadOnly Property LstRUnit_Type() As DataItemList
            Get
                Return m_LstRUnit_Type
            End Get
        End Property
        Public ReadOnly Property LblRUnit_ClEff() As DataItemStatic
            Get
                Return m_LblRUnit_ClEff
            End Get
        End Property
        Public ReadOnly Property FltRUnit_ClEff() As DataItemFlt
            Get
                Return m_FltRUnit_ClEff
            End Get
        End Property
        Public ReadOnly Property LblRUnit_ClEffUnits() As DataItemStr
            Get
                Return m_LblRUnit_ClEffUnits
            End Get
        End Property
        Public ReadOnly Property IntRUnit_InpHtEff() As DataItemInt
            Get
                Return m_IntRUnit_InpHtEff
            End Get
        End Property
        Public ReadOnly Property LblRUnit_HtEff() As DataItemStatic
            Get
                Return m_LblRUnit_HtEff
            End Get
        End Property
        Public ReadOnly Property FltRUnit_HtEff() As DataItemFlt
            Get
                Return m_FltRUnit_HtEff
            End Get
        End Property
        Public ReadOnly Property LblRUnit_HtEffUnits() As DataItemStr
            Get
                Return m_LblRUnit_HtEffUnits
            End Get
        End Property
        Public ReadOnly Property LblRUnit_FanStatic() As DataItemStatic
            Get
                Return m_LblRUnit_FanStatic
            End Get
        End Property
        Public ReadOnly Property FltRUnit_FanStatic() As DataItemFlt
            Get
                Return m_FltRUnit_FanStatic
            End Get
        End Property
        Public ReadOnly Property LblRUnit_FanStaticUnits() As DataItemStatic
            Get
                Return m_LblRUnit_FanStaticUnits
            End Get
        End Property
        Public ReadOnly Property LblRUnit_FlowPerTon() As DataItemStatic
            Get
                Return m_LblRUnit_FlowPerTon
            End Get
        End Property
        Public ReadOnly Property FltRUnit_FlowPerTon() As DataItemFlt
            Get
                Return m_FltRUnit_FlowPerTon
            End Get
        End Property
        Public ReadOnly Property LblRUnit_FlowPerTonUnits() As DataItemStatic
            Get
                Return m_LblRUnit_FlowPerTonUnits
            End Get
        End Property
        Public ReadOnly Property LblRUnit_FlowPerUnit() As DataItemFlt
            Get
                Return m_LblRUnit_FlowPerUnit
            End Get
        End Property
        Public ReadOnly Property LblRUnit_FlowPerUnitUnits() As DataItemStatic
            Get
                Return m_LblRUnit_FlowPerUnitUnits
            End Get
        End Property

        ''' <summary>
        ''' Enables fields in four cumulative stages, each stage requiring the previous one. The
        ''' sender argument is not read, which is why LoadDataSource can pass Nothing. The
        ''' minimum-efficiency item and the heat input flag are never enabled or disabled here.
        ''' </summary>
        Public Overrides Sub RefreshEnabledStatus(ByRef sender As DataItem)
            Dim bEnable As Boolean

            ' Stage one: the count becomes editable only once a capacity above zero is entered.
            bEnable = (m_FltRUnit_ClSize.Value > 0)
            m_LblRUnit_Count.Enabled = bEnable
            m_IntRUnit_Count.Enabled = bEnable

            ' Stage two needs both a capacity and a count, for example 70 tons and 2 units; 70
            ' tons with 0 units leaves the type list disabled.
            bEnable = ((m_FltRUnit_ClSize.Value > 0) And (m_IntRUnit_Count.Value > 0))
            m_LblRUnit_Type.Enabled = bEnable
            m_LstRUnit_Type.Enabled = bEnable

            ' VB's And does not short-circuit, so the selected type's iValue is read on every call
            ' even when stage two is false. A selection with iValue 0 keeps stage three closed.
            bEnable = bEnable And (m_LstRUnit_Type.SelectedItem.iValue > 0)
            m_LblRUnit_ClEff.Enabled = bEnable
            m_FltRUnit_ClEff.Enabled = bEnable
            m_LblRUnit_ClEffUnits.Enabled = bEnable

            ' Fan static pressure and supply flow share the same gate as cooling efficiency, so
            ' choosing a type with iValue above zero unlocks all of them together.
            m_LblRUnit_FanStatic.Enabled = bEnable
            m_FltRUnit_FanStatic.Enabled = bEnable
            m_LblRUnit_FanStaticUnits.Enabled = bEnable
            m_LblRUnit_FlowPerTon.Enabled = bEnable
            m_FltRUnit_FlowPerTon.Enabled = bEnable
            m_LblRUnit_FlowPerTonUnits.Enabled = bEnable

            m_LblRUnit_FlowPerUnit.Enabled = bEnable
            m_LblRUnit_FlowPerUnitUnits.Enabled = bEnable

            '2/17/12 -- item 12a mods - No AIS for HEAir
            bEnable = bEnable And (m_IntRUnit_InpHtEff.Value > 0)

            m_LblRUnit_HtEff.Enabled = bEnable
            m_FltRUnit_HtEff.Enabled = bEnable
            m_LblRUnit_HtEffUnits.Enabled = bEnable
        End Sub

        ''' <summary>
        ''' Runs the base checks first, then stops at the first failing condition below. These
        ''' checks apply whether or not a field is currently enabled.
        ''' </summary>
        Public Overrides Sub Validate()
            MyBase.Validate()
            ' The capacity and count checks accept zero, yet cooling efficiency must still exceed
            ' zero even when capacity is 0 and that field is disabled.
            If Not (m_FltRUnit_ClSize.Value >= 0) Then
                Throw New DataValidationException("HVAC equipment unit capacity must be greater than 0.")
            ElseIf Not (m_IntRUnit_Count.Value >= 0) Then
                Throw New DataValidationException("Replacement count must be greater than 0.")
            ElseIf Not (m_FltRUnit_ClEff.Value > 0) Then
                Throw New DataValidationException("HVAC equipment cooling efficiency must be greater than 0.")
            ElseIf m_IntRUnit_InpHtEff.Value > 0 AndAlso Not (m_FltRUnit_HtEff.Value > 0) Then
                Throw New DataValidationException("HVAC equipment heating efficiency must be greater than 0.")
            ElseIf Not (m_FltRUnit_ClEff.Value >= m_FltRUnit_ClEffMin.Value) Then
                Throw New DataValidationException("Replacement HVAC equipment cooling efficiency must be greater than or equal to code requirements of " & m_FltRUnit_ClEffMin.Value & " EER")
            End If
        End Sub
        ''' <summary>
        ''' Loads only the heat input flag, capacity and count from their sources; the other items
        ''' are not reloaded here.
        ''' </summary>
        Public Overrides Sub LoadDataSource()
            ' The three loads sit between SuspendChangeProcessing and ResumeChangeProcessing, so
            ' change processing stays paused until all three values are in place.
            SuspendChangeProcessing()
            m_IntRUnit_InpHtEff.LoadDataSource(True)
            m_FltRUnit_ClSize.LoadDataSource(True)
            m_IntRUnit_Count.LoadDataSource(True)
            ResumeChangeProcessing()
            ' Called after resuming, so enabled states are computed from all three freshly loaded
            ' values at once.
            RefreshEnabledStatus(Nothing)
        End Sub
#End Region 'REquip
    End Class
End Namespace
