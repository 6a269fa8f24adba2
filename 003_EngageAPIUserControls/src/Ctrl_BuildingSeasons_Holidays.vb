' Dialog for choosing observed holidays. It wraps the project in a BuildingSeasons_Holidays,
' exposes that as the dialog's data through m_Data, and binds the checked list to its active
' holidays and checked state.
Imports EngageAPI.Stages

Public Class Ctrl_BuildingSeasons_Holidays
    Inherits Ctrl_RootDialog
    Private m_Holidays As BuildingSeasons_Holidays

    Public Sub New(ByRef Project As BuildingProject)
        InitializeComponent()

        m_Holidays = New BuildingSeasons_Holidays(Project)
        m_Data = m_Holidays

        clbActiveHolidays.EngageDataSource(m_Holidays.ListActiveHolidays, m_Holidays.IntHolidayChecked)
    End Sub

    Public Overrides ReadOnly Property Title() As String
        Get
            Title = "Observed Holidays"
        End Get
    End Property

    Public Overrides ReadOnly Property MeasureDataValid() As Boolean
        Get
            ' No condition is checked, so any selection is accepted.
            MeasureDataValid = True
        End Get
    End Property
End Class
