Option Strict On
Option Explicit On

Namespace Data
''' <summary>
''' Because this inherits INotifyPropertyChanged, any item can be passed to another item's
''' RegisterDependency.
''' </summary>
Public Interface IDataItem
    Inherits System.ComponentModel.INotifyPropertyChanged, IDataValidate
    ''' <summary>
    ''' ParamArray lets callers list any number of sources, including none.
    ''' </summary>
    Sub RegisterDependency(ByVal ParamArray DependencyArray() As System.ComponentModel.INotifyPropertyChanged)
    ''' <summary>
    ''' DoNotify is optional and defaults to True.
    ''' </summary>
    Sub LoadDataSource(Optional ByVal DoNotify As Boolean = True)
    Sub ResetToDefault()
    ''' <summary>
    ''' Raised when the client (user) has initiated a change. This can be
    ''' used for data binding cross referencing or as a dirty flag.
    ''' </summary>
    ''' <param name="sender">The object sending the notification</param>
    ''' <param name="e">The event description as type PropertyChangedEventArgs</param>
    Event ChangeMadeByClient(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs)
    Sub SuspendChangeNotification()
    Sub ResumeChangeNotification()
End Interface
End Namespace
