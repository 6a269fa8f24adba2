Imports EngageAPI.Data

Namespace Measures

    ''' <summary>
    ''' One unit of existing equipment of a split/package measure, the twin of HVS_HEAir_REquip:
    ''' every item uses the unit number as its instance. Fields unlock in order: capacity, count,
    ''' type, then efficiency, airflow and the unit's age.
    ''' </summary>
    Public Class HVS_HEAir_XEquip
        Inherits Measure

        ''' <summary>
        ''' Unit number given as the instance of every data item, so the items of one unit are keyed
        ''' apart from another unit's items under the same rule keys.
        ''' </summary>
        Private m_Instance As Integer
        ''' <summary>
        ''' Owning project; Validate writes its HasEarlyRetirement flag, so every unit of the
        ''' project shares that one flag.
        ''' </summary>
        Private m_Project As BuildingProject

        ''' <summary>
        ''' Fields built as DataItemStatic are fixed captions made in the constructor. They never go
        ''' through AddDataItem and only take part in enabling.
        ''' </summary>
        Private m_LblXUnit_ClSize As DataItemStatic
        Private m_FltXUnit_ClSize As DataItemFlt
        Private m_LblXUnit_CLSizeUnits As DataItemStatic
        Private m_LblXUnit_Count As DataItemStatic
        Private m_IntXUnit_Count As DataItemInt
        Private m_LblXUnit_Type As DataItemStatic
        Private m_LstXUnit_Type As DataItemList
        Private m_LblXUnit_ClEff As DataItemStatic
        Private m_FltXUnit_ClEff As DataItemFlt
        ''' <summary>
        ''' Built as DataItemStr, not DataItemStatic, so its text comes from the rule key
        ''' XUnit_ClEffUnits and it sits in the dependency chain. The same holds for HtEffUnits and
        ''' PrgQualMsg.
        ''' </summary>
        Private m_LblXUnit_ClEffUnits As DataItemStr
        Private m_IntXUnit_InpHtEff As DataItemInt
        Private m_LblXUnit_HtEff As DataItemStatic
        Private m_FltXUnit_HtEff As DataItemFlt
        Private m_LblXUnit_HtEffUnits As DataItemStr
        Private m_LblXUnit_FanStatic As DataItemStatic
        Private m_FltXUnit_FanStatic As DataItemFlt
        Private m_LblXUnit_FanStaticUnits As DataItemStatic
        Private m_LblXUnit_FlowPerTon As DataItemStatic
        Private m_FltXUnit_FlowPerTon As DataItemFlt
        Private m_LblXUnit_FlowPerTonUnits As DataItemStatic
        ''' <summary>
        ''' A DataItemFlt in spite of its Lbl prefix. It is bound to XUnit_FlowPerUnit and is
        ''' enabled together with the supply-flow items.
        ''' </summary>
        Private m_LblXUnit_FlowPerUnit As DataItemFlt
        Private m_LblXUnit_FlowPerUnitUnits As DataItemStatic
        Private m_LblXRUnt_ManufacYr As DataItemStatic
        Private m_IntXRUnt_ManufacYr As DataItemInt
        ''' <summary>
        ''' A value above 0 enables the two overhaul-year items in RefreshEnabledStatus.
        ''' </summary>
        Private m_IntXRUnt_Overhauled As DataItemInt
        Private m_LblXRUnt_OverhaulYr As DataItemStatic
        Private m_IntXRUnt_OverhaulYr As DataItemInt
        Private m_LblXRUnt_PrgQualMsg As DataItemStr

        ''' <summary>
        ''' MyBase.New runs first and sets m_Rule to the measure-input rule, which every item below
        ''' is created with.
        ''' </summary>
        Public Sub New(ByVal ID As MeasureID, ByVal Instance As Integer, ByRef Project As BuildingProject)
            MyBase.New(MeasureCategory.HVACSplitPackage, ID)
            m_Instance = Instance
            m_Project = Project

            ' These captions are plain objects and are not added to the container.
            m_LblXUnit_ClSize = New DataItemStatic("Cooling Capacity (per unit):")
            m_LblXUnit_CLSizeUnits = New DataItemStatic("tons")
            m_LblXUnit_Count = New DataItemStatic("Number of Units:")
            m_LblXUnit_Type = New DataItemStatic("Unit Type:")
            m_LblXUnit_ClEff = New DataItemStatic("Cool Efficiency:")
            m_LblXUnit_HtEff = New DataItemStatic("Heat Efficiency:")
            m_LblXUnit_FanStatic = New DataItemStatic("Static Pressure:")
            m_LblXUnit_FanStaticUnits = New DataItemStatic("in. WG")
            m_LblXUnit_FlowPerTon = New DataItemStatic("Supply Flow:")
            m_LblXUnit_FlowPerTonUnits = New DataItemStatic("cfm/ton")
            m_LblXUnit_FlowPerUnitUnits = New DataItemStatic("cfm/unit")
            m_LblXRUnt_ManufacYr = New DataItemStatic("Year Manufactured:")
            m_LblXRUnt_OverhaulYr = New DataItemStatic("Year Overhauled:")

            ' Each item depends on the one created before it, as in HVS_HEAir_REquip.
            AddDataItem(m_FltXUnit_ClSize, New DataItemFlt("DEERProto:XUnit_ClSize", m_Rule, Nothing, 0, m_Instance, 2))
            ' Each call passes the item created just before it as the third argument, with 0 and
            ' m_Instance after it. The items therefore form one chain from cooling size to the
            ' qualification message, and reordering these lines changes which item each one
            ' follows.
            AddDataItem(m_IntXUnit_Count, New DataItemInt("DEERProto:XUnit_Count", m_Rule, m_FltXUnit_ClSize, 0, m_Instance))
            AddDataItem(m_LstXUnit_Type, New DataItemList("DEERProto:XUnit_Type", m_Rule, m_IntXUnit_Count, 0, m_Instance))
            ' The capacity, efficiency and static-pressure floats take a last argument of 2; the
            ' two flow floats below are built without it.
            AddDataItem(m_FltXUnit_ClEff, New DataItemFlt("DEERProto:XUnit_ClEff", m_Rule, m_LstXUnit_Type, 0, m_Instance, 2))
            AddDataItem(m_LblXUnit_ClEffUnits, New DataItemStr("DEERProto:XUnit_ClEffUnits", m_Rule, m_FltXUnit_ClEff, 0, m_Instance))
            ' An integer whose value above 0 enables the heating-efficiency items.
            AddDataItem(m_IntXUnit_InpHtEff, New DataItemInt("DEERProto:XUnit_InpHtEff", m_Rule, m_LblXUnit_ClEffUnits, 0, m_Instance))
            AddDataItem(m_FltXUnit_HtEff, New DataItemFlt("DEERProto:XUnit_HtEff", m_Rule, m_IntXUnit_InpHtEff, 0, m_Instance, 2))
            AddDataItem(m_LblXUnit_HtEffUnits, New DataItemStr("DEERProto:XUnit_HtEffUnits", m_Rule, m_FltXUnit_HtEff, 0, m_Instance))
            AddDataItem(m_FltXUnit_FanStatic, New DataItemFlt("DEERProto:XUnit_FanStatic", m_Rule, m_LblXUnit_HtEffUnits, 0, m_Instance, 2))
            AddDataItem(m_FltXUnit_FlowPerTon, New DataItemFlt("DEERProto:XUnit_FlowPerTon", m_Rule, m_FltXUnit_FanStatic, 0, m_Instance))
            AddDataItem(m_LblXUnit_FlowPerUnit, New DataItemFlt("DEERProto:XUnit_FlowPerUnit", m_Rule, m_FltXUnit_FlowPerTon, 0, m_Instance))
            AddDataItem(m_IntXRUnt_ManufacYr, New DataItemInt("DEERProto:XRUnt_ManufacYr", m_Rule, m_LblXUnit_FlowPerUnit, 0, m_Instance))
            AddDataItem(m_IntXRUnt_Overhauled, New DataItemInt("DEERProto:XRUnt_Overhauled", m_Rule, m_IntXRUnt_ManufacYr, 0, m_Instance))
            AddDataItem(m_IntXRUnt_OverhaulYr, New DataItemInt("DEERProto:XRUnt_OverhaulYr", m_Rule, m_IntXRUnt_Overhauled, 0, m_Instance))
            ' Last in the chain; Validate compares its Text.
            AddDataItem(m_LblXRUnt_PrgQualMsg, New DataItemStr("DEERProto:XRUnt_PrgQualMsg", m_Rule, m_IntXRUnt_OverhaulYr, 0, m_Instance))

            ' Called only after every item exists, because the override loads three of them and
            ' then sets the enabled state of all.
            LoadDataSource()
        End Sub

        Public ReadOnly Property Instance() As Integer
            Get
                Return m_Instance
            End Get
        End Property

        Public ReadOnly Property LblXUnit_ClSize() As DataItemStatic
            Get
                Return m_LblXUnit_ClSize
            End Get
        End Property
        Public ReadOnly Property FltXUnit_ClSize() As DataItemFlt
            Get
                Return m_FltXUnit_ClSize
            End Get
        End Property
        Public ReadOnly Property LblXUnit_CLSizeUnits() As DataItemStatic
            Get
                Return m_LblXUnit_CLSizeUnits
            End Get
        End Property
        Public ReadOnly Property LblXUnit_Count() As DataItemStatic
            Get
                Return m_LblXUnit_Count
            End Get
        End Property
        Public ReadOnly Property IntXUnit_Count() As DataItemInt
            Get
                Return m_IntXUnit_Count
            End Get
        End Property
        Public ReadOnly Property LblXUnit_Type() As DataItemStatic
            Get
                Return m_LblXUnit_Type
            End Get
        End Property
        Public ReadOnly Property LstXUnit_Type() As DataItemList
            Get
                Return m_LstXUnit_Type
            End Get
        End Property
        Public ReadOnly Property LblXUnit_ClEff() As DataItemStatic
            Get
                Return m_LblXUnit_ClEff
            End Get
        End Property
        Public ReadOnly Property FltXUnit_ClEff() As DataItemFlt
            Get
                Return m_FltXUnit_ClEff
            End Get
        End Property
        Public ReadOnly Property LblXUnit_ClEffUnits() As DataItemStr
            Get
                Return m_LblXUnit_ClEffUnits
            End Get
        End Property
        Public ReadOnly Property IntXUnit_InpHtEff() As DataItemInt
            Get
                Return m_IntXUnit_InpHtEff
            End Get
        End Property
        Public ReadOnly Property LblXUnit_HtEff() As DataItemStatic
            Get
                Return m_LblXUnit_HtEff
            End Get
        End Property
        Public ReadOnly Property FltXUnit_HtEff() As DataItemFlt
            Get
                Return m_FltXUnit_HtEff
            End Get
        End Property
        Public ReadOnly Property LblXUnit_HtEffUnits() As DataItemStr
            Get
                Return m_LblXUnit_HtEffUnits
            End Get
        End Property
        Public ReadOnly Property LblXUnit_FanStatic() As DataItemStatic
            Get
                Return m_LblXUnit_FanStatic
            End Get
        End Property
        Public ReadOnly Property FltXUnit_FanStatic() As DataItemFlt
            Get
                Return m_FltXUnit_FanStatic
            End Get
        End Property
        Public ReadOnly Property LblXUnit_FanStaticUnits() As DataItemStatic
            Get
                Return m_LblXUnit_FanStaticUnits
            End Get
        End Property
        Public ReadOnly Property LblXUnit_FlowPerTon() As DataItemStatic
            Get
                Return m_LblXUnit_FlowPerTon
            End Get
        End Property
        Public ReadOnly Property FltXUnit_FlowPerTon() As DataItemFlt
            Get
                Return m_FltXUnit_FlowPerTon
            End Get
        End Property
        Public ReadOnly Property LblXUnit_FlowPerTonUnits() As DataItemStatic
            Get
                Return m_LblXUnit_FlowPerTonUnits
            End Get
        End Property
        Public ReadOnly Property LblXUnit_FlowPerUnit() As DataItemFlt
            Get
                Return m_LblXUnit_FlowPerUnit
            End Get
        End Property
        Public ReadOnly Property LblXUnit_FlowPerUnitUnits() As DataItemStatic
            Get
                Return m_LblXUnit_FlowPerUnitUnits
            End Get
        End Property
        Public ReadOnly Property LblXRUnt_ManufacYr() As DataItemStatic
            Get
                Return m_LblXRUnt_ManufacYr
            End Get
        End Property
        Public ReadOnly Property IntXRUnt_ManufacYr() As DataItemInt
            Get
                Return m_IntXRUnt_ManufacYr
            End Get
        End Property
        Public ReadOnly Property IntXRUnt_Overhauled() As DataItemInt
            Get
                Return m_IntXRUnt_Overhauled
            End Get
        End Property
        Public ReadOnly Property LblXRUnt_OverhaulYr() As DataItemStatic
            Get
                Return m_LblXRUnt_OverhaulYr
            End Get
        End Property
        Public ReadOnly Property IntXRUnt_OverhaulYr() As DataItemInt
            Get
                Return m_IntXRUnt_OverhaulYr
            End Get
        End Property
        Public ReadOnly Property LblXRUnt_PrgQualMsg() As DataItemStr
            Get
                Return m_LblXRUnt_PrgQualMsg
            End Get
        End Property

        ''' <summary>
        ''' The gate narrows step by step: after the first line, bEnable can only turn from True to
        ''' False. Example: capacity 3.5 with count 0 enables the count items but leaves the type
        ''' and everything after it disabled. Count 2 with a type whose iValue is 0 enables the type
        ''' list and nothing after it. The sender is not read, so the whole state is recomputed
        ''' whichever item changed.
        ''' </summary>
        Public Overrides Sub RefreshEnabledStatus(ByRef sender As DataItem)
            ' While change processing is suspended, enabled states are left as they are;
            ' LoadDataSource therefore calls this again after resuming.
            If IsChangeProcessingSuspended Then Exit Sub
            Dim bEnable As Boolean = (m_FltXUnit_ClSize.Value > 0)
            m_LblXUnit_Count.Enabled = bEnable
            m_IntXUnit_Count.Enabled = bEnable

            bEnable = bEnable And (m_IntXUnit_Count.Value > 0)
            m_LblXUnit_Type.Enabled = bEnable
            m_LstXUnit_Type.Enabled = bEnable

            ' A type whose iValue is 0 counts as no type chosen.
            bEnable = bEnable And (m_LstXUnit_Type.SelectedItem.iValue > 0)
            ' All of these share the type gate. m_IntXUnit_InpHtEff is not in the list, so this
            ' method never changes its Enabled state. The heating-efficiency items need one more
            ' condition below.
            For Each item As DataItem In New DataItem() {m_LblXUnit_ClEff, m_FltXUnit_ClEff, m_LblXUnit_ClEffUnits, _
                    m_LblXUnit_FanStatic, m_FltXUnit_FanStatic, m_LblXUnit_FanStaticUnits, m_LblXUnit_FlowPerTon, _
                    m_FltXUnit_FlowPerTon, m_LblXUnit_FlowPerTonUnits, m_LblXUnit_FlowPerUnit, m_LblXUnit_FlowPerUnitUnits, _
                    m_LblXRUnt_ManufacYr, m_IntXRUnt_ManufacYr, m_IntXRUnt_Overhauled, m_LblXRUnt_PrgQualMsg}
                item.Enabled = bEnable
            Next
            ' The overhaul year needs the type gate and an Overhauled value above 0. It is set
            ' before bEnable is narrowed by the heating input, so the heating choice has no effect
            ' on it.
            m_LblXRUnt_OverhaulYr.Enabled = bEnable And (m_IntXRUnt_Overhauled.Value > 0)
            m_IntXRUnt_OverhaulYr.Enabled = m_LblXRUnt_OverhaulYr.Enabled

            ' Example: with the type gate open, InpHtEff 0 keeps the three heating items disabled
            ' and 1 enables them.
            bEnable = bEnable And (m_IntXUnit_InpHtEff.Value > 0)
            m_LblXUnit_HtEff.Enabled = bEnable
            m_FltXUnit_HtEff.Enabled = bEnable
            m_LblXUnit_HtEffUnits.Enabled = bEnable
        End Sub

        Public Overrides Sub Validate()
            ' The container validates the items first. The project flag is then overwritten on
            ' every call, so with several units it holds the result of whichever unit validated
            ' last.
            MyBase.Validate()
            ' Early retirement depends on an exact text match with the qualification message.
            m_Project.HasEarlyRetirement = IIf(m_LblXRUnt_PrgQualMsg.Text = "(early retirement)", True, False)
        End Sub

        ''' <summary>
        ''' Only the heating input, capacity and count items are loaded directly here.
        ''' </summary>
        Public Overrides Sub LoadDataSource()
            ' Suspending first makes any RefreshEnabledStatus call during loading return at once,
            ' instead of running on half-loaded values.
            SuspendChangeProcessing()
            m_IntXUnit_InpHtEff.LoadDataSource(True)
            m_FltXUnit_ClSize.LoadDataSource(True)
            m_IntXUnit_Count.LoadDataSource(True)
            ' Resuming must come before the refresh below; otherwise that call would return at
            ' once and leave the enabled states from before loading.
            ResumeChangeProcessing()
            RefreshEnabledStatus(Nothing)
        End Sub
    End Class
End Namespace
