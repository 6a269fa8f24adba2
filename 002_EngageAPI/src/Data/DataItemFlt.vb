Imports System.ComponentModel
Imports EngageAPI.Base
Imports EngageAPI.Base.Interop

Namespace Data

    ''' <summary>Floating Point Data Item</summary>
    Public Class DataItemFlt
        Inherits DataItem

#Region "Constructor(s)"

        ''' <summary>
        ''' Creates a floating-point item. Precision is stored in the engine record and sets the
        ''' number of decimals that Text shows.
        ''' </summary>
        Public Sub New(ByVal Name As String, _
                       ByVal StageRule As String, _
                       Optional ByVal Dependency As INotifyPropertyChanged = Nothing, _
                       Optional ByVal Component As Integer = 0, _
                       Optional ByVal Instance As Integer = 0, _
                       Optional ByVal Precision As Integer = 0)

            MyBase.New(DataType.DataTypeFlt, Name, StageRule, Dependency, Component, Instance)

            Me.NumericPrecision = Precision

        End Sub

        ' If the numeric precision is not specified, assume zero.
        Public Sub New(ByVal Name As String, _
                       ByVal StageRule As String, _
                       ByVal Dependency As INotifyPropertyChanged, _
                       ByVal Component As Integer, _
                       ByVal Instance As Integer)

            Me.New(Name, StageRule, Dependency, Component, Instance, 0)

        End Sub

        ' If the numeric instance is not specified, assume zero.
        Public Sub New(ByVal Name As String, _
                       ByVal StageRule As String, _
                       ByVal Dependency As INotifyPropertyChanged, _
                       ByVal Component As Integer)

            Me.New(Name, StageRule, Dependency, Component, 0)

        End Sub

        ' If the numeric component is not specified, assume zero.
        Public Sub New(ByVal Name As String, _
                       ByVal StageRule As String, _
                       ByVal Dependency As INotifyPropertyChanged)

            Me.New(Name, StageRule, Dependency, 0)

        End Sub

        ' If the dependency is not specified, assume none.
        Public Sub New(ByVal Name As String, _
                       ByVal StageRule As String)

            Me.New(Name, StageRule, Nothing, 0)

        End Sub

#End Region

        ' Overrides
        Public Overrides Property Text() As String
            Get
                If Enabled = True Then
                    ' NumericFormat is "N" plus the precision, so 1234.5 with precision 2 shows as
                    ' "1,234.50" using the current culture's separators.
                    Return CSng(Value).ToString(NumericFormat)
                Else
                    Return ""
                End If
            End Get
            Set(ByVal Value As String)
                ' Goes through the Value setter, so the text is converted with CSng and gets the
                ' same checks.
                Me.Value = Value
            End Set
        End Property
        Public Overrides Property Value() As Object
            Get
                Return m_BDBData.fData
            End Get
            Set(ByVal Value As Object)
                ' AndAlso short-circuits, so CSng(Value) runs only when the item is enabled. The
                ' engine is written only when the item is enabled and the value differs.
                If (Enabled = True) AndAlso (m_BDBData.fData <> CSng(Value)) Then

                    If ValidateImmediate = True Then Me.Validate(Value)

                    m_BDBData.fData = CSng(Value)
                    API.SetBDBaseData(m_BDBData, PropertyStatus.Undefined, "")
                End If
                ' These notifications fire even when nothing was written.
                NotifyPropertyChanged(New PropertyChangedEventArgs("Value"))
                NotifyChangeMadeByClient(New PropertyChangedEventArgs("Value"))
            End Set
        End Property

        ' Properties (NON-API)
        Public Property NumericPrecision() As Integer
            Get
                Return m_BDBData.iDecPrecision
            End Get
            Set(ByVal Value As Integer)
                m_BDBData.iDecPrecision = Value
            End Set
        End Property

        Public ReadOnly Property NumericFormat() As String
            Get
                ' For example, precision 0 gives "N0" and precision 3 gives "N3".
                Return "N" & m_BDBData.iDecPrecision.ToString
            End Get
        End Property

        ' Methods (NON-API)
        Public Overrides Sub Validate(ByVal Value As Object)
            If Me.Enabled Then
                Try
                    ' Only the conversion matters and its result is discarded. A failed cast or an
                    ' out-of-range number is rethrown as DataValidationException, so callers catch one type.
                    Dim temp As Object = CSng(Value)
                Catch e As Exception When TypeOf e Is InvalidCastException OrElse TypeOf e Is OverflowException
                    Throw New DataValidationException(e.Message)
                End Try
                MyBase.Validate(Value)
            End If
        End Sub

        Public Overrides Sub Validate()
            Me.Validate(Me.Value)
        End Sub

    End Class

End Namespace
