' An API exception raised when a value fails a data item's validation.
Imports EngageAPI.Base

Namespace Data
    Public Class DataValidationException
        Inherits APIException

        Public Sub New(ByVal Message As String)
            MyBase.New(Message)
        End Sub

    End Class
End Namespace
