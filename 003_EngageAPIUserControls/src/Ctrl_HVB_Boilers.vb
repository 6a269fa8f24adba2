''' <summary>
''' Declares a public class; this declaration adds no members, state or behaviour.
''' </summary>
Public Class Ctrl_HVB_Boilers

End Class
