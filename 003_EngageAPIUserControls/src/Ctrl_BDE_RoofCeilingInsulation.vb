' Connects a roof and ceiling insulation data object to this control's text boxes. The text boxes
' show the roof area and the entries of RayFltRoofOverallRVal for the Existing, Program and
' Proposed runs.
Imports EngageAPI.Measures
Imports EngageAPI.Data
Imports EngageAPI.DataControls

Public Class Ctrl_BDE_RoofCeilingInsulation
    Inherits Ctrl_RootMeasure
    Private m_RCIData As BDE_RoofCeilingInsulation

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.m_RCIData = New BDE_RoofCeilingInsulation
        ' m_Data and m_RCIData are one shared instance, so the inherited MeasureDataValid check
        ' validates the same data these text boxes edit.
        Me.m_Data = Me.m_RCIData

        Me.tbRoofArea.EngageDataSource = Me.m_RCIData.FltRoofArea
        Me.tbOverallRValExisting.EngageDataSource = Me.m_RCIData.RayFltRoofOverallRVal(MeasureRun.Existing)
        Me.tbOverallRValProgram.EngageDataSource = Me.m_RCIData.RayFltRoofOverallRVal(MeasureRun.Program)
        Me.tbOverallRValProposed.EngageDataSource = Me.m_RCIData.RayFltRoofOverallRVal(MeasureRun.Proposed)
    End Sub

End Class
