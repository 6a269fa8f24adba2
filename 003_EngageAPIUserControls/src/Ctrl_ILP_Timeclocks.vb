''' <summary>
''' Declares a public class with an empty body and no behaviour of its own.
''' </summary>
Public Class Ctrl_ILP_Timeclocks


End Class
