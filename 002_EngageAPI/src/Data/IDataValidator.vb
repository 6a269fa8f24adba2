' Declares a validator that checks one value passed as Object.
Option Strict On
Option Explicit On

Namespace Data
Public Interface IDataValidator
    Sub Validate(ByVal value As Object)
End Interface
End Namespace
