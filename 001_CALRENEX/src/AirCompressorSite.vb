''' <summary>
''' Holds the settings for one compressed-air site and keeps them in step with a database row. Each
''' property setter stores its value and then raises the matching Changed event, so listeners
''' re-read after every assignment. LoadFromDB and SaveToDB move all eleven values between the
''' private fields and the current row of an ADODB recordset, using the same column names in both
''' directions. Loading writes the fields directly, so no Changed events fire.
''' </summary>
<Serializable()> _
Public Class AirCompressorSite

    'Various site info items 
    Dim m_City As String = "" 'City where site is located
    Dim m_SiteElevation As Double = 0.0 'elevation (ft) 
    Dim m_AverageAmbientTemp As Double = 60.0 'Average yearly ambient temp (F)
    Dim m_NumCompressors As Integer = 1 'number of compressors
    ''' <summary>
    ''' Defaults to a single compressor with no sequencer; LoadFromDB overwrites this and the other
    ''' defaults only when the recordset has a current row.
    ''' </summary>
    Dim m_MultiCompressorControl As MultiControlTypes = MultiControlTypes.NO_SEQUENCER 'how do they operate?
    Dim m_NominalOpPressure As Double = 0.0 'nominal operating pressure of compressors
    Dim m_NominalSupplyPressure As Double = 0.0 'nominal supply pressure
    Dim m_SystemVolume As Double = 0.0 'system air volume
    Dim m_ReceiverVolume As Double = 0.0 'air receiver volume
    ''' <summary>
    ''' This is the only flow field with a nonzero default. A site that is never loaded therefore
    ''' starts with 5.0 leakage and 0.0 unregulated flow.
    ''' </summary>
    Dim m_LeakageFlow As Double = 5.0 'est. leakage flow in the system
    Dim m_UnregulatedFlow As Double = 0.0 'other unregulated piped uses

    ''' <summary>
    ''' The numeric values are what SaveToDB writes to the SiteMultiControl column, and LoadFromDB
    ''' casts them back. Renumbering these members would change how rows that are already stored are
    ''' read.
    ''' </summary>
    Public Enum MultiControlTypes
        NO_SEQUENCER = 0
        SEQUENCER = 1
    End Enum

    ''' <summary>
    ''' There is one event per property. Each is raised only by that property's setter, and it
    ''' passes empty EventArgs, so handlers get no old or new value and must read the property.
    ''' </summary>
    Public Event CityChanged As System.EventHandler
    Public Event SiteElevationChanged As System.EventHandler
    Public Event AverageAmbientTempChanged As System.EventHandler
    Public Event NumCompressorsChanged As System.EventHandler
    Public Event MultiCompressorControlChanged As System.EventHandler
    Public Event NominalOpPressureChanged As System.EventHandler
    Public Event NominalSupplyPressureChanged As System.EventHandler
    Public Event SystemVolumeChanged As System.EventHandler
    Public Event ReceiverVolumeChanged As System.EventHandler
    Public Event LeakageFlowChanged As System.EventHandler
    Public Event UnregulatedFlowChanged As System.EventHandler

    Public Property City() As String
        Get
            City = m_City
        End Get
        Set(ByVal Value As String)
            ' The event is raised even when the new value equals the old one, so assigning the
            ' same value still notifies listeners.
            m_City = Value
            RaiseEvent CityChanged(Me, New System.EventArgs())
        End Set
    End Property

    Public Property SiteElevation() As Double
        Get
            SiteElevation = m_SiteElevation
        End Get
        Set(ByVal Value As Double)
            m_SiteElevation = Value
            RaiseEvent SiteElevationChanged(Me, New System.EventArgs())
        End Set
    End Property


    Public Property AverageAmbientTemp() As Double
        Get
            AverageAmbientTemp = m_AverageAmbientTemp
        End Get
        Set(ByVal Value As Double)
            m_AverageAmbientTemp = Value
            RaiseEvent AverageAmbientTempChanged(Me, New System.EventArgs())
        End Set
    End Property

    Public Property NumCompressors() As Integer
        Get
            NumCompressors = m_NumCompressors
        End Get
        Set(ByVal Value As Integer)
            ' No range check is made, so zero or negative counts are stored and announced as
            ' given.
            m_NumCompressors = Value
            RaiseEvent NumCompressorsChanged(Me, New System.EventArgs())
        End Set
    End Property

    Public Property MultiCompressorControl() As MultiControlTypes
        Get
            MultiCompressorControl = m_MultiCompressorControl
        End Get
        Set(ByVal Value As MultiControlTypes)
            m_MultiCompressorControl = Value
            RaiseEvent MultiCompressorControlChanged(Me, New System.EventArgs())
        End Set
    End Property

    Public Property NominalOpPressure() As Double
        Get
            NominalOpPressure = m_NominalOpPressure
        End Get
        Set(ByVal Value As Double)
            m_NominalOpPressure = Value
            RaiseEvent NominalOpPressureChanged(Me, New System.EventArgs())
        End Set
    End Property

    Public Property NominalSupplyPressure() As Double
        Get
            NominalSupplyPressure = m_NominalSupplyPressure
        End Get
        Set(ByVal Value As Double)
            m_NominalSupplyPressure = Value
            RaiseEvent NominalSupplyPressureChanged(Me, New System.EventArgs())
        End Set
    End Property

    Public Property SystemVolume() As Double
        Get
            SystemVolume = m_SystemVolume
        End Get
        Set(ByVal Value As Double)
            m_SystemVolume = Value
            RaiseEvent SystemVolumeChanged(Me, New System.EventArgs())
        End Set
    End Property

    Public Property ReceiverVolume() As Double
        Get
            ReceiverVolume = m_ReceiverVolume
        End Get
        Set(ByVal Value As Double)
            m_ReceiverVolume = Value
            RaiseEvent ReceiverVolumeChanged(Me, New System.EventArgs())
        End Set
    End Property

    Public Property LeakageFlow() As Double
        Get
            LeakageFlow = m_LeakageFlow
        End Get
        Set(ByVal Value As Double)
            m_LeakageFlow = Value
            RaiseEvent LeakageFlowChanged(Me, New System.EventArgs())
        End Set
    End Property

    Public Property UnregulatedFlow() As Double
        Get
            UnregulatedFlow = m_UnregulatedFlow
        End Get
        Set(ByVal Value As Double)
            m_UnregulatedFlow = Value
            RaiseEvent UnregulatedFlowChanged(Me, New System.EventArgs())
        End Set
    End Property

    ''' <summary>
    ''' Reads only the current row and does not move the cursor; the caller positions the recordset
    ''' first. At EOF every field keeps its previous value. Because the private fields are set
    ''' directly, none of the Changed events fire during a load.
    ''' </summary>
    Public Sub LoadFromDB(ByRef rs As ADODB.Recordset)
        'load the db values into the object
        If rs.EOF = False Then
            m_NumCompressors = Utils.SafeCInt(rs.Fields("NumCompressors"))
            m_City = Utils.SafeCStr(rs.Fields("City"))
            m_SiteElevation = Utils.SafeCDbl(rs.Fields("SiteElevation"))
            ' The column name differs from the property name: SiteTemperature holds the average
            ' ambient temperature.
            m_AverageAmbientTemp = Utils.SafeCDbl(rs.Fields("SiteTemperature"))
            ' The integer is cast without checking that it is a defined member. A stored 2, for
            ' example, becomes an enum value that matches neither NO_SEQUENCER nor SEQUENCER.
            m_MultiCompressorControl = CType(Utils.SafeCInt(rs.Fields("SiteMultiControl")), MultiControlTypes)
            m_NominalOpPressure = Utils.SafeCDbl(rs.Fields("SiteOpPressure"))
            m_NominalSupplyPressure = Utils.SafeCDbl(rs.Fields("SiteSupplyPressure"))
            m_SystemVolume = Utils.SafeCDbl(rs.Fields("SiteSystemVolume"))
            m_ReceiverVolume = Utils.SafeCDbl(rs.Fields("SiteReceiverVolume"))
            m_LeakageFlow = Utils.SafeCDbl(rs.Fields("SiteLeakageFlow"))
            m_UnregulatedFlow = Utils.SafeCDbl(rs.Fields("SiteUnregFlow"))
        End If
    End Sub

    ''' <summary>
    ''' Sets the field values on the current row but never calls Update, so the caller must commit
    ''' the row. At EOF nothing is written.
    ''' </summary>
    Public Sub SaveToDB(ByRef rs As ADODB.Recordset)
        'save the values from the object to the database
        If rs.EOF = False Then
            rs.Fields("NumCompressors").Value = m_NumCompressors
            rs.Fields("City").Value = m_City
            rs.Fields("SiteElevation").Value = m_SiteElevation
            rs.Fields("SiteTemperature").Value = m_AverageAmbientTemp
            ' The enum is written as its underlying number: 0 for NO_SEQUENCER, 1 for SEQUENCER.
            rs.Fields("SiteMultiControl").Value = m_MultiCompressorControl
            rs.Fields("SiteOpPressure").Value = m_NominalOpPressure
            rs.Fields("SiteSupplyPressure").Value = m_NominalSupplyPressure
            rs.Fields("SiteSystemVolume").Value = m_SystemVolume
            rs.Fields("SiteReceiverVolume").Value = m_ReceiverVolume
            rs.Fields("SiteLeakageFlow").Value = m_LeakageFlow
            ' The column names here must stay identical to those read in LoadFromDB, or a saved
            ' value will not come back on the next load.
            rs.Fields("SiteUnregFlow").Value = m_UnregulatedFlow
        End If
    End Sub

End Class
