' Declares what a holder of data items offers: adding items, loading and resetting them,
' validation, suspending change processing, and a handler matching the items' client-change event.
Option Strict On
Option Explicit On
Namespace Data
Public Interface IDataContainer
    Inherits IDataValidate
    Sub AddDataItem(ByRef item As DataItem, ByRef newItem As DataItem)
    Sub AddDataItemHandler(ByRef item As DataItem)
    Sub LoadDataSource()
    Sub ResetToDefault()
    ReadOnly Property IsChangeProcessingSuspended() As Boolean
    Sub SuspendChangeProcessing()
    Sub ResumeChangeProcessing()
    Sub OnChangeMadeByClient(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs)
    Sub RefreshEnabledStatus(ByRef sender As DataItem)
End Interface
End Namespace
