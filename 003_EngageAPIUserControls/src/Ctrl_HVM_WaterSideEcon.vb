' Declares a public class with no members, so instances carry no state or behaviour.
Imports EngageAPI

Public Class Ctrl_HVM_WaterSideEcon
End Class
