' Holds the inputs gathered on the drip tape, crop and crop condition pages as settable
' properties, each backed by one private field. Each setter stores the new value first and then
' raises its matching change event, so handlers attached to that event run synchronously and read
' the updated value through the getter. The parameterized constructor fills only the drip tape
' fields and writes them directly, so it raises no events. The crop and condition fields keep
' their declared defaults until they are set through their properties. The class is marked
' serializable, so its field values can be persisted together as one object.
Option Strict Off
Option Explicit On
<Serializable()> Public Class DripIrrigationData
    'Observer Pattern
    'Event for Drip Tape Page
    Public Event ManufacturerChanged As EventHandler
    ''' <summary>
    ''' Each event here is raised only by the setter of the property with the matching name, and is
    ''' raised on every assignment, even when the new value equals the old one.
    ''' </summary>
    Public Event ModelChanged As EventHandler
    Public Event DripTapeNameChanged As EventHandler
    Public Event ETZoneChanged As EventHandler
    Public Event WellDepthChanged As EventHandler
    Public Event PumpLiftChanged As EventHandler
    Public Event DistanceWellPumpChanged As EventHandler
    Public Event FlowChanged As EventHandler
    Public Event PipeDiameterChanged As EventHandler
    Public Event PressureHeadChanged As EventHandler
    Public Event OverallPumpEffChanged As EventHandler

    'Event for Crop Page
    Public Event CropTypeChanged As EventHandler
    ''' <summary>
    ''' Crop page events follow the same pattern: one event per property, raised after the field is
    ''' updated.
    ''' </summary>
    Public Event CropNameIDChanged As EventHandler
    Public Event CropAreaChanged As EventHandler
    Public Event PlantingDateChanged As EventHandler
    Public Event HarvestDateChanged As EventHandler
    Public Event SoilTypeChanged As EventHandler
    Public Event SoilGradeChanged As EventHandler

    'Event for Condition Page
    Public Event ExInitialABMethodChanged As EventHandler
    Public Event ExRapidBCMethodChanged As EventHandler
    Public Event ExMidSeasonCDMethodChanged As EventHandler
    Public Event ExLateSeasonDEMethodChanged As EventHandler
    Public Event PrInitialABMethodChanged As EventHandler
    Public Event PrRapidBCMethodChanged As EventHandler
    Public Event PrMidSeasonCDMethodChanged As EventHandler
    Public Event PrLateSeasonDEMethodChanged As EventHandler


    ''' <summary>
    ''' Leaves every field at its initializer: strings hold a single space, numbers hold zero, and
    ''' dates hold the Date default. Values set afterwards through the properties each raise an
    ''' event.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Writes the backing fields directly instead of going through the properties, so no change
    ''' events fire during construction. No handler can be attached before the constructor returns
    ''' in any case. Crop and condition fields are not set here and keep their defaults.
    ''' </summary>
    Public Sub New(ByVal sManuf As String, ByVal sModel As String, ByVal sDripName As String, ByVal iETZone As Short, _
                   ByVal dblWellDepth As Double, ByVal dblPumpLift As Double, ByVal dblDist As Double, _
                   ByVal dblFlow As Double, ByVal dblPipeDiameter As Double, ByVal dblPressure As Double, _
                   ByVal dblOverallPumpEff As Double)

        m_Manufacturer = sManuf
        m_Model = sModel
        m_DripTapeName = sDripName
        ' The ETZone parameter is a Short, matching the field, so the value is stored without
        ' conversion.
        m_ETZone = iETZone
        m_WellDepth = dblWellDepth
        m_PumpLift = dblPumpLift
        m_DistanceWellPump = dblDist
        m_Flow = dblFlow
        m_PipeDiameter = dblPipeDiameter
        m_PressureHead = dblPressure
        m_OverallPumpEff = dblOverallPumpEff
    End Sub


    ''' <summary>
    ''' The default is a single space rather than an empty string, so code that tests a fresh object
    ''' for an empty string will not find one. The same holds for Model and DripTapeName.
    ''' </summary>
    Private m_Manufacturer As String = " "
    Public Property Manufacturer() As String
        Get
            Return m_Manufacturer
        End Get
        Set(ByVal value As String)
            m_Manufacturer = value
            ' The value is assigned before the event is raised, so handlers see the new value. The
            ' EventArgs carries neither the old nor the new value, so handlers must read the
            ' property.
            RaiseEvent ManufacturerChanged(Me, New System.EventArgs)
        End Set
    End Property

    Private m_Model As String = " "
    Public Property Model() As String
        Get
            Return m_Model
        End Get
        Set(ByVal value As String)
            m_Model = value
            RaiseEvent ModelChanged(Me, New System.EventArgs)
        End Set
    End Property

    Private m_DripTapeName As String = " "
    Public Property DripTapeName() As String
        Get
            Return m_DripTapeName
        End Get
        Set(ByVal value As String)
            m_DripTapeName = value
            RaiseEvent DripTapeNameChanged(Me, New System.EventArgs)
        End Set
    End Property

    ''' <summary>
    ''' ETZone is stored as a Short, which limits it to the range -32768 to 32767. It defaults to 0.
    ''' </summary>
    Private m_ETZone As Short = 0
    Public Property ETZone() As Short
        Get
            Return m_ETZone
        End Get
        Set(ByVal Value As Short)
            m_ETZone = Value
            RaiseEvent ETZoneChanged(Me, New System.EventArgs)
        End Set
    End Property

    ''' <summary>
    ''' The numeric drip tape values are stored exactly as given, with no range check, so zero or
    ''' negative inputs pass through to anything that reads them.
    ''' </summary>
    Private m_WellDepth As Double = 0
    Public Property WellDepth() As Double
        Get
            Return m_WellDepth
        End Get
        Set(ByVal value As Double)
            m_WellDepth = value
            RaiseEvent WellDepthChanged(Me, New System.EventArgs)
        End Set
    End Property

    Private m_PumpLift As Double = 0
    Public Property PumpLift() As Double
        Get
            Return m_PumpLift
        End Get
        Set(ByVal value As Double)
            m_PumpLift = value
            RaiseEvent PumpLiftChanged(Me, New System.EventArgs)
        End Set
    End Property

    Private m_DistanceWellPump As Double = 0
    Public Property DistanceWellPump() As Double
        Get
            Return m_DistanceWellPump
        End Get
        Set(ByVal value As Double)
            m_DistanceWellPump = value
            RaiseEvent DistanceWellPumpChanged(Me, New System.EventArgs)
        End Set
    End Property

    Private m_Flow As Double = 0
    Public Property Flow() As Double
        Get
            Return m_Flow
        End Get
        Set(ByVal value As Double)
            m_Flow = value
            RaiseEvent FlowChanged(Me, New System.EventArgs)
        End Set
    End Property

    Private m_PipeDiameter As Double = 0
    Public Property PipeDiameter() As Double
        Get
            Return m_PipeDiameter
        End Get
        Set(ByVal value As Double)
            m_PipeDiameter = value
            RaiseEvent PipeDiameterChanged(Me, New System.EventArgs)
        End Set
    End Property

    Private m_PressureHead As Double = 0
    Public Property PressureHead() As Double
        Get
            Return m_PressureHead
        End Get
        Set(ByVal value As Double)
            m_PressureHead = value
            RaiseEvent PressureHeadChanged(Me, New System.EventArgs)
        End Set
    End Property

    ''' <summary>
    ''' OverallPumpEff defaults to 0 like the other numbers and is not validated, so readers receive
    ''' whatever value was last assigned.
    ''' </summary>
    Private m_OverallPumpEff As Double = 0
    Public Property OverallPumpEff() As Double
        Get
            Return m_OverallPumpEff
        End Get
        Set(ByVal value As Double)
            m_OverallPumpEff = value
            RaiseEvent OverallPumpEffChanged(Me, New System.EventArgs)
        End Set
    End Property

    '''''For Crop Page
    Private m_CropType As Integer = 0
    ''' <summary>
    ''' CropType, CropNameID, SoilType and SoilGrade are plain integer codes defaulting to 0. The
    ''' setters accept any Integer without checking it.
    ''' </summary>
    Public Property CropType() As Integer
        Get
            Return m_CropType
        End Get
        Set(ByVal value As Integer)
            m_CropType = value
            RaiseEvent CropTypeChanged(Me, New System.EventArgs)
        End Set
    End Property

    Private m_CropNameID As Integer = 0
    Public Property CropNameID() As Integer
        Get
            Return m_CropNameID
        End Get
        Set(ByVal value As Integer)
            m_CropNameID = value
            RaiseEvent CropNameIDChanged(Me, New System.EventArgs)
        End Set
    End Property

    ''' <summary>
    ''' CropArea is a Double with no range check, and it defaults to 0.
    ''' </summary>
    Private m_CropArea As Double = 0
    Public Property CropArea() As Double
        Get
            Return m_CropArea
        End Get
        Set(ByVal value As Double)
            m_CropArea = value
            RaiseEvent CropAreaChanged(Me, New System.EventArgs)
        End Set
    End Property

    ''' <summary>
    ''' This field has no initializer and is not set by either constructor, so it holds the Date
    ''' default until the property is assigned.
    ''' </summary>
    Private m_PlantingDate As Date
    Public Property PlantingDate() As Date
        Get
            Return m_PlantingDate
        End Get
        Set(ByVal value As Date)
            m_PlantingDate = value
            RaiseEvent PlantingDateChanged(Me, New System.EventArgs)
        End Set
    End Property

    ''' <summary>
    ''' HarvestDate is stored independently of PlantingDate. Nothing here enforces any order between
    ''' the two dates.
    ''' </summary>
    Private m_HarvestDate As Date
    Public Property HarvestDate() As Date
        Get
            Return m_HarvestDate
        End Get
        Set(ByVal value As Date)
            m_HarvestDate = value
            RaiseEvent HarvestDateChanged(Me, New System.EventArgs)
        End Set
    End Property

    Private m_SoilType As Integer = 0
    Public Property SoilType() As Integer
        Get
            Return m_SoilType
        End Get
        Set(ByVal value As Integer)
            m_SoilType = value
            RaiseEvent SoilTypeChanged(Me, New System.EventArgs)
        End Set
    End Property

    Private m_SoilGrade As Integer = 0
    Public Property SoilGrade() As Integer
        Get
            Return m_SoilGrade
        End Get
        Set(ByVal value As Integer)
            m_SoilGrade = value
            RaiseEvent SoilGradeChanged(Me, New System.EventArgs)
        End Set
    End Property


    '''''Crop Condition Page
    Private m_ExInitialABMethod As Integer = 0
    ''' <summary>
    ''' The Ex and Pr method properties are eight independent integer selections, each defaulting to
    ''' 0 and each raising its own event when set.
    ''' </summary>
    Public Property ExInitialABMethod() As Integer
        Get
            Return m_ExInitialABMethod
        End Get
        Set(ByVal value As Integer)
            m_ExInitialABMethod = value
            RaiseEvent ExInitialABMethodChanged(Me, New System.EventArgs)
        End Set
    End Property

    Private m_ExRapidBCMethod As Integer = 0
    Public Property ExRapidBCMethod() As Integer
        Get
            Return m_ExRapidBCMethod
        End Get
        Set(ByVal value As Integer)
            m_ExRapidBCMethod = value
            RaiseEvent ExRapidBCMethodChanged(Me, New System.EventArgs)
        End Set
    End Property

    Private m_ExMidSeasonCDMethod As Integer = 0
    Public Property ExMidSeasonCDMethod() As Integer
        Get
            Return m_ExMidSeasonCDMethod
        End Get
        Set(ByVal value As Integer)
            m_ExMidSeasonCDMethod = value
            RaiseEvent ExMidSeasonCDMethodChanged(Me, New System.EventArgs)
        End Set
    End Property

    Private m_ExLateSeasonDEMethod As Integer = 0
    Public Property ExLateSeasonDEMethod() As Integer
        Get
            Return m_ExLateSeasonDEMethod
        End Get
        Set(ByVal value As Integer)
            m_ExLateSeasonDEMethod = value
            RaiseEvent ExLateSeasonDEMethodChanged(Me, New System.EventArgs)
        End Set
    End Property

    Private m_PrInitialABMethod As Integer = 0
    Public Property PrInitialABMethod() As Integer
        Get
            Return m_PrInitialABMethod
        End Get
        Set(ByVal value As Integer)
            m_PrInitialABMethod = value
            RaiseEvent PrInitialABMethodChanged(Me, New System.EventArgs)
        End Set
    End Property

    Private m_PrRapidBCMethod As Integer = 0
    Public Property PrRapidBCMethod() As Integer
        Get
            Return m_PrRapidBCMethod
        End Get
        Set(ByVal value As Integer)
            m_PrRapidBCMethod = value
            RaiseEvent PrRapidBCMethodChanged(Me, New System.EventArgs)
        End Set
    End Property

    Private m_PrMidSeasonCDMethod As Integer = 0
    Public Property PrMidSeasonCDMethod() As Integer
        Get
            Return m_PrMidSeasonCDMethod
        End Get
        Set(ByVal value As Integer)
            m_PrMidSeasonCDMethod = value
            RaiseEvent PrMidSeasonCDMethodChanged(Me, New System.EventArgs)
        End Set
    End Property

    Private m_PrLateSeasonDEMethod As Integer = 0
    Public Property PrLateSeasonDEMethod() As Integer
        Get
            Return m_PrLateSeasonDEMethod
        End Get
        Set(ByVal value As Integer)
            m_PrLateSeasonDEMethod = value
            ' As with every setter in the class, the field is updated before the event is raised,
            ' so a handler that reads several properties sees this change already applied.
            RaiseEvent PrLateSeasonDEMethodChanged(Me, New System.EventArgs)
        End Set
    End Property

    ''End of Crop Condition Page

End Class
