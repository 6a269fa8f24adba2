' Sets up a measure's data items and how they depend on each other. There are three parallel
' groups of water-condenser items: a list-based group and a string-based group built with 5 in one
' constructor position, and a list-based group built with 10 there. In each group the label,
' temperature and capacity-control items hang off the group's temperature-control item. There is
' also a fan motor table of count and power items, where each slot depends on the next higher
' slot, plus two totals fed from slot 0 that are registered on each other. LoadDataSource loads
' the heads of these chains with change processing suspended, then RefreshEnabledStatus enables
' the condenser items only while the power total is above zero.
Imports System.ComponentModel
Imports EngageAPI.Data

Namespace Measures


Public Class HVM_VSDTowerFans
    Inherits Measure

    ''' <summary>
    ''' MaxIndex is the highest slot the constructor loop fills and the slot LoadDataSource loads,
    ''' so the motor chain is headed there.
    ''' </summary>
    Private Enum FanMotorTable As Integer
        MaxSize = 20
        MaxIndex = 19
    End Enum

#Region "Controls"

    '***** Text Controls *****
    Private m_LblVMtr_CountSum As DataItemStatic
    Private m_LblVMtr_HPxCntSum As DataItemStatic

    '***** Data Items *****
    Private m_IntMtrCount(FanMotorTable.MaxSize) As DataItemInt
    Private m_FltMtrPower(FanMotorTable.MaxSize) As DataItemFlt

    ''' <summary>
    ''' Totals declared WithEvents; the constructor also registers them on each other.
    ''' </summary>
    Private WithEvents m_FltVMtr_CountSum As DataItemFlt
    Private WithEvents m_FltVMtr_HPxCntSum As DataItemFlt

    ''' <summary>
    ''' The baseline group uses a list item as its temperature control; the group below uses a
    ''' string item for the same key.
    ''' </summary>
    Private WithEvents m_ListWCondTempCtrlBase As DataItemList
    Private WithEvents m_LabelWCondTempLabelBase As DataItemStr
    Private WithEvents m_FltWCondTemperatureBase As DataItemFlt
    Private WithEvents m_ListWCondCapControlBase As DataItemList
    Private WithEvents m_StrWCondTempCtrlBaseCode As DataItemStr
    Private WithEvents m_LabelWCondTempLabelBaseCode As DataItemStr
    Private WithEvents m_FltWCondTemperatureBaseCode As DataItemFlt
    Private WithEvents m_StrWCondCapControlBaseCode As DataItemStr
    ''' <summary>
    ''' The measure group reuses the same keys as the baseline groups and differs only in passing 10
    ''' where they pass 5.
    ''' </summary>
    Private WithEvents m_ListWCondTempCtrlMsr As DataItemList
    Private WithEvents m_LabelWCondTempLabelMsr As DataItemStr
    Private WithEvents m_FltWCondTemperatureMsr As DataItemFlt
    Private WithEvents m_ListWCondCapControlMsr As DataItemList

#End Region

    Public Sub New()
        MyBase.New(MeasureCategory.HVACMiscellaneous, MeasureID.ID_HVM_VSDTowerFans)

        ' The temperature-control item must be added before the three items that take it as an
        ' argument, or they would receive Nothing.
        AddDataItem(m_ListWCondTempCtrlBase, New DataItemList("PrimWiz:WCondTempCtrl", m_Rule))
        AddDataItem(m_LabelWCondTempLabelBase, New DataItemStr("PrimWiz:WCondTempLabel", m_Rule, m_ListWCondTempCtrlBase))
        AddDataItem(m_FltWCondTemperatureBase, New DataItemFlt("PrimWiz:WCondTemperature", m_Rule, m_ListWCondTempCtrlBase, 0, 0, 1))
        AddDataItem(m_ListWCondCapControlBase, New DataItemList("PrimWiz:WCondCapControl", m_Rule, m_ListWCondTempCtrlBase))

        AddDataItem(m_StrWCondTempCtrlBaseCode, New DataItemStr("PrimWiz:WCondTempCtrl", m_Rule, , , 5))
        AddDataItem(m_LabelWCondTempLabelBaseCode, New DataItemStr("PrimWiz:WCondTempLabel", m_Rule, m_StrWCondTempCtrlBaseCode, , 5))
        AddDataItem(m_FltWCondTemperatureBaseCode, New DataItemFlt("PrimWiz:WCondTemperature", m_Rule, m_StrWCondTempCtrlBaseCode, , 5, 1))
        AddDataItem(m_StrWCondCapControlBaseCode, New DataItemStr("PrimWiz:WCondCapControl", m_Rule, m_StrWCondTempCtrlBaseCode, , 5))

        AddDataItem(m_ListWCondTempCtrlMsr, New DataItemList("PrimWiz:WCondTempCtrl", m_Rule, , , 10))
        AddDataItem(m_LabelWCondTempLabelMsr, New DataItemStr("PrimWiz:WCondTempLabel", m_Rule, m_ListWCondTempCtrlMsr, , 10))
        AddDataItem(m_FltWCondTemperatureMsr, New DataItemFlt("PrimWiz:WCondTemperature", m_Rule, m_ListWCondTempCtrlMsr, , 10, 1))
        AddDataItem(m_ListWCondCapControlMsr, New DataItemList("PrimWiz:WCondCapControl", m_Rule, m_ListWCondTempCtrlMsr, , 10))

        m_LblVMtr_CountSum = New DataItemStatic("Total Fan Motor Count:")
        m_LblVMtr_HPxCntSum = New DataItemStatic("Total Fan Motor Power:")
        ' Both stay Nothing on the first pass (idx 19), so the top slot is built with no item to
        ' depend on.
        Dim intMtrCountNextInLoop As DataItemInt = Nothing
        Dim fltMtrPowerNextInLoop As DataItemFlt = Nothing
        ' Going downward matters because m_IntMtrCount(idx + 1) must already exist when passed in.
        ' A forward loop would pass the still-empty element, i.e. Nothing. Trace: 19 gets Nothing,
        ' 18 gets slot 19, and so on down to 0, which gets slot 1.
        For idx As Short = FanMotorTable.MaxIndex To 0 Step -1
            'Be sure to iterate backwards, adding dependencies starting with the last index of the motor tables
            ' moving down to index 0.  The purpose is to create a chain of dependencies where each item is dependent on
            ' the item at [idx + 1]
            If idx < FanMotorTable.MaxIndex Then
                intMtrCountNextInLoop = m_IntMtrCount(idx + 1)
                fltMtrPowerNextInLoop = m_FltMtrPower(idx + 1)
            End If
            ' The slot number goes into the same argument position where the condenser groups pass
            ' 5 or 10. Power items also pass 2 as the last argument, while count items pass
            ' nothing there.
            AddDataItem(m_FltMtrPower(idx), New DataItemFlt("DEERProto:VMtr_HP", m_Rule, fltMtrPowerNextInLoop, 0, idx, 2))
            AddDataItem(m_IntMtrCount(idx), New DataItemInt("DEERProto:VMtr_Count", m_Rule, intMtrCountNextInLoop, , idx))
        Next

        ' Slot 0 is the far end of each motor chain, so the totals are attached there and not to a
        ' particular higher slot.
        AddDataItem(m_FltVMtr_CountSum, New DataItemFlt("DEERProto:VMtr_CountSum", m_Rule, m_IntMtrCount(0)))
        AddDataItem(m_FltVMtr_HPxCntSum, New DataItemFlt("DEERProto:VMtr_HPxCntSum", m_Rule, m_FltMtrPower(0), , , 1))
        ' Each total is registered on the other through INotifyPropertyChanged, so a change to
        ' either one is seen by its partner.
        m_FltVMtr_HPxCntSum.RegisterDependency(New System.ComponentModel.INotifyPropertyChanged() {m_FltVMtr_CountSum})
        m_FltVMtr_CountSum.RegisterDependency(New System.ComponentModel.INotifyPropertyChanged() {m_FltVMtr_HPxCntSum})


        ' Runs only after every item above exists, because it loads items built earlier in this
        ' constructor.
        Me.LoadDataSource()
    End Sub

#Region "Controls"
    '***** Text Controls *****
    Public ReadOnly Property LblVMtr_CountSum() As DataItemStatic
        Get
            Return m_LblVMtr_CountSum
        End Get
    End Property

    Public ReadOnly Property LblVMtr_HPxCntSum() As DataItemStatic
        Get
            Return m_LblVMtr_HPxCntSum
        End Get
    End Property
    '***** Data Item Table Definitions *****
    Public ReadOnly Property MaxMotorTableSize() As Integer
        Get
            ' Lets callers size or bound loops over the motor table without seeing the private
            ' enum.
            Return FanMotorTable.MaxSize
        End Get
    End Property
    Public ReadOnly Property MaxMotorTableIndex() As Integer
        Get
            Return FanMotorTable.MaxIndex
        End Get
    End Property

    '***** Data Items *****
    Default Public Property IntMtrCount(ByVal idx As Short) As DataItemInt
        Get
            Return m_IntMtrCount(idx)
        End Get
        Set(ByVal value As DataItemInt)
            m_IntMtrCount(idx) = value
        End Set
    End Property
    ''' <summary>
    ''' Same slot indexing as IntMtrCount, but for power items, and reached by name rather than as
    ''' the default.
    ''' </summary>
    Public Property FltMtrPower(ByVal idx As Short) As DataItemFlt
        Get
            Return m_FltMtrPower(idx)
        End Get

        Set(ByVal value As DataItemFlt)
            m_FltMtrPower(idx) = value
        End Set
    End Property
    Public ReadOnly Property FltVMtr_CountSum() As DataItemFlt
        Get
            Return m_FltVMtr_CountSum
        End Get
    End Property
    Public ReadOnly Property FltVMtr_HPxCntSum() As DataItemFlt
        Get
            Return m_FltVMtr_HPxCntSum
        End Get
    End Property
    Public ReadOnly Property ListWCondTempCtrlBase() As DataItemList
        Get
            Return m_ListWCondTempCtrlBase
        End Get
    End Property
    Public ReadOnly Property LabelWCondTempLabelBase() As DataItemStr
        Get
            Return m_LabelWCondTempLabelBase
        End Get
    End Property
    Public ReadOnly Property FltWCondTemperatureBase() As DataItemFlt
        Get
            Return m_FltWCondTemperatureBase
        End Get
    End Property
    Public ReadOnly Property ListWCondCapControlBase() As DataItemList
        Get
            Return m_ListWCondCapControlBase
        End Get
    End Property
    Public ReadOnly Property StrWCondTempCtrlBaseCode() As DataItemStr
        Get
            Return m_StrWCondTempCtrlBaseCode
        End Get
    End Property
    Public ReadOnly Property LabelWCondTempLabelBaseCode() As DataItemStr
        Get
            Return m_LabelWCondTempLabelBaseCode
        End Get
    End Property
    Public ReadOnly Property FltWCondTemperatureBaseCode() As DataItemFlt
        Get
            Return m_FltWCondTemperatureBaseCode
        End Get
    End Property
    Public ReadOnly Property StrWCondCapControlBaseCode() As DataItemStr
        Get
            Return m_StrWCondCapControlBaseCode
        End Get
    End Property
    Public ReadOnly Property ListWCondTempCtrlMsr() As DataItemList
        Get
            Return m_ListWCondTempCtrlMsr
        End Get
    End Property
    Public ReadOnly Property LabelWCondTempLabelMsr() As DataItemStr
        Get
            Return m_LabelWCondTempLabelMsr
        End Get
    End Property
    Public ReadOnly Property FltWCondTemperatureMsr() As DataItemFlt
        Get
            Return m_FltWCondTemperatureMsr
        End Get
    End Property
    Public ReadOnly Property ListWCondCapControlMsr() As DataItemList
        Get
            Return m_ListWCondCapControlMsr
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Skipped while change processing is suspended, which is why LoadDataSource calls it again
    ''' after resuming.
    ''' </summary>
    Public Overrides Sub RefreshEnabledStatus(ByRef sender As DataItem)
        If Me.IsChangeProcessingSuspended Then
            Return
        End If
        ' Example: a power total of 0 disables all nine items below, while 12.5 enables them. The
        ' three label items are never toggled here.
        Dim b As Boolean = m_FltVMtr_HPxCntSum.Value > 0
        Me.m_ListWCondTempCtrlBase.Enabled = b
        Me.m_FltWCondTemperatureBase.Enabled = b
        Me.m_ListWCondCapControlBase.Enabled = b
        Me.m_StrWCondTempCtrlBaseCode.Enabled = b
        Me.m_FltWCondTemperatureBaseCode.Enabled = b
        Me.m_StrWCondCapControlBaseCode.Enabled = b
        Me.m_ListWCondTempCtrlMsr.Enabled = b
        Me.m_FltWCondTemperatureMsr.Enabled = b
        Me.m_ListWCondCapControlMsr.Enabled = b
    End Sub

    ''' <summary>
    ''' Adds no checks of its own beyond the base measure.
    ''' </summary>
    Public Overrides Sub Validate()
        MyBase.Validate()
    End Sub

    ''' <summary>
    ''' Loads only the three temperature-control items and the top motor slots, the items the rest
    ''' were built to depend on.
    ''' </summary>
    Public Overrides Sub LoadDataSource()
        ' Suspending keeps RefreshEnabledStatus from running mid-load, so it runs once at the end
        ' against fully loaded values.
        SuspendChangeProcessing()

        Me.m_ListWCondTempCtrlBase.LoadDataSource(True)
        Me.m_StrWCondTempCtrlBaseCode.LoadDataSource(True)
        Me.m_ListWCondTempCtrlMsr.LoadDataSource(True)
        Me.m_IntMtrCount(FanMotorTable.MaxIndex).LoadDataSource(True)
        Me.m_FltMtrPower(FanMotorTable.MaxIndex).LoadDataSource(True)

        ResumeChangeProcessing()
        RefreshEnabledStatus(Nothing)
    End Sub


End Class

End Namespace
