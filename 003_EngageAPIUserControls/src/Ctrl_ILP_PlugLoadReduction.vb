''' <summary>
''' Declares a public class whose empty body adds no fields or methods.
''' </summary>
Public Class Ctrl_ILP_PlugLoadReduction


End Class
