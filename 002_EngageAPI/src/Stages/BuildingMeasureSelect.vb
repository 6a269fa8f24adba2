' Gives a wizard page a measure category list and a dependent measure list, both tied to the rule
' "Msr_MeasureInput", and requires that a measure be chosen. LoadDataSource fills only the
' category list, and Validate rejects the page when no acceptable measure is selected.
Option Strict On
Option Explicit On 

Imports EngageAPI.Base

Imports EngageAPI.Data
Imports System.ComponentModel
Namespace Stages
Public Class BuildingMeasureSelect
    Inherits BuildingStage

#Region "Class Data Members"
    Private m_MeasureCategory As DataItemList
    Private m_ListMeasure As DataItemList
#End Region

#Region "Engage Collections Provided to Wizpage "
    Public ReadOnly Property ListMeasureCategory() As DataItemList
        Get
            Return m_MeasureCategory
        End Get
    End Property

    Public ReadOnly Property ListMeasure() As DataItemList
        Get
            Return m_ListMeasure
        End Get
    End Property
#End Region

    Public Sub New(ByRef Project As BuildingProject)
        MyBase.New("Msr_MeasureInput", Project)

        m_MeasureCategory = New DataItemList("DEERProto:MeasureList", StageRule, Nothing)
        m_ListMeasure = New DataItemList( _
            "DEERProto:Measure", StageRule, m_MeasureCategory)
        ' The validator admits only values 1 through 10 on the measure list.
        m_ListMeasure.Validator = New DataRangeValidator(Of Integer) _
            (1, 10, "Measure must be selected.")
    End Sub

    Public Overrides Sub Validate()
        MyBase.Validate()
        ' Base checks run first. Any index of 0 or below throws, so the first entry of the measure
        ' list can never pass.
        If m_ListMeasure.SelectedIndex <= 0 Then
            Throw New DataValidationException(  _
                "Measure must be selected.")
        End If
    End Sub

    Public Overrides Sub LoadDataSource()
        m_MeasureCategory.LoadDataSource(True)
        RefreshEnabledStatus(Nothing)
    End Sub

    Public Overrides Sub RefreshEnabledStatus(ByRef sender As DataItem)
	' enable /disable toggles
    End Sub

End Class
End Namespace
