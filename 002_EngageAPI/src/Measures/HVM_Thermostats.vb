' Registers the HVAC-miscellaneous measure with ID ID_HVM_Thermostats. It holds no data items, so
' enable refresh and loading are empty, and validation goes to Measure.
Namespace Measures
Public Class HVM_Thermostats
    Inherits Measure
    Public Sub New()
        MyBase.New(MeasureCategory.HVACMiscellaneous, MeasureID.ID_HVM_Thermostats)

    End Sub

    Public Overrides Sub RefreshEnabledStatus(ByRef sender As EngageAPI.Data.DataItem)
    End Sub

    Public Overrides Sub Validate()
        MyBase.Validate()
    End Sub

    Public Overrides Sub LoadDataSource()
    End Sub
End Class
End Namespace
