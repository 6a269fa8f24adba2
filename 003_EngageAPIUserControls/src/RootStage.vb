Public Enum Activity
    DoNothing
    DoStartup
    DoCreateNewProject
    DoOpenExistingProject
    DoLoadPrototype
    DoRunAPITests
    DoBuildingSpecs
    DoBuildingSeasons
    DoBuildingOps
    DoBuildingMeasureSelect
    DoBuildingMeasureSpecs
    DoBuildingMeasureAnalysis
    DoBuildingMeasureResults
    DoReport
    MeasureRetrofitOptions
    MeasureSummary
    ' The same steps under the names the calling program's wizard uses.
    NONE = DoNothing
    BUILDING_SPECIFICATIONS = DoCreateNewProject
    MEASURE_SPECIFICATIONS = DoOpenExistingProject
    BUILDING_DESCRIPTION = DoLoadPrototype
    SPC_BUILDING_SPECIFICATIONS = DoBuildingSpecs
    BUILDING_SEASONS = DoBuildingSeasons
    Seasons = DoBuildingSeasons
    BUILDING_OPERATIONS = DoBuildingOps
    BUILDING_MEASURE = DoBuildingMeasureSelect
    MEA_Apply = DoBuildingMeasureSelect
    BUILDING_MEASURE_SPECS = DoBuildingMeasureAnalysis
    BUILDING_MEASURE_ANALYSIS = DoBuildingMeasureResults
    END_OF_SCREEN_MEASURE = DoReport
End Enum

Public Class Ctrl_RootStage
    Inherits System.Windows.Forms.UserControl
    Implements System.ComponentModel.INotifyPropertyChanged 'External entities can bind directly to our properties and be notified of changes


#Region "Class Data"
    Protected m_BuildingStage As EngageAPI.Stages.BuildingStage 'A class object for the Building Stage
#End Region

#Region "Constructor - RootStage"
    Public Sub New()
        Me.InitializeComponent()
        ' This stays Nothing until a derived screen assigns it, so StageDataValid reports False
        ' until then.
        Me.m_BuildingStage = Nothing 'Object has not been created or loaded yet. By default it's Nothing.
    End Sub
#End Region

#Region "EngageAPI Screen Properties"
    ''' <summary>All screens need to declare if there's a default previous stage, else set to DoNothing.</summary>
    Overridable ReadOnly Property PreviousActivity() As EngageAPI.UserControls.Activity
        Get
            ' DoNothing means no default step; derived screens override to name one.
            Return EngageAPI.UserControls.Activity.DoNothing
        End Get
    End Property

    ''' <summary>All screens need to declare if there's a default next stage, else set to DoNothing.</summary>
    Overridable ReadOnly Property NextActivity() As EngageAPI.UserControls.Activity
        Get
            Return Activity.DoNothing
        End Get
    End Property

    ''' <summary>When switching stage to stage, the datapacket needs to be valid enough to create an xml file.
    ''' Here I can test what data needs to be present. I.e. Buidling's UseCategory before calcs.
    ''' Test all screens for data. This is accomplished through the StageData object
    ''' which has a distinct class setup shared by all screens.</summary>
    Overridable ReadOnly Property StageDataValid() As Boolean
        Get
            ' Reading this property can open a message box, so read it only where a user can
            ' respond and not repeatedly in a loop.
            If Me.m_BuildingStage IsNot Nothing Then
                'Validate the xml that describes this room and its objects
                Try
                    Me.m_BuildingStage.Validate()
                Catch Exp As EngageAPI.Data.DataValidationException
                    MsgBox(Exp.Message, , "Input Error")
                    Return False
                Catch errexp As Exception
                    MsgBox(errexp.Message, , "Unhandled Exception, PLEASE REVIEW MESSAGE")
                    Return False
                End Try
                Return True
            End If
            ' Without a stage object there is nothing to validate, so moving on is refused.
            Return False 'No datapacket is bad
        End Get
    End Property
#End Region

#Region "INotifyPropertyChanged Implementation"
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub NotifyPropertyChanged(ByVal e As System.ComponentModel.PropertyChangedEventArgs)
        ' With no listeners attached, raising the event does nothing.
        RaiseEvent PropertyChanged(Me, e)
    End Sub
#End Region

End Class
