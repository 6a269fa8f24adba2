' Builds and manages the data items for a measure that compares existing, replacement and
' code-baseline WSHP equipment. The constructor creates fixed label items and rule-bound items
' keyed by "DEERProto:" names, and ties some items to others, such as capacity to the measure area
' and message lines to capacity. It then calls LoadDataSource, which loads every item while change
' processing is suspended and afterwards runs RefreshEnabledStatus. RefreshEnabledStatus enables
' or disables each row of labels and values depending on whether the row's value is positive.
' Validate requires a positive overall capacity on both the existing and replacement sides.
Imports EngageAPI.Data

Namespace Measures
''' <summary>
''' A Measure subclass whose state is entirely the data items below; all sections share the one rule
''' object m_Rule that every non-static item is built with.
''' </summary>
Public Class HVS_HEWSHP
    Inherits Measure

    ''' <summary>
    ''' This sets the unit-count arrays' bound. The constructor and LoadDataSource fill units 0 to
    ''' MaxUnits - 1.
    ''' </summary>
    Public Const MaxUnits As Int32 = 15
    ''' <summary>
    ''' VB array bounds are inclusive, so an array declared with this value has MaxMessages + 1 = 4
    ''' slots, while the constructor and load methods only use indexes 0 to 2.
    ''' </summary>
    Public Const MaxMessages As Int32 = 3

#Region "Data Members"
    ''Data Items - grouped by likely UI display
    '''Package
    Private m_LblPkg_MeasureArea As DataItemStatic
    Private WithEvents m_FltPkg_MeasureArea As DataItemFlt
    Private m_LblPkg_EffProgram As DataItemStatic
    Private WithEvents m_IntPkg_EffProgram As DataItemInt
    Private m_LblCAllU_EconoReqd As DataItemStatic
    Private WithEvents m_LstCAllU_EconoReqd As DataItemList
    '''Existing
    Private m_LblXALLU_Title As DataItemStatic
    Private WithEvents m_LstXWSHP_LoopFlow As DataItemList
    Private WithEvents m_LstXWSHP_PumpCtrl As DataItemList
    Private WithEvents m_StrPmpCntrl As DataItemStr
    Private m_LblXAllU_ClEff As DataItemStatic
    Private WithEvents m_FltXAllU_ClEff As DataItemFlt
    Private WithEvents m_LblXAllU_ClEffUnits As DataItemStr
    Private m_LblXAllU_HtEff As DataItemStatic
    Private WithEvents m_FltXAllU_HtEff As DataItemFlt
    Private WithEvents m_LblXAllU_HtEffUnits As DataItemStr
    Private m_LblXAllU_OverallCap As DataItemStatic
    Private WithEvents m_FltXAllU_OverallCap As DataItemFlt
    Private m_LblXAllU_OverallCapUnits As DataItemStatic
    ''' <summary>
    ''' Only slots 0 to 2 are created in the constructor, so slot 3 stays Nothing and reading it
    ''' through the indexer returns Nothing.
    ''' </summary>
    Private m_RayLblXAllU_Messages(MaxMessages) As DataItemStr
    Private m_LblXAllU_MessagesUnits As DataItemStatic
    ''' <summary>
    ''' Declared with bound MaxUnits, so it has 16 slots; slots 0 to 14 are created with New
    ''' directly instead of through AddDataItem, and slot 15 stays Nothing.
    ''' </summary>
    Private m_RayIntXUnit_Count(MaxUnits) As DataItemInt
    '''Replacement
    Private m_LblRALLU_Title As DataItemStatic
    Private WithEvents m_LstRWSHP_LoopFlow As DataItemList
    Private WithEvents m_LstRWSHP_PumpCtrl As DataItemList
    Private WithEvents m_StrPmpCntrlP As DataItemStr
    Private m_LblRALLU_ClEff As DataItemStatic
    Private WithEvents m_FltRALLU_ClEff As DataItemFlt
    Private WithEvents m_LblRALLU_ClEffUnits As DataItemStr
    Private m_LblRAllU_HtEff As DataItemStatic
    Private WithEvents m_FltRAllU_HtEff As DataItemFlt
    Private WithEvents m_LblRAllU_HtEffUnits As DataItemStr
    Private m_LblRALLU_OverallCap As DataItemStatic
    Private WithEvents m_FltRALLU_OverallCap As DataItemFlt
    Private m_LblRALLU_OverallCapUnits As DataItemStatic
    Private m_RayLblRALLU_Messages(MaxMessages) As DataItemStr
    Private m_LblRALLU_MessagesUnits As DataItemStatic
    Private m_RayIntRUnit_Count(MaxUnits) As DataItemInt
    '''Code Baseline
    Private m_LblCALLU_Title As DataItemStatic
    ''' <summary>
    ''' The code baseline has no lists of its own; its loop flow and pump control are string items
    ''' built from the existing-side lists in the constructor.
    ''' </summary>
    Private m_StrCWSHP_LoopFlow As DataItemStr
    Private m_StrCWSHP_PumpCtrl As DataItemStr
    Private m_LblCALLU_ClEff As DataItemStatic
    Private WithEvents m_FltCALLU_ClEff As DataItemFlt
    Private WithEvents m_LblCALLU_ClEffUnits As DataItemStr
    Private m_LblCALLU_Message As DataItemStatic

#End Region

#Region "Data Members - Properties"
    ''Package
    Public ReadOnly Property LblPkg_MeasureArea() As DataItemStatic
        Get
            Return m_LblPkg_MeasureArea
        End Get
    End Property
    Public ReadOnly Property IntPkg_MeasureArea() As DataItemFlt
        Get
            Return m_FltPkg_MeasureArea
        End Get
    End Property
    Public ReadOnly Property LblPkg_EffProgram() As DataItemStatic
        Get
            Return m_LblPkg_EffProgram
        End Get
    End Property
    Public ReadOnly Property IntPkg_EffProgram() As DataItemInt
        Get
            Return m_IntPkg_EffProgram
        End Get
    End Property
    Public ReadOnly Property LblCAllU_EconoReqd() As DataItemStatic
        Get
            Return m_LblCAllU_EconoReqd
        End Get
    End Property
    Public ReadOnly Property LstCAllU_EconoReqd() As DataItemList
        Get
            Return m_LstCAllU_EconoReqd
        End Get
    End Property
    'Existing
    Public ReadOnly Property LstXWSHP_LoopFlow() As DataItemList
        Get
            Return m_LstXWSHP_LoopFlow
        End Get
    End Property
    Public ReadOnly Property LstXWSHP_PumpCtrl() As DataItemList
        Get
            Return m_LstXWSHP_PumpCtrl
        End Get
    End Property
    Public ReadOnly Property LblXALLU_Title() As DataItemStatic
        Get
            Return m_LblXALLU_Title
        End Get
    End Property
    Public ReadOnly Property LblXAllU_ClEff() As DataItemStatic
        Get
            Return m_LblXAllU_ClEff
        End Get
    End Property
    Public ReadOnly Property FltXAllU_ClEff() As DataItemFlt
        Get
            Return m_FltXAllU_ClEff
        End Get
    End Property
    Public ReadOnly Property LblXAllU_ClEffUnits() As DataItemStr
        Get
            Return m_LblXAllU_ClEffUnits
        End Get
    End Property
    Public ReadOnly Property LblXAllU_HtEff() As DataItemStatic
        Get
            Return m_LblXAllU_HtEff
        End Get
    End Property
    Public ReadOnly Property FltXAllU_HtEff() As DataItemFlt
        Get
            Return m_FltXAllU_HtEff
        End Get
    End Property
    Public ReadOnly Property LblXAllU_HtEffUnits() As DataItemStr
        Get
            Return m_LblXAllU_HtEffUnits
        End Get
    End Property
    Public ReadOnly Property LblXAllU_OverallCap() As DataItemStatic
        Get
            Return m_LblXAllU_OverallCap
        End Get
    End Property
    Public ReadOnly Property FltXAllU_OverallCap() As DataItemFlt
        Get
            Return m_FltXAllU_OverallCap
        End Get
    End Property
    Public ReadOnly Property LblXAllU_OverallCapUnits() As DataItemStatic
        Get
            Return m_LblXAllU_OverallCapUnits
        End Get
    End Property
    Default Public ReadOnly Property RayLblXAllU_Messages(ByVal Index As Int32) As DataItemStr
        Get
            Return m_RayLblXAllU_Messages(Index)
        End Get
    End Property
    Public ReadOnly Property LblXAllU_MessagesUnits() As DataItemStatic
        Get
            Return m_LblXAllU_MessagesUnits
        End Get
    End Property
    ''' <summary>
    ''' Valid indexes with a created item are 0 to MaxUnits - 1; index MaxUnits returns Nothing, and
    ''' anything outside 0 to MaxUnits raises an index error.
    ''' </summary>
    Public ReadOnly Property RayIntXUnit_Count(ByVal Index As Int32) As DataItemInt
        Get
            Return m_RayIntXUnit_Count(Index)
        End Get
    End Property
    'Replacement
    Public ReadOnly Property LstRWSHP_LoopFlow() As DataItemList
        Get
            Return m_LstRWSHP_LoopFlow
        End Get
    End Property
    Public ReadOnly Property LstRWSHP_PumpCtrl() As DataItemList
        Get
            Return m_LstRWSHP_PumpCtrl
        End Get
    End Property
    Public ReadOnly Property LblRALLU_Title() As DataItemStatic
        Get
            Return m_LblRALLU_Title
        End Get
    End Property
    Public ReadOnly Property LblRALLU_ClEff() As DataItemStatic
        Get
            Return m_LblRALLU_ClEff
        End Get
    End Property
    Public ReadOnly Property FltRALLU_ClEff() As DataItemFlt
        Get
            Return m_FltRALLU_ClEff
        End Get
    End Property
    Public ReadOnly Property LblRALLU_ClEffUnits() As DataItemStr
        Get
            Return m_LblRALLU_ClEffUnits
        End Get
    End Property
    Public ReadOnly Property LblRALLU_HtEff() As DataItemStatic
        Get
            Return m_LblRAllU_HtEff
        End Get
    End Property
    Public ReadOnly Property FltRALLU_HtEff() As DataItemFlt
        Get
            Return m_FltRAllU_HtEff
        End Get
    End Property
    Public ReadOnly Property LblRALLU_HtEffUnits() As DataItemStr
        Get
            Return m_LblRAllU_HtEffUnits
        End Get
    End Property
    Public ReadOnly Property LblRALLU_OverallCap() As DataItemStatic
        Get
            Return m_LblRALLU_OverallCap
        End Get
    End Property
    Public ReadOnly Property FltRALLU_OverallCap() As DataItemFlt
        Get
            Return m_FltRALLU_OverallCap
        End Get
    End Property
    Public ReadOnly Property LblRALLU_OverallCapUnits() As DataItemStatic
        Get
            Return m_LblRALLU_OverallCapUnits
        End Get
    End Property
    Public ReadOnly Property RayLblRALLU_Messages(ByVal Index As Int32) As DataItemStr
        Get
            Return m_RayLblRALLU_Messages(Index)
        End Get
    End Property
    Public ReadOnly Property LblRALLU_MessagesUnits() As DataItemStatic
        Get
            Return m_LblRALLU_MessagesUnits
        End Get
    End Property
    Public ReadOnly Property RayIntRUnit_Count(ByVal Index As Int32) As DataItemInt
        Get
            Return m_RayIntRUnit_Count(Index)
        End Get
    End Property
    'Code Baseline
    Public ReadOnly Property LblCALLU_Title() As DataItemStatic
        Get
            Return m_LblCALLU_Title
        End Get
    End Property
    Public ReadOnly Property StrCWSHP_LoopFlow() As DataItemStr
        Get
            Return m_StrCWSHP_LoopFlow
        End Get
    End Property
    Public ReadOnly Property StrCWSHP_PumpCtrl() As DataItemStr
        Get
            Return m_StrCWSHP_PumpCtrl
        End Get
    End Property
    Public ReadOnly Property LblCALLU_ClEff() As DataItemStatic
        Get
            Return m_LblCALLU_ClEff
        End Get
    End Property
    Public ReadOnly Property FltCALLU_ClEff() As DataItemFlt
        Get
            Return m_FltCALLU_ClEff
        End Get
    End Property
    Public ReadOnly Property LblCALLU_ClEffUnits() As DataItemStr
        Get
            Return m_LblCALLU_ClEffUnits
        End Get
    End Property
    Public ReadOnly Property LblCALLU_Message() As DataItemStatic
        Get
            Return m_LblCALLU_Message
        End Get
    End Property

#End Region

    Public Sub New(ByRef Project As BuildingProject)
        ' The base class receives the HVAC split/package category and this measure's ID before any
        ' data item is created.
        MyBase.New(MeasureCategory.HVACSplitPackage, MeasureID.ID_HVS_HEWSHP)
        m_LblPkg_MeasureArea = New DataItemStatic("Area Served:")
        m_LblPkg_EffProgram = New DataItemStatic("Program:")
        m_LblCAllU_EconoReqd = New DataItemStatic("Economizer:")
        ' AddDataItem receives the field itself plus a new item keyed by its "DEERProto:" name, so
        ' the field is used only after this call has been made.
        AddDataItem(m_FltPkg_MeasureArea, New DataItemFlt("DEERProto:Pkg_MeasureArea", m_Rule))
        AddDataItem(m_IntPkg_EffProgram, New DataItemInt("DEERProto:Pkg_EffProgram", m_Rule))
        AddDataItem(m_LstCAllU_EconoReqd, New DataItemList("DEERProto:CAllU_EconoReqd", m_Rule))
        m_LblXALLU_Title = New DataItemStatic("Existing WSHP Equipment")
        m_LblXAllU_ClEff = New DataItemStatic("Avg Cool Efficiency:")
        m_LblXAllU_HtEff = New DataItemStatic("Avg Heat Efficiency:")
        m_LblXAllU_OverallCap = New DataItemStatic("Overall Capacity:")
        m_LblXAllU_OverallCapUnits = New DataItemStatic("tons")
        m_LblXAllU_MessagesUnits = New DataItemStatic("sf/ton")
        ' The loop flow list is built with Nothing in the slot where the pump control list and
        ' pump control string receive the loop flow list, so loop flow is the root of this chain.
        AddDataItem(m_LstXWSHP_LoopFlow, New DataItemList("DEERProto:XWSHP_LoopFlow", m_Rule, Nothing, 0, 0))
        AddDataItem(m_LstXWSHP_PumpCtrl, New DataItemList("DEERProto:XWSHP_PumpCtrl", m_Rule, m_LstXWSHP_LoopFlow, 0, 0))
        ' This string item uses the same key as the pump control list on the previous line and is
        ' built from the same loop flow list.
        AddDataItem(m_StrPmpCntrl, New DataItemStr("DEERProto:XWSHP_PumpCtrl", m_Rule, m_LstXWSHP_LoopFlow, 0, 0))
        AddDataItem(m_FltXAllU_ClEff, New DataItemFlt("DEERProto:XAllU_ClEff", m_Rule, , , , 2))
        AddDataItem(m_LblXAllU_ClEffUnits, New DataItemStr("DEERProto:XAllU_ClEffUnits", m_Rule))
        AddDataItem(m_FltXAllU_HtEff, New DataItemFlt("DEERProto:XAllU_HtEff", m_Rule, , , , 2))
        AddDataItem(m_LblXAllU_HtEffUnits, New DataItemStr("DEERProto:XAllU_HtEffUnits", m_Rule))
        ' Overall capacity is built with the measure area item, so m_FltPkg_MeasureArea must
        ' already be set here; area is added first in the constructor.
        AddDataItem(m_FltXAllU_OverallCap, New DataItemFlt("DEERProto:XAllU_OverallCap", m_Rule, m_FltPkg_MeasureArea, , , 0))
        Dim Index As Int32
        For Index = 0 To 2
            AddDataItem(m_RayLblXAllU_Messages(Index), New DataItemStr("DEERProto:XAllU_Messages", m_Rule, m_FltXAllU_OverallCap, , Index))
        Next
        Dim Cntr As Int32
        ' Each unit-count item shares the key "DEERProto:XUnit_Count" and is told its slot by
        ' Cntr; for example Cntr = 4 makes the item for unit 4.
        For Cntr = 0 To MaxUnits - 1
            m_RayIntXUnit_Count(Cntr) = New DataItemInt("DEERProto:XUnit_Count", m_Rule, , , Cntr)
        Next
        m_LblRALLU_Title = New DataItemStatic("Replacement WSHP Equipment")
        m_LblRALLU_ClEff = New DataItemStatic("Avg Cool Efficiency:")
        m_LblRAllU_HtEff = New DataItemStatic("Avg Heat Efficiency:")
        m_LblRALLU_OverallCap = New DataItemStatic("Overall Capacity:")
        m_LblRALLU_OverallCapUnits = New DataItemStatic("tons")
        m_LblRALLU_MessagesUnits = New DataItemStatic("sf/ton")
        AddDataItem(m_LstRWSHP_LoopFlow, New DataItemList("DEERProto:RWSHP_LoopFlow", m_Rule, Nothing, 0, 0))
        AddDataItem(m_LstRWSHP_PumpCtrl, New DataItemList("DEERProto:RWSHP_PumpCtrl", m_Rule, m_LstRWSHP_LoopFlow, 0, 0))
        AddDataItem(m_StrPmpCntrlP, New DataItemStr("DEERProto:RWSHP_PumpCtrl", m_Rule, m_LstRWSHP_LoopFlow, 0, 0))
        ' Registers the replacement pump control string as a dependency of the replacement pump
        ' control list, using an array with that single item.
        m_LstRWSHP_PumpCtrl.RegisterDependency(New System.ComponentModel.INotifyPropertyChanged() {m_StrPmpCntrlP})
        AddDataItem(m_FltRALLU_ClEff, New DataItemFlt("DEERProto:RAllU_ClEff", m_Rule, , , , 2))
        AddDataItem(m_LblRALLU_ClEffUnits, New DataItemStr("DEERProto:RAllU_ClEffUnits", m_Rule))
        AddDataItem(m_FltRAllU_HtEff, New DataItemFlt("DEERProto:RAllU_HtEff", m_Rule, , , , 2))
        AddDataItem(m_LblRAllU_HtEffUnits, New DataItemStr("DEERProto:RAllU_HtEffUnits", m_Rule))
        ' Like the existing side, replacement capacity is tied to the same measure area item, so
        ' one area value feeds both capacity figures.
        AddDataItem(m_FltRALLU_OverallCap, New DataItemFlt("DEERProto:RAllU_OverallCap", m_Rule, m_FltPkg_MeasureArea, , , 0))
        For Index = 0 To 2
            AddDataItem(m_RayLblRALLU_Messages(Index), New DataItemStr("DEERProto:RAllU_Messages", m_Rule, m_FltRALLU_OverallCap, , Index))
        Next
        For Cntr = 0 To MaxUnits - 1
            m_RayIntRUnit_Count(Cntr) = New DataItemInt("DEERProto:RUnit_Count", m_Rule, , , Cntr)
        Next
        m_LblCALLU_Title = New DataItemStatic("Code Baseline WSHP Equipment")
        m_LblCALLU_ClEff = New DataItemStatic("Equip. Efficiency:")
        m_LblCALLU_Message = New DataItemStatic("(same capacity as replacement units)")
        AddDataItem(m_StrCWSHP_LoopFlow, New DataItemStr("DEERProto:CWSHP_LoopFlow", m_Rule, m_LstXWSHP_LoopFlow, 0, 0))  'locked to existing system
        ' Baseline pump control is built from the existing pump control list, matching the loop
        ' flow on the line above.
        AddDataItem(m_StrCWSHP_PumpCtrl, New DataItemStr("DEERProto:CWSHP_PumpCtrl", m_Rule, m_LstXWSHP_PumpCtrl, 0, 0))
        ' Baseline efficiency and its units are built from the replacement items, not the existing
        ' ones, which matches the "same capacity as replacement units" label.
        AddDataItem(m_FltCALLU_ClEff, New DataItemFlt("DEERProto:CAllU_ClEff", m_Rule, m_FltRALLU_ClEff, , , 2))
        AddDataItem(m_LblCALLU_ClEffUnits, New DataItemStr("DEERProto:CAllU_ClEffUnits", m_Rule, m_LblRALLU_ClEffUnits))

        ' Must come last: LoadDataSource reads every field and array slot set above, so moving it
        ' earlier would hit items that are still Nothing.
        LoadDataSource()
    End Sub

    ''' <summary>
    ''' The sender argument is not read; every call re-derives all enabled states from current
    ''' values, which is why LoadDataSource can pass Nothing.
    ''' </summary>
    Public Overrides Sub RefreshEnabledStatus(ByRef sender As DataItem)
        ' While change processing is suspended this does nothing, so states are only applied once
        ' processing resumes.
        If IsChangeProcessingSuspended = False Then
            'Existing
            Dim state As Boolean
            ' A value of 0 or below disables the label, the value and the units together; for
            ' example, cool efficiency 0 disables all three cool-efficiency items.
            state = (m_FltXAllU_ClEff.Value > 0)
            m_LblXAllU_ClEff.Enabled = state
            m_FltXAllU_ClEff.Enabled = state
            m_LblXAllU_ClEffUnits.Enabled = state

            state = (m_FltXAllU_HtEff.Value > 0)
            m_LblXAllU_HtEff.Enabled = state
            m_FltXAllU_HtEff.Enabled = state
            m_LblXAllU_HtEffUnits.Enabled = state

            state = (m_FltXAllU_OverallCap.Value > 0)
            m_LblXAllU_OverallCap.Enabled = state
            m_FltXAllU_OverallCap.Enabled = state
            m_LblXAllU_OverallCapUnits.Enabled = state

            ' Reuses the capacity state, so messages need both a positive capacity and a positive
            ' area; for example, capacity 12.5 with area 0 disables the messages and the sf/ton
            ' label.
            state = state And (m_FltPkg_MeasureArea.Value > 0)
            m_LblXAllU_MessagesUnits.Enabled = state
            m_RayLblXAllU_Messages(0).Enabled = state
            'Replacement
            state = (m_FltRALLU_ClEff.Value > 0)
            m_LblRALLU_ClEff.Enabled = state
            m_FltRALLU_ClEff.Enabled = state
            m_LblRALLU_ClEffUnits.Enabled = state

            state = (m_FltRAllU_HtEff.Value > 0)
            m_LblRAllU_HtEff.Enabled = state
            m_FltRAllU_HtEff.Enabled = state
            m_LblRAllU_HtEffUnits.Enabled = state

            state = (m_FltRALLU_OverallCap.Value > 0)
            m_LblRALLU_OverallCap.Enabled = state
            m_FltRALLU_OverallCap.Enabled = state
            m_LblRALLU_OverallCapUnits.Enabled = state

            state = state And (m_FltPkg_MeasureArea.Value > 0)
            m_LblRALLU_MessagesUnits.Enabled = state
            m_RayLblRALLU_Messages(0).Enabled = state
            'Code Baseline
            state = (m_FltCALLU_ClEff.Value > 0)
            m_LblCALLU_Title.Enabled = state
            m_LblCALLU_ClEff.Enabled = state
            m_LblCALLU_Message.Enabled = state
            m_FltCALLU_ClEff.Enabled = state
            m_LblCALLU_ClEffUnits.Enabled = state
        End If
    End Sub

    ''' <summary>
    ''' The base checks run first; then the existing capacity is checked before the replacement one,
    ''' so when both are 0 only the existing-equipment error is thrown.
    ''' </summary>
    Public Overrides Sub Validate()
        MyBase.Validate()
        ' Not (x > 0) is true for zero and for negative values, so any non-positive capacity
        ' fails.
        If Not m_FltXAllU_OverallCap.Value > 0 Then
            Throw New DataValidationException("No Existing HVAC equipment has been defined.")
        End If
        If Not m_FltRALLU_OverallCap.Value > 0 Then
            Throw New DataValidationException("No Replacement HVAC equipment has been defined.")
        End If
    End Sub

    Public Sub LoadGeneralDataSource()
        m_FltPkg_MeasureArea.LoadDataSource(True)
        m_IntPkg_EffProgram.LoadDataSource(True)
        ' Set after loading the program item, so the program value ends as 1 whatever the load
        ' produced.
        m_IntPkg_EffProgram.Value = 1
        m_LstCAllU_EconoReqd.LoadDataSource(True)
        ' Only the loop flow items are loaded here; the pump control lists and strings are not
        ' loaded by any of these load methods.
        m_LstXWSHP_LoopFlow.LoadDataSource(True)
        m_LstRWSHP_LoopFlow.LoadDataSource(True)
        m_StrCWSHP_LoopFlow.LoadDataSource(True)
    End Sub

    ''' <summary>
    ''' Loads the existing efficiency, units and capacity before the three message lines that are
    ''' built from that capacity.
    ''' </summary>
    Public Sub LoadExistingDataSource()
        m_FltXAllU_ClEff.LoadDataSource(True)
        m_LblXAllU_ClEffUnits.LoadDataSource(True)
        m_FltXAllU_HtEff.LoadDataSource(True)
        m_LblXAllU_HtEffUnits.LoadDataSource(True)
        m_FltXAllU_OverallCap.LoadDataSource(True)
        Dim Index As Int32
        For Index = 0 To 2
            m_RayLblXAllU_Messages(Index).LoadDataSource(True)
        Next
    End Sub
    ''' <summary>
    ''' Mirrors LoadExistingDataSource for the replacement items, loading capacity before its three
    ''' message lines.
    ''' </summary>
    Public Sub LoadReplacementDataSource()
        m_FltRALLU_ClEff.LoadDataSource(True)
        m_LblRALLU_ClEffUnits.LoadDataSource(True)
        m_FltRAllU_HtEff.LoadDataSource(True)
        m_LblRAllU_HtEffUnits.LoadDataSource(True)
        m_FltRALLU_OverallCap.LoadDataSource(True)
        Dim Index As Int32
        For Index = 0 To 2
            m_RayLblRALLU_Messages(Index).LoadDataSource(True)
        Next
    End Sub
    ''' <summary>
    ''' Loads every item as one batch: unit counts first, then general, existing and replacement
    ''' items, then recomputes enabled states.
    ''' </summary>
    Public Overrides Sub LoadDataSource()
        ' Suspends change processing so that RefreshEnabledStatus does nothing during the load.
        SuspendChangeProcessing()
        Dim Cntr As Int32
        ' This loop must cover the same range the constructor fills, or it calls LoadDataSource
        ' on an element that was never created.
        For Cntr = 0 To MaxUnits - 1
            m_RayIntXUnit_Count(Cntr).LoadDataSource(True)
            m_RayIntRUnit_Count(Cntr).LoadDataSource(True)
        Next
        ' General items include the measure area, which the existing and replacement capacity
        ' items are built from, so it is loaded before them.
        LoadGeneralDataSource()
        LoadExistingDataSource()
        LoadReplacementDataSource()
        ' Resume must come before the refresh call below, because RefreshEnabledStatus does
        ' nothing while processing is suspended.
        ResumeChangeProcessing()
        ' Passes Nothing as sender because the refresh reads only current values; this applies the
        ' enabled states for the newly loaded data.
        RefreshEnabledStatus(Nothing)
    End Sub

End Class
End Namespace
