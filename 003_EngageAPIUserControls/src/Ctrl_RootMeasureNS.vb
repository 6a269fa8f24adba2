''' <summary>
''' Declares no members of its own, so Ctrl_RootMeasure's validation and notification apply
''' unchanged.
''' </summary>
Public Class Ctrl_RootMeasureNS
    Inherits EngageAPI.UserControls.Ctrl_RootMeasure

End Class
