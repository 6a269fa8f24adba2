''' <summary>
''' Declares a contract whose implementers apply form colors to a given Windows Forms control.
''' </summary>
Public Interface IAppearance
    Sub ApplyFormColors(ByVal ctrl As Control)
End Interface
