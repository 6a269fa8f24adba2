''' <summary>
''' Declares no members of its own beyond Ctrl_RootMeasure's validation and property-change
''' notification.
''' </summary>
Public Class Ctrl_GDL_DaylightingControls
    Inherits EngageAPI.UserControls.Ctrl_RootMeasure

End Class
