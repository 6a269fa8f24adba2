' Defines an HVAC boilers measure with no specific measure ID, whose validation only runs the base
' checks.
Imports EngageAPI.Data
Namespace Measures
    Public Class HVB_Boilers : Inherits Measure
        Public Sub New()
            MyBase.New(MeasureCategory.HVACBoilers, MeasureID.None)
        End Sub
        ''' <summary>
        ''' Empty override, so this measure does nothing when a data item reports a change.
        ''' </summary>
        Public Overrides Sub RefreshEnabledStatus(ByRef sender As EngageAPI.Data.DataItem)
        End Sub
        Public Overrides Sub Validate()
            MyBase.Validate()
        End Sub
        ''' <summary>
        ''' Empty, so this measure loads no data source.
        ''' </summary>
        Public Overrides Sub LoadDataSource()
        End Sub
    End Class
End Namespace
