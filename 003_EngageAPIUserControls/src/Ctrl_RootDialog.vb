Imports EngageAPI.Measures

Public Class Ctrl_RootDialog
    Inherits Ctrl_RootMeasure

    ''' <summary>
    ''' If the MeasureData is empty, the dialog should not prompt when closing
    ''' Override to return True when this condition is met
    ''' </summary>
    ''' <value></value>
    ''' <returns>True if the dialog is empty</returns>
    ''' <remarks></remarks>
    Public Overridable ReadOnly Property MeasureDataZeroedOut() As Boolean
        Get
            ' By default a dialog is never treated as empty.
            Return False
        End Get
    End Property

    Public Overridable ReadOnly Property Title() As String
        Get
            ' Default Title to the text parameter
            Return Me.Text
        End Get
    End Property

    ''' <summary>
    ''' m_Data must already be assigned, since the base constructor leaves it Nothing.
    ''' </summary>
    Public Overridable Sub Delete()
        ' Deletes the measure from the available data
        Me.m_Data.ResetToDefault()
    End Sub

End Class
