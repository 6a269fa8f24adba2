' Abstract base for one property of the native property database, holding the D2LSPC_BDBaseIO
' record that the API module reads and writes. Values move two ways: LoadDataSource pulls the
' record from the source and raises PropertyChanged, while a client edit through Text raises
' ChangeMadeByClient, which a DataContainer forwards to its parent. An item registered against
' other INotifyPropertyChanged sources reloads itself whenever one of them changes, with a guard
' against reentry. Subclasses supply Value.
Option Explicit On
Imports EngageAPI.Base
Imports System.ComponentModel

Namespace Data

    Public MustInherit Class DataItem
        Implements IDataItem, IDataValidator


#Region "member variables"
        ''' <summary>
        ''' The record is both this item's identity (name, component occurrence, instance) and its
        ''' current value and status, and it is what each API call receives.
        ''' </summary>
        Protected m_BDBData As Interop.D2LSPC_BDBaseIO
        Protected m_Enabled As Boolean
        ''' <summary>
        ''' Set only while OnPropertyChanged is reloading, so a dependency cycle can't reload this
        ''' item again inside its own reload.
        ''' </summary>
        Protected m_ProcessingEvent As Boolean
        ''' <summary>
        ''' One flag silences both PropertyChanged and ChangeMadeByClient.
        ''' </summary>
        Protected m_SuspendChangeNotification As Boolean
#End Region

#Region "Constructors"
        ''' <summary>
        ''' Replaces the whole record, so any value loaded before is gone until the next
        ''' LoadDataSource, and m_Enabled is left unchanged. Each call adds one more handler for
        ''' Dependency and removes none.
        ''' </summary>
        Protected Sub ReInitialize(ByVal Type As Interop.DataType, ByVal Name As String, ByVal StageRule As String, ByVal Dependency As System.ComponentModel.INotifyPropertyChanged, ByVal Component As Integer, ByVal Instance As Integer)
            m_BDBData = New Interop.D2LSPC_BDBaseIO

            m_BDBData.iStatus = Interop.PropertyStatus.UserDefined
            m_BDBData.sData = ""
            m_BDBData.lData = 0
            m_BDBData.fData = 0
            m_BDBData.IDataType = Type
            m_BDBData.sCompParam = Name
            m_BDBData.sRule = StageRule
            m_BDBData.iCompOccur = Component
            m_BDBData.iDBInstance = Instance
            m_ProcessingEvent = False
            m_SuspendChangeNotification = False
            If Not Dependency Is Nothing Then
                RegisterDependency(Dependency)
            End If
        End Sub

        Protected Sub New(ByVal Type As Interop.DataType, ByVal Name As String, ByVal StageRule As String, ByVal Dependency As System.ComponentModel.INotifyPropertyChanged, ByVal Component As Integer, ByVal Instance As Integer)
            ReInitialize(Type, Name, StageRule, Dependency, Component, Instance)
            ' Set after ReInitialize so the item starts enabled; the Enabled setter is bypassed,
            ' so no default is written and no event is raised.
            m_Enabled = True
        End Sub
#End Region

#Region "IDataItem Members"

        Public ReadOnly Property Type() As Interop.DataType
            Get
                Return m_BDBData.IDataType
            End Get
        End Property

        Public ReadOnly Property Name() As String
            Get
                Return m_BDBData.sCompParam
            End Get
        End Property

        Public ReadOnly Property Component() As Integer
            Get
                Return m_BDBData.iCompOccur
            End Get
        End Property

        Public Property Instance() As Integer
            Get
                Return m_BDBData.iDBInstance
            End Get
            Set(ByVal value As Integer)
                m_BDBData.iDBInstance = value
                ' Reloads the value for the new instance without raising PropertyChanged.
                LoadDataSource(False)
            End Set
        End Property

        Public Overridable Property Enabled() As Boolean
            Get
                Return m_Enabled
            End Get
            Set(ByVal value As Boolean)
                ' Only a real change does anything. Disabling writes the default back to the
                ' source and ignores any error, while enabling does not reload, so Value keeps
                ' whatever the record already holds.
                If value <> m_Enabled Then
                    m_Enabled = value
                    If Not m_Enabled Then
                        Try
                            API.SetBDBaseDataDefault(m_BDBData)
                        Catch ex As Exception
                            'do nothing
                        End Try
                    End If
                    NotifyPropertyChanged(New PropertyChangedEventArgs("Enabled"))
                End If
            End Set
        End Property

        Public MustOverride Property Value() As Object

        Public Overridable Property Text() As String
            Get
                ' A disabled item shows empty text whatever its stored value.
                If (Enabled) Then
                    Return Value.ToString
                Else
                    Return ""
                End If
            End Get
            Set(ByVal value As String)
                Me.Value = value
                ' The Value setter runs first, then the client-change event is raised with
                ' property name Value, not Text.
                NotifyChangeMadeByClient(New PropertyChangedEventArgs("Value"))
            End Set
        End Property
#End Region

#Region "IDataValidator Members"
        Protected m_validator As IDataValidator
        Public Property Validator() As IDataValidator
            Get
                Return m_validator
            End Get
            Set(ByVal value As IDataValidator)
                m_validator = value
            End Set
        End Property

        Protected m_validateImmediate As Boolean = False
        Public Property ValidateImmediate() As Boolean
            Get
                Return m_validateImmediate
            End Get
            Set(ByVal value As Boolean)
                m_validateImmediate = value
            End Set
        End Property

        Public Overridable Sub Validate(ByVal value As Object) Implements IDataValidator.Validate
            If Validator IsNot Nothing Then
                Validator.Validate(value)
            End If
        End Sub

        ''' <summary>
        ''' Hands the current Value to the overridable one-argument overload, so a subclass override
        ''' of that overload also covers this path.
        ''' </summary>
        Public Overridable Sub Validate() Implements IDataValidate.Validate
            If Validator IsNot Nothing Then
                Validate(Value)
            End If
        End Sub
#End Region


        Public Sub SuspendChangeNotification() Implements IDataItem.SuspendChangeNotification
            m_SuspendChangeNotification = True
        End Sub

        Public Sub ResumeChangeNotification() Implements IDataItem.ResumeChangeNotification
            m_SuspendChangeNotification = False
        End Sub

        Public Overridable Sub LoadDataSource(Optional ByVal DoNotify As Boolean = True) Implements IDataItem.LoadDataSource
            Try
                ' If the read fails, the value fields are cleared and the default is written and
                ' read back; a failure there is swallowed, leaving the cleared values. Either way
                ' the notify step still runs.
                API.GetBDBaseData(m_BDBData)
            Catch ex As Exception
                'if the prop value doesn't exist yet, retrieve call will throw an exception
                'in this case, set value to default
                m_BDBData.lData = 0
                m_BDBData.fData = 0
                m_BDBData.sData = ""
                Try
                    API.SetBDBaseDataDefault(m_BDBData)
                    API.GetBDBaseData(m_BDBData)
                Catch innerEx As Exception

                End Try
            End Try

            If DoNotify Then
                NotifyPropertyChanged(New PropertyChangedEventArgs("Value"))
            End If
        End Sub

        Public Sub ResetToDefault() Implements IDataItem.ResetToDefault
            ' The status is RuleDefault only for this call. If SetBDBaseDataDefault throws, the
            ' status is still set back to UserDefined and the exception propagates.
            m_BDBData.iStatus = Interop.PropertyStatus.RuleDefault
            Try
                API.SetBDBaseDataDefault(m_BDBData)
            Finally
                m_BDBData.iStatus = Interop.PropertyStatus.UserDefined
            End Try
        End Sub

#Region "CLIENT-SERVER Behavior"


        Public Sub RegisterDependency(ByVal ParamArray DependencyArray() As System.ComponentModel.INotifyPropertyChanged) Implements IDataItem.RegisterDependency
            Dim Dependency As INotifyPropertyChanged
            For Each Dependency In DependencyArray
                AddHandler Dependency.PropertyChanged, AddressOf OnPropertyChanged
            Next
        End Sub

#Region "Change Made on Server Notification"
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub NotifyPropertyChanged(ByVal e As System.ComponentModel.PropertyChangedEventArgs)
            ' While notification is suspended, events are dropped, not queued.
            If Not m_SuspendChangeNotification Then
                RaiseEvent PropertyChanged(Me, e)
            End If
        End Sub

        Public Overridable Sub OnPropertyChanged(ByVal sender As Object, ByVal e As PropertyChangedEventArgs)
            If Not m_ProcessingEvent Then
                ' Events raised by this item itself and changes to Enabled are ignored. Example: A
                ' and B depend on each other; B reloads inside its handler and raises Value, A
                ' reloads and raises Value, and B's handler finds its own flag still set and
                ' stops, so the chain ends after one round.
                If sender IsNot Me AndAlso e.PropertyName <> "Enabled" Then
                    Try
                        m_ProcessingEvent = True
                        LoadDataSource(True)
                    Finally
                        ' Cleared in Finally so an exception from the reload can't leave the item
                        ' ignoring all later changes.
                        m_ProcessingEvent = False
                    End Try
                End If
            End If
        End Sub

#End Region

#Region "Change Made on Client Notification"
        ''' <summary>
        ''' DataContainer subscribes to this event when an item is added and forwards it to its
        ''' parent unless its own change processing is suspended.
        ''' </summary>
        Public Event ChangeMadeByClient As IDataItem.ChangeMadeByClientEventHandler Implements IDataItem.ChangeMadeByClient
        Protected Sub NotifyChangeMadeByClient(ByVal Args As System.ComponentModel.PropertyChangedEventArgs)
            If Not m_SuspendChangeNotification Then
                RaiseEvent ChangeMadeByClient(Me, Args)
            End If
        End Sub
#End Region

#End Region

    End Class

End Namespace
