' Edits a month and day packed into one integer, month times 100 plus day, bound to a data item's
' Value. The picker is held to a single year, so only month and day vary, and MonthDay converts
' both ways as the bound property. A disabled control shows a blank through a one-space format.
' The item's PropertyChanged reapplies Enabled and the format.
Imports EngageAPI.Data
Imports System.ComponentModel

Public Class EngageDateTimePicker
    Inherits DateTimePicker


    Friend WithEvents EngageBindingSource As BindingSource
    Private m_EnabledFormat As String = "ddd, MMM dd"
    Private m_DisabledFormat As String = " "
    Friend WithEvents m_EngageData As DataItem

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Me.MinDate = New DateTime(1991, 1, 1)
        Me.MaxDate = New DateTime(1991, 12, 31)
        Me.Value = New Date(1991, 1, 1)
        Me.Format = DateTimePickerFormat.Custom
        Me.CustomFormat = m_EnabledFormat
    End Sub
    Public Property MonthDay() As Integer
        Get
            With Me.Value
                ' For example, 15 March gives 3 * 100 + 15 = 315.
                Return (.Month * 100) + Me.Value.Day
            End With
        End Get
        Set(ByVal Value As Integer)
            If Me.Enabled = True And Value > 0 Then
                ' Value / 100 is a Double that CInt rounds: 315 gives 3.15, so month 3, and the
                ' day is 315 Mod 100 = 15. A zero or negative value, or any value set while
                ' disabled, leaves the date unchanged.
                Me.Value = New Date(1991, CInt((Value / 100)), Value Mod 100)
            End If
        End Set
    End Property

    Public Property EngageDataSource() As DataItem
        Get
            Return m_EngageData
        End Get
        Set(ByVal Value As DataItem)
            m_EngageData = Value

            If Not m_EngageData Is Nothing Then
                Me.Enabled = m_EngageData.Enabled

                EngageBindingSource = New BindingSource(components)
                CType(EngageBindingSource, ISupportInitialize).BeginInit()

                Me.DataBindings.Clear()
                ' MonthDay is written back to the item only when the control validates.
                Me.DataBindings.Add(New Binding("MonthDay", EngageBindingSource, "Value", True, DataSourceUpdateMode.OnValidation))
                EngageBindingSource.DataSource = m_EngageData

                CType(EngageBindingSource, ISupportInitialize).EndInit()
            End If

        End Set
    End Property
    Private Sub OnEnableChanged(ByVal Sender As Object, ByVal e As EventArgs) Handles Me.EnabledChanged
        If Me.Enabled Then
            Me.CustomFormat = m_EnabledFormat
        Else
            Me.CustomFormat = m_DisabledFormat
        End If
    End Sub
    Public Sub OnEngageDataChanged(ByVal sender As Object, ByVal e As PropertyChangedEventArgs) Handles m_EngageData.PropertyChanged
        If e.PropertyName = "Enabled" Then
            Me.Enabled = m_EngageData.Enabled
        End If

        OnEnableChanged(sender, e)
    End Sub

End Class
