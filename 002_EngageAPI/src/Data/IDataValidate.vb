' Declares a parameterless Validate, which data items and containers both inherit.
Option Strict On
Option Explicit On
Namespace Data
Public Interface IDataValidate
    Sub Validate()
End Interface
End Namespace
