''' <summary>
''' Declares frmEngageHolidays with an empty body: no fields, methods or event handlers.
''' </summary>
Public Class frmEngageHolidays

End Class
