Imports System.ComponentModel
Imports EngageAPI.Base
Imports EngageAPI.Base.Interop

Namespace Data
    ''' <summary>
    ''' Integer item kept in the engine record's integer field. Its text is plain decimal digits.
    ''' </summary>
    Public Class DataItemInt
        Inherits DataItem

#Region "Constructor(s)"

        Public Sub New(ByVal Name As String, _
                       ByVal StageRule As String, _
                       Optional ByVal Dependency As INotifyPropertyChanged = Nothing, _
                       Optional ByVal Component As Integer = 0, _
                       Optional ByVal Instance As Integer = 0)

            MyBase.New(DataType.DataTypeInt, Name, StageRule, Dependency, Component, Instance)

        End Sub

        ' If the instance is not specified, assume zero.
        Public Sub New(ByVal Name As String, _
                       ByVal StageRule As String, _
                       ByVal Dependency As INotifyPropertyChanged, _
                       ByVal Instance As Integer)

            ' The fourth argument is passed on as the component, with instance zero.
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

        ' Overrides
        Public Overrides Property Text() As String
            Get
                If Enabled = True Then
                    ' "D" gives plain digits with a minus sign and no grouping, so -42 shows as
                    ' "-42".
                    Return CInt(Value).ToString("D")
                Else
                    Return ""
                End If
            End Get
            Set(ByVal Value As String)
                Me.Value = Value
            End Set
        End Property

        Public Overrides Property Value() As Object

            Get
                Return m_BDBData.lData
            End Get

            Set(ByVal Value As Object)
                Try
                    ' CInt rounds halves to even, so "2.5" stores 2 and "3.7" stores 4. AndAlso
                    ' skips CInt(Value) when the item is disabled.
                    If (Enabled = True) AndAlso (m_BDBData.lData <> CInt(Value)) Then

                        If ValidateImmediate = True Then Me.Validate(Value)

                        m_BDBData.lData = CInt(Value)
                        API.SetBDBaseData(m_BDBData, PropertyStatus.Undefined, "")
                    End If
                    NotifyPropertyChanged(New PropertyChangedEventArgs("Value"))
                    NotifyChangeMadeByClient(New PropertyChangedEventArgs("Value"))
                Catch e As Exception When TypeOf e Is InvalidCastException OrElse TypeOf e Is OverflowException
                    ' Any InvalidCastException or OverflowException in this setter, including one from a notification
                    ' handler, becomes a validation error naming the parameter.
                    Throw New DataValidationException(m_BDBData.sCompParam & " must be a valid integer format.")
                End Try
            End Set
        End Property

        ' Methods (NON-API)
        Public Overrides Sub Validate(ByVal Value As Object)
            If Me.Enabled Then
                Try
                    ' Only the conversion matters. A failed cast or an out-of-range number is
                    ' rethrown as DataValidationException.
                    Dim temp As Object = CInt(Value)
                Catch e As Exception When TypeOf e Is InvalidCastException OrElse TypeOf e Is OverflowException
                    Throw New DataValidationException(e.Message)
                End Try
                MyBase.Validate(Value)
            End If
        End Sub

        Public Overloads Overrides Sub Validate()
            Me.Validate(Me.Value)
        End Sub
    End Class
End Namespace
