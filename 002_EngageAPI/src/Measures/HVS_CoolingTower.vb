' A split-package HVAC measure with no data items of its own. Enabling and loading do nothing, and
' validation falls to the base class.
Imports EngageAPI.Data

Namespace Measures

Public Class HVS_CoolingTower
    Inherits Measure

    Public Sub New()
        MyBase.New(MeasureCategory.HVACSplitPackage, MeasureID.ID_HVS_CoolingTower)
    End Sub

    Public Overrides Sub RefreshEnabledStatus(ByRef sender As DataItem)
        'nothing to do
    End Sub

    Public Overrides Sub Validate()
        MyBase.Validate()
    End Sub

    Public Overrides Sub LoadDataSource()
        'nothing to do
    End Sub

End Class

End Namespace
