''' <summary>
''' Declares a public class whose body here adds no fields, properties or methods.
''' </summary>
Public Class Ctrl_GDL_HPSkylights


End Class
