''' <summary>
''' The forms' name for the navigation bar: JALRATONavBar with all its properties, buttons and events.
''' </summary>
Public Class SPCNavBar
    Inherits JALRATONavBar
End Class
