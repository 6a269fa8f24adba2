Imports EngageAPI.Base

Namespace Data
    ''' <summary>
    ''' The data container is a collection of DataItems.  It is intended to be used
    ''' as a data source for a specific user interface.  
    ''' </summary>
    ''' <remarks>Only one management consideration: is it better for the data container to
    ''' parse the data and notify the interface, or is more efficient to notify specific 
    ''' dataitems who then go get what they need.  
    ''' 
    ''' The second option is better b/c it distributes the load of getting the information
    ''' across the various items.  If we pass a bulk set of information and parse it everytime 
    ''' we know it is a performance hit, who knows if it is a hit that we can live with so long
    ''' as it doesn't get used all the time.  
    ''' 
    ''' Could also fire every change event on every dataitem after we get a complete 
    ''' pass of the data.  This guarantees that all items are up to date and we only parse the input
    ''' pull once.  
    ''' </remarks>
    Public Class DataContainer
        Implements IDataContainer
        Private m_Parent As IDataContainer
        Private m_IsChangeProcessingSuspended As Boolean
        Private m_DataItems As Generic.List(Of DataItem)
        ''' <summary>
        ''' Parent must not be Nothing: LoadDataSource, RefreshEnabledStatus and unsuspended client
        ''' changes are all forwarded to it, and would throw NullReferenceException.
        ''' </summary>
        Public Sub New(ByRef Parent As IDataContainer)
            m_Parent = Parent
            m_IsChangeProcessingSuspended = False
            m_DataItems = New Generic.List(Of DataItem)
            m_DataItems.Clear()
        End Sub

        Public ReadOnly Property IsChangeProcessingSuspended() As Boolean Implements IDataContainer.IsChangeProcessingSuspended
            Get
                Return m_IsChangeProcessingSuspended
            End Get
        End Property

#Region "IDataValidator Members"

        Private m_validator As IDataValidator
        Public Property Validator() As IDataValidator
            Get
                Return m_validator
            End Get
            Set(ByVal value As IDataValidator)
                m_validator = value
            End Set
        End Property

        Private m_validateImmediate As Boolean = False
        Public Property ValidateImmediate() As Boolean
            Get
                Return m_validateImmediate
            End Get
            Set(ByVal value As Boolean)
                m_validateImmediate = value
            End Set
        End Property

        ''' <summary>
        ''' Disabled items are skipped; each enabled item validates its current Value.
        ''' </summary>
        Public Sub Validate() Implements IDataValidate.Validate
            Dim item As DataItem
            For Each item In m_DataItems
                If item.Enabled = True Then
                    item.Validate(item.Value)
                End If
            Next

        End Sub


#End Region

        Public Sub SuspendChangeProcessing() Implements IDataContainer.SuspendChangeProcessing
            m_IsChangeProcessingSuspended = True
        End Sub

        Public Sub ResumeChangeProcessing() Implements IDataContainer.ResumeChangeProcessing
            m_IsChangeProcessingSuspended = False
        End Sub

        ''' <summary>
        ''' While suspended, client changes are dropped, not queued; resuming does not replay them.
        ''' </summary>
        Public Sub OnChangeMadeByClient(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements IDataContainer.OnChangeMadeByClient
            If Not m_IsChangeProcessingSuspended Then
                m_Parent.OnChangeMadeByClient(sender, e)
            End If
        End Sub
        Public Sub RefreshEnabledStatus(ByRef sender As DataItem) Implements IDataContainer.RefreshEnabledStatus
            m_Parent.RefreshEnabledStatus(sender)
        End Sub

        ''' <summary>
        ''' item is ByRef, so the caller's own variable is set to newItem before the handler is
        ''' attached.
        ''' </summary>
        Public Sub AddDataItem(ByRef item As DataItem, ByRef newItem As DataItem) Implements IDataContainer.AddDataItem
            item = newItem
            Me.AddDataItemHandler(item)
        End Sub
        ''' <summary>
        ''' Adding the same item twice subscribes the handler twice and stores a duplicate, so each
        ''' client change of that item is forwarded twice.
        ''' </summary>
        Public Sub AddDataItemHandler(ByRef item As DataItem) Implements IDataContainer.AddDataItemHandler
            AddHandler item.ChangeMadeByClient, AddressOf Me.OnChangeMadeByClient
            m_DataItems.Add(item)
        End Sub

        Public Sub LoadDataSource() Implements IDataContainer.LoadDataSource
            m_Parent.LoadDataSource()
        End Sub


        ''' <summary>
        ''' Resets every item, disabled ones included; an exception from one item stops the
        ''' remaining ones.
        ''' </summary>
        Public Sub ResetToDefault() Implements IDataContainer.ResetToDefault
            Dim item As DataItem
            For Each item In m_DataItems
                item.ResetToDefault()
            Next
        End Sub
    End Class
End Namespace
