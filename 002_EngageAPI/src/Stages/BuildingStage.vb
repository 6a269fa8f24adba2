' Base for building stages: it meets the data-container contract by forwarding most calls to a
' DataContainer built with a reference to the stage. A client change first lets the subclass
' refresh enabled status, then marks the stage dirty; subclasses must also supply data loading.
Option Strict On
Option Explicit On
Imports EngageAPI.Data

Namespace Stages
Public MustInherit Class BuildingStage
    Implements IDataContainer
#Region "Constructor"
    Public Sub New(ByVal StageRule As String, ByRef Project As BuildingProject)
        m_StageRule = StageRule
        ' Created before anything else can run, since every delegating member below reads this
        ' field.
        m_DataContainer = New DataContainer(Me)
        ' A new stage starts clean; only a client change or the property setter makes it dirty.
        m_StageDataDirty = False
        m_BuildingProject = Project
    End Sub
#End Region
#Region "Fields"
    Protected m_DataContainer As DataContainer
    Protected m_StageRule As String
    Protected m_StageDataDirty As Boolean
    Protected m_BuildingProject As BuildingProject
    Private m_validator As Data.IDataValidator
    Private m_validateImmediate As Boolean = False
#End Region
#Region "Properties"

    <System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property StageRule() As String
        Get
            Return (m_StageRule)
        End Get
    End Property
    <System.ComponentModel.Browsable(False)> _
    Public Property StageDataDirty() As Boolean
        Get
            Return (m_StageDataDirty)
        End Get
        Set(ByVal value As Boolean)
            m_StageDataDirty = value
        End Set
    End Property
#End Region
#Region "Validation"
    Public Property ValidateImmediate() As Boolean
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
            ' do nothing
        End Set
    End Property

    Public Property Validator() As Data.IDataValidator
        Get
            Return Nothing
        End Get
        Set(ByVal value As Data.IDataValidator)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' Overridable so a subclass can add checks; the base version leaves all validation to the
    ''' container.
    ''' </summary>
    Public Overridable Sub Validate() Implements Data.IDataValidate.Validate
        Me.m_DataContainer.Validate()
    End Sub
#End Region
#Region "Data Change Coupling"
    <System.ComponentModel.Browsable(False)> _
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

    ' intercept data changes in children to set dirty data flags
    Public Overridable Sub OnChangeMadeByClient(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements IDataContainer.OnChangeMadeByClient
        ' DirectCast throws InvalidCastException if the sender is not a DataItem, so only items
        ' should raise this event here.
        Me.RefreshEnabledStatus(DirectCast(sender, DataItem))
        ' Set on every client change; in this class only the StageDataDirty setter clears it.
        m_StageDataDirty = True
    End Sub

    Public Sub AddDataItem(ByRef item As DataItem, ByRef newItem As DataItem) Implements IDataContainer.AddDataItem
        ' Both references are passed ByRef straight through, so any reassignment the container
        ' makes reaches the caller.
        Me.m_DataContainer.AddDataItem(item, newItem)
    End Sub

    Public Sub AddDataItemHandler(ByRef item As DataItem) Implements IDataContainer.AddDataItemHandler
        Me.m_DataContainer.AddDataItemHandler(item)
    End Sub
#End Region
#Region "Loading Data"
    ''' <summary>
    ''' Each stage subclass decides where its data comes from.
    ''' </summary>
    Public MustOverride Sub LoadDataSource() Implements IDataContainer.LoadDataSource
    Public Sub ResetToDefault() Implements IDataContainer.ResetToDefault
        Me.m_DataContainer.ResetToDefault()
    End Sub
    Public MustOverride Sub RefreshEnabledStatus(ByRef sender As DataItem) Implements IDataContainer.RefreshEnabledStatus
#End Region
  
End Class
End Namespace
