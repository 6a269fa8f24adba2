' Shows a data item's value as the group box caption and follows the item's Enabled state. The
' format is chosen from the item's type when the item is assigned. Both the Text binding and
' PropertyChanged use it. PropertyChanged rewrites the caption directly and blanks it while the
' box is disabled.
Imports EngageAPI.Base.Interop
Imports EngageAPI.Data
Imports System.ComponentModel

Public Class EngageGroupBox
    Inherits GroupBox

    Friend WithEvents m_EngageBindingSource As BindingSource
    Private m_Format As String
    Friend WithEvents m_EngageData As DataItem

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        m_Format = String.Empty
    End Sub

    Public Property EngageDataSource() As DataItem
        Get
            Return m_EngageData
        End Get
        Set(ByVal Value As DataItem)
            m_EngageData = Value

            If Not m_EngageData Is Nothing Then
                ' Floats use the item's own NumericFormat and integers use "D", so 42 shows as
                ' "42"; other types show without a format. This must be set before the Text
                ' binding is created, which takes the format string.
                Select Case m_EngageData.Type
                    Case DataType.vtFloat
                        m_Format = DirectCast(m_EngageData, DataItemFlt).NumericFormat
                    Case DataType.vtInteger
                        m_Format = "D"
                    Case Else
                        m_Format = String.Empty
                End Select

                m_EngageBindingSource = New BindingSource(components)
                CType(m_EngageBindingSource, ISupportInitialize).BeginInit()

                Me.DataBindings.Clear()
                ' Enabled only flows from the item: Never keeps the control's state from being
                ' pushed back.
                Me.DataBindings.Add(New Binding("Enabled", m_EngageBindingSource, "Enabled", True, DataSourceUpdateMode.Never))
                Me.DataBindings.Add(New Binding("Text", m_EngageBindingSource, "Value", True, DataSourceUpdateMode.OnValidation, Nothing, m_Format))

                m_EngageBindingSource.DataSource = m_EngageData
                CType(m_EngageBindingSource, ISupportInitialize).EndInit()

            End If

        End Set
    End Property
    Public Sub OnEngagePropertyChanged(ByVal sender As Object, ByVal e As PropertyChangedEventArgs) Handles m_EngageData.PropertyChanged
        If e.PropertyName = "Enabled" Then
            Me.Enabled = m_EngageData.Enabled
        End If

        ' With no item or while disabled, the caption is blanked instead of showing an old value.
        If Me.Enabled And Not m_EngageData Is Nothing Then
            Select Case m_EngageData.Type
                Case DataType.vtFloat
                    Text = CType(m_EngageData.Value, Single).ToString(m_Format)
                Case DataType.vtInteger
                    Text = CType(m_EngageData.Value, Integer).ToString(m_Format)
                Case Else
                    Text = m_EngageData.Text
            End Select
        Else
            Text = ""
        End If
    End Sub

End Class
