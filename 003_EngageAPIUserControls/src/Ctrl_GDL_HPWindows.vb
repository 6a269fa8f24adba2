''' <summary>
''' Declares a public class with an empty body, adding no fields, properties or methods.
''' </summary>
Public Class Ctrl_GDL_HPWindows


End Class
