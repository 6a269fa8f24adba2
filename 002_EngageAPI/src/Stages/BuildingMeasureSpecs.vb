' Shows the same category and measure lists as the selection stage, but fixes the measure to the
' project's ActiveMeasureID. LoadDataSource fills the category list first and then selects the
' measure whose iValue equals that ID.
Option Strict On
Option Explicit On 

Imports EngageAPI.Base

Imports EngageAPI.Data
Imports System.ComponentModel
Namespace Stages
Public Class BuildingMeasureSpecs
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
    End Sub

    Public Overrides Sub LoadDataSource()
        m_MeasureCategory.LoadDataSource(True)
        ' The engine analyses the measure the project is opened for.
        m_ListMeasure.SelectedIValue = m_BuildingProject.ActiveMeasureID
        RefreshEnabledStatus(Nothing)
    End Sub

	Public Overrides Sub RefreshEnabledStatus(ByRef sender As DataItem)
		' enable /disable toggles

    End Sub

	''' <summary>
	''' Only the category list is validated here; MyBase.Validate is not called and the measure list
	''' gets no check.
	''' </summary>
	Public Overrides Sub Validate()
		m_MeasureCategory.Validate()
	End Sub

End Class
End Namespace
