' Binds one engine string field to a data item, and falls back to a caller-set default when the
' stored text is blank. Reads come straight from the base record's string field. Writes go back
' through the API only when the item is enabled and the text has changed, but both change
' notifications are raised on every set.
Imports System.ComponentModel
Imports EngageAPI.Base
Imports EngageAPI.Base.Interop

Namespace Data

    ''' <summary> String Data Item</summary>
    Public Class DataItemStr
        Inherits DataItem

        ' Private data
        Private m_DefaultValue As String = ""

#Region "Constructor(s)"

        Public Sub New(ByVal Name As String, _
                       Optional ByVal StageRule As String = Nothing, _
                       Optional ByVal Dependency As INotifyPropertyChanged = Nothing, _
                       Optional ByVal Component As Integer = 0, _
                       Optional ByVal Instance As Integer = 0)

            MyBase.New(DataType.DataTypeStr, Name, StageRule, Dependency, Component, Instance)

        End Sub

        ' If the instance is not specified, assume zero.
        Public Sub New(ByVal Name As String, _
                       ByVal StageRule As String, _
                       ByVal Dependency As INotifyPropertyChanged, _
                       ByVal Instance As Integer)

            Me.New(Name, StageRule, Dependency, Instance, 0)

        End Sub

        ' If the component is not specified, assume zero.
        Public Sub New(ByVal Name As String, _
                       ByVal StageRule As String, _
                       ByVal Dependency As INotifyPropertyChanged)

            Me.New(Name, StageRule, Dependency, 0, 0)

        End Sub

        ' If the dependency is not specified, assume none.
        Public Sub New(ByVal Name As String, _
                       ByVal StageRule As String)

            Me.New(Name, StageRule, Nothing, 0, 0)

        End Sub

#End Region

        ' Properties (NON-API)
        Public Property DefaultValue() As Object
            Get
                Return m_DefaultValue
            End Get
            Set(ByVal Value As Object)
                ' Any object is stored as its string form, so setting 5 makes the default "5".
                m_DefaultValue = CStr(Value)
            End Set
        End Property

        ' Overrides
        Public Overrides Property Value() As Object
            Get
                ' Blank means empty or whitespace only: a stored "   " returns DefaultValue, which
                ' is empty until it is set.
                If m_BDBData.sData.Trim = "" Then
                    Return DefaultValue
                Else
                    Return m_BDBData.sData
                End If
            End Get
            Set(ByVal Value As Object)
                ' And does not short-circuit, so CStr(Value) runs even when the item is disabled,
                ' and a value that cannot convert throws before any notification.
                If (Enabled = True) And (m_BDBData.sData <> CStr(Value)) Then
                    m_BDBData.sData = CStr(Value)
                    API.SetBDBaseData(m_BDBData, PropertyStatus.Undefined, "")
                End If
                ' These are raised even when nothing was written, so bound controls refresh after
                ' an unchanged or disabled set.
                NotifyPropertyChanged(New PropertyChangedEventArgs("Value"))
                NotifyChangeMadeByClient(New PropertyChangedEventArgs("Value"))
            End Set
        End Property

    End Class
End Namespace
