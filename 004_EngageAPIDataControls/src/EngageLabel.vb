''' <summary>
''' A label that shows a data item's value, formatted by the item's type. Setting EngageDataSource
''' picks the format: the NumericFormat of a float item, "D" for an integer item, and none
''' otherwise. It then binds Enabled one way and Text to Value through a new BindingSource.
''' PropertyChanged copies Enabled and rewrites Text with the same format, and the label shows empty
''' text when disabled.
''' </summary>
Public Class EngageLabel

#Region "Variables"
    Private m_Format As String
#End Region

#Region "Constructors"
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        m_Format = String.Empty
    End Sub
#End Region

    Public Property EngageDataSource() As Data.DataItem
        Get
            Return m_EngageData
        End Get
        Set(ByVal value As Data.DataItem)
            m_EngageData = value
            If Not (m_EngageData Is Nothing) Then
                Select Case m_EngageData.Type
                    Case Base.Interop.DataType.DATA_TYPE_FLOAT
                        ' DirectCast expects a float-typed item to be a DataItemFlt; any other
                        ' object throws InvalidCastException.
                        m_Format = DirectCast(m_EngageData,Data.DataItemFlt).NumericFormat
                    Case Base.Interop.DataType.DATA_TYPE_INT
                        ' "D" prints plain decimal digits, so 42 shows as "42" and -7 as "-7".
                        m_Format = "D"
                    Case Else
                        m_Format = String.Empty
                End Select
                ' Passing the components container ties the new BindingSource to the control's
                ' container, so it is disposed with it.
                m_EngageBindingSource = New System.Windows.Forms.BindingSource(components)
                CType(m_EngageBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
                ' Clearing drops bindings left from an earlier item, so only the new item drives
                ' the label.
                DataBindings.Clear()
                DataBindings.Add(New Binding("Enabled", m_EngageBindingSource, "Enabled", True, DataSourceUpdateMode.Never))
                ' With formatting enabled, m_Format is applied to Value before it is shown.
                DataBindings.Add(New Binding("Text", m_EngageBindingSource, "Value", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing, m_Format))
                m_EngageBindingSource.DataSource = m_EngageData
                CType(m_EngageBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
            End If
        End Set
    End Property

    Public Sub OnEngagePropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Handles m_EngageData.PropertyChanged
        If e.PropertyName = "Enabled" Then
            Me.Enabled = m_EngageData.Enabled
        End If
        If Me.Enabled And Not (m_EngageData Is Nothing) Then
            Select Case m_EngageData.Type
                Case Base.Interop.DataType.DATA_TYPE_FLOAT
                    ' With a format such as "F2", a value of 3.14159 shows as "3.14".
                    Text = CType(m_EngageData.Value, Single).ToString(m_Format)
                Case Base.Interop.DataType.DATA_TYPE_INT
                    Text = CType(m_EngageData.Value, Integer).ToString(m_Format)
                Case Else
                    Text = m_EngageData.Text
            End Select
        Else
            Text = ""
        End If
    End Sub


End Class
