Option Explicit On
Imports EngageAPI.Data

Namespace Measures
''' <summary>
''' Base of every measure: a data container like Stages.BuildingStage, holding the measure's items
''' under the measure-input rule.
''' </summary>
Public MustInherit Class Measure
    Implements IDataContainer

    ''' <summary>
    ''' Holds the items. The IDataContainer members below forward to it, except
    ''' OnChangeMadeByClient, LoadDataSource and RefreshEnabledStatus.
    ''' </summary>
    Protected m_DataContainer As DataContainer
    ''' <summary>
    ''' The rule name every derived item is created with. It is set in this constructor, so it is
    ''' ready before a derived constructor builds its items.
    ''' </summary>
    Protected m_Rule As String
    Private m_Category As MeasureCategory
    Private m_ID As MeasureID

    Public Sub New(ByVal Category As MeasureCategory, ByVal ID As MeasureID)
        m_Category = Category
        m_ID = ID
        m_Rule = "Msr_MeasureInput"
        ' Created last and handed this measure as its owner.
        m_DataContainer = New DataContainer(Me)
    End Sub

    Public ReadOnly Property ID() As MeasureID
        Get
            Return m_ID
        End Get
    End Property

    ''' <summary>
    ''' Overrides should call MyBase.Validate so the container still validates the items, as
    ''' HVS_HEAir_XEquip does.
    ''' </summary>
    Public Overridable Sub Validate() Implements IDataValidate.Validate
        Me.m_DataContainer.Validate()
    End Sub

    Public ReadOnly Property IsChangeProcessingSuspended() As Boolean Implements IDataContainer.IsChangeProcessingSuspended
        Get
            Return Me.m_DataContainer.IsChangeProcessingSuspended
        End Get
    End Property

    Public Sub SuspendChangeProcessing() Implements IDataContainer.SuspendChangeProcessing
        Me.m_DataContainer.SuspendChangeProcessing()
    End Sub

    Public Sub ResumeChangeProcessing() Implements IDataContainer.ResumeChangeProcessing
        Me.m_DataContainer.ResumeChangeProcessing()
    End Sub

    ''' <summary>
    ''' Any client change leads to a full RefreshEnabledStatus. DirectCast throws
    ''' InvalidCastException when sender is an object that is not a DataItem.
    ''' </summary>
    Public Overridable Sub OnChangeMadeByClient(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements IDataContainer.OnChangeMadeByClient
        Me.RefreshEnabledStatus(DirectCast(sender, DataItem))
    End Sub

    Public Sub AddDataItem(ByRef item As DataItem, ByRef newItem As DataItem) Implements IDataContainer.AddDataItem
        Me.m_DataContainer.AddDataItem(item, newItem)
    End Sub

    ' T names the item's value type only; the item is added like any other.
    Public Sub AddDataItem(Of T)(ByRef item As DataItem, ByRef newItem As DataItem)
        Me.m_DataContainer.AddDataItem(item, newItem)
    End Sub

    Public Sub AddDataItemHandler(ByRef item As DataItem) Implements IDataContainer.AddDataItemHandler
        Me.m_DataContainer.AddDataItemHandler(item)
    End Sub

    Public MustOverride Sub LoadDataSource() Implements IDataContainer.LoadDataSource

    Public Sub ResetToDefault() Implements IDataContainer.ResetToDefault
        Me.m_DataContainer.ResetToDefault()
    End Sub

    ''' <summary>
    ''' Overrides set each item's Enabled state and must handle a Nothing sender, which the overload
    ''' below and HVS_HEAir_XEquip.LoadDataSource pass.
    ''' </summary>
    Public MustOverride Sub RefreshEnabledStatus(ByRef sender As DataItem) Implements IDataContainer.RefreshEnabledStatus

    Public Sub RefreshEnabledStatus()
        RefreshEnabledStatus(Nothing)
    End Sub
End Class
End Namespace
