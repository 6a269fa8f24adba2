Imports EngageAPI
Imports EngageAPI.Data

''' <summary>
''' Shows only a red "not required" notice label and takes no input.
''' </summary>
Public Class Ctrl_HVM_Timeclocks

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

End Class
