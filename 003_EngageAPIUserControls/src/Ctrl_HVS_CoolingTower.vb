''' <summary>
''' Declares a public class with no members; creating one does nothing beyond default construction.
''' </summary>
Public Class Ctrl_HVS_CoolingTower

End Class
