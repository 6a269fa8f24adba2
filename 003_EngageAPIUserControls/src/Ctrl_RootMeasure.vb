Imports EngageAPI.Data

Public Class Ctrl_RootMeasure
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' all inherited (non-NS) measure controls can
    ''' override OnClosing for pre-close processing (to update the Measure's MeasureData object, etc.) while achieving 
    ''' post-close processing in the parent form
    ''' </summary>

    Protected m_Data As IDataContainer

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        Me.m_Data = Nothing

    End Sub


    ''' <summary>
    ''' False when no data is assigned or validation throws; reading this shows a modal message box
    ''' on failure.
    ''' </summary>
    Public Overridable ReadOnly Property MeasureDataValid() As Boolean
        Get
            ' will return a boolean if the measure data is valid or not.

            If Not Me.m_Data Is Nothing Then
                ' General implementation, intended to be overridden by inheritting controls
                Try
                    ' If m_Data does not implement IDataValidate the cast throws, and the general
                    ' catch below returns False.
                    CType(Me.m_Data, IDataValidate).Validate()
                Catch ex As DataValidationException
                    ' Validation failures show as input errors; any other exception gets a
                    ' separate message box title.
                    MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Input Error")
                    Return False
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.OkOnly, "System Exception, PLEASE review message")
                    Return False
                End Try
                Return True
            Else
                Return False
            End If
        End Get
    End Property

#End Region

#Region " Events "

    Public Event PropertyChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) _
    Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Lets subclasses raise PropertyChanged with this control as sender.
    ''' </summary>
    Protected Sub NotifyPropertyChanged( _
    ByVal e As System.ComponentModel.PropertyChangedEventArgs)
        RaiseEvent PropertyChanged(Me, e)
    End Sub

#End Region

End Class
