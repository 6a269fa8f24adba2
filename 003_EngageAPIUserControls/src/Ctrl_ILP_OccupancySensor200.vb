''' <summary>
''' Declares a public class with no members, so it holds no logic.
''' </summary>
Public Class Ctrl_ILP_OccupancySensor200


End Class
