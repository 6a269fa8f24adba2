Public Class EngageTextBox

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

#Region "Properties"
    Public Property EngageDataSource() As Data.DataItem
        Get
            Return m_EngageData
        End Get
        Set(ByVal value As Data.DataItem)
            m_EngageData = value
            If Not (m_EngageData Is Nothing) Then
                Select Case m_EngageData.Type
                    Case Base.Interop.DataType.DATA_TYPE_FLOAT
                        m_Format = DirectCast(m_EngageData,Data.DataItemFlt).NumericFormat
                    Case Base.Interop.DataType.DATA_TYPE_INT
                        m_Format = "D"
                    Case Else
                        m_Format = String.Empty
                End Select
                ' Mono's DataBindings.Clear leaves the old bindings writing on Validating; suspended,
                ' they write nothing into the item bound before.
                If Not (m_EngageBindingSource Is Nothing) Then m_EngageBindingSource.SuspendBinding()
                If Not (m_EngageBindingSource Is Nothing) Then
                    DataBindings.Clear()
                    m_EngageBindingSource.Dispose()
                End If
                m_EngageBindingSource = New System.Windows.Forms.BindingSource(components)
                CType(m_EngageBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
                DataBindings.Clear()
                DataBindings.Add(New Binding("Enabled", m_EngageBindingSource, "Enabled", True, DataSourceUpdateMode.Never))
                ' Text binds to the item's Text rather than Value, and is written back only when
                ' the control validates.
                DataBindings.Add(New Binding("Text", m_EngageBindingSource, "Text", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing, m_Format))
                Me.m_EngageBindingSource.DataSource = m_EngageData
                CType(Me.m_EngageBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
            End If
        End Set
    End Property
#End Region

    Public Sub OnEngagePropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Handles m_EngageData.PropertyChanged

        ' 'Enabled' change
        if e.PropertyName = "Enabled" then
            Me.Enabled = m_EngageData.Enabled
        end if
        
        if Me.Enabled And Not (m_EngageData Is Nothing) then
            Select Case m_EngageData.Type
                case Base.Interop.DataType.DATA_TYPE_FLOAT 
                    Text = CType(m_EngageData.Value, Single).ToString(m_Format)
                case Base.Interop.DataType.DATA_TYPE_INT 
                    Text = CType(m_EngageData.Value, Integer).ToString(m_Format)
                case else
                    Text = m_EngageData.Text 
            End select

        Else
            ' A disabled box is blanked rather than showing a stale value.
            Text = ""
        End If

    End Sub
    Protected Overrides Sub OnValidating(ByVal e As System.ComponentModel.CancelEventArgs)
        ' Text the user has not edited is left alone, so a value with more decimals than the box
        ' shows is not overwritten by its rounded text when focus passes through. Text that differs
        ' from the item's (pasted from the menu, which Mono does not mark) is still checked.
        If Not Modified AndAlso (m_EngageData Is Nothing OrElse Text = m_EngageData.Text) Then Exit Sub
        Try
            ' Only DataValidationException is caught; any other failure from Validate propagates
            ' to the caller.
            If Not (m_EngageData Is Nothing) Then
                m_EngageData.Validate(Text)
            End If
        Catch ex As Data.DataValidationException
            e.Cancel = True
            MsgBox(ex.Message)
        End Try
        ' Base handlers and Validating subscribers run only for accepted text.
        If Not e.Cancel Then
            MyBase.OnValidating(e)
            ' Once written, the text counts as unedited again.
            Modified = False
        End If
    End Sub
    Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Enter is consumed and runs the same check at once, so the item updates without focus
        ' leaving the box.
        If e.KeyChar = ControlChars.Cr Then
            e.Handled = True
            Dim ce As New System.ComponentModel.CancelEventArgs
            ' The check may show the value again rounded, so the typed text is kept to be stored.
            Dim Typed As String = Text
            OnValidating(ce)
            If Not ce.Cancel AndAlso Not (m_EngageData Is Nothing) Then
                ' On rejection the typed text stays in the box for correction after the message.
                m_EngageData.Text = Typed
            End If
        Else
            MyBase.OnKeyPress(e)
        End If
    End Sub
    Protected Sub Validate(ByVal value As Data.DataItem)
        m_EngageData.Validate(value)
    End Sub
    ''' <summary>
    ''' Errors raised while the binding moves values are shown to the user rather than dropped.
    ''' </summary>
    Public Sub BindingCompleteHandler(ByVal sender As Object, ByVal e As BindingCompleteEventArgs) Handles m_EngageBindingSource.BindingComplete
        If Not (e.Exception Is Nothing) Then
            MsgBox(e.Exception.Message)
        End If
    End Sub

End Class
