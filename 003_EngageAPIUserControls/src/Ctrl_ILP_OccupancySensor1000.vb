''' <summary>
''' Declares a public class whose body defines no members and keeps no state.
''' </summary>
Public Class Ctrl_ILP_OccupancySensor1000


End Class
