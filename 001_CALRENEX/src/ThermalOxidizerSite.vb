''' <summary>
''' Keeps the waste-gas and site inputs of one thermal oxidizer record, announces each change
''' through its own event, and derives the heat released by VOC from those inputs. Each setter whose
''' value feeds the heat formula also raises HeatReleasedFromVOCChanged, so listeners bound to the
''' derived value refresh without tracking its inputs. LoadFromDatabase fills the backing fields
''' from the ThermalOxidizerMeasure row with the given ID without raising any event. SaveToDatabase
''' writes those fields, plus the derived heat, back into that same row, which must already exist.
''' </summary>
<Serializable()> Public Class ThermalOxidizerSite

    Private m_VOCConcentration As Double = 0 '(ppmv)
    Private m_VOCLoading As Double = 0 'No Default Value Given
    ''' <summary>
    ''' Held as Integer although the VOCHeat property takes and returns Double, so any fractional
    ''' part is lost on set and on load.
    ''' </summary>
    Private m_VOCHeat As Integer = 0
    Private m_WasteGasFlow As Double = 0 '(cfm)
    Private m_WasteGasTemp As Double = 0 '(F)
    Private m_DestructionRemovalEff As Double = 0 '(%)
    Private m_City As String = "" 'No Default Value Given
    Private m_SiteElevation As Double = 0 '(feet)
    Private m_AverageAmbientTemp As Double = 0 '(F)
    Private m_AnnualOpHoursIdle As Double = 0 '(Hours)
    Private m_AnnualOpHoursFull As Double = 0 '(Hours)

    Public Event VOCConcentrationChanged As EventHandler
    Public Property VOCConcentration() As Double
        Set(ByVal Value As Double)
            m_VOCConcentration = Value
            RaiseEvent VOCConcentrationChanged(Me, New EventArgs)
            RaiseEvent HeatReleasedFromVOCChanged(Me, New EventArgs)
        End Set
        Get
            Return m_VOCConcentration
        End Get
    End Property

    Public Event VOCLoadingChanged As EventHandler
    Public Property VOCLoading() As Double
        Set(ByVal Value As Double)
            m_VOCLoading = Value
            RaiseEvent VOCLoadingChanged(Me, New EventArgs)
            RaiseEvent HeatReleasedFromVOCChanged(Me, New EventArgs)
        End Set
        Get
            Return m_VOCLoading
        End Get
    End Property

    Public Event VOCHeatChanged As EventHandler
    Public Property VOCHeat() As Double
        Set(ByVal Value As Double)
            ' CInt rounds half to even, so 12.5 is stored as 12 and 13.5 as 14.
            m_VOCHeat = CInt(Value)
            RaiseEvent VOCHeatChanged(Me, New EventArgs)
            RaiseEvent HeatReleasedFromVOCChanged(Me, New EventArgs)
        End Set
        Get
            Return m_VOCHeat
        End Get
    End Property

    Public Event WasteGasFlowChanged As EventHandler
    Public Property WasteGasFlow() As Double
        Set(ByVal Value As Double)
            m_WasteGasFlow = Value
            RaiseEvent WasteGasFlowChanged(Me, New EventArgs)
            RaiseEvent HeatReleasedFromVOCChanged(Me, New EventArgs)
        End Set
        Get
            Return m_WasteGasFlow
        End Get
    End Property

    Public Event WasteGasTempChanged As EventHandler
    Public Property WasteGasTemp() As Double
        Set(ByVal Value As Double)
            m_WasteGasTemp = Value
            ' No heat event is raised here because the temperature takes no part in
            ' HeatReleasedFromVOC.
            RaiseEvent WasteGasTempChanged(Me, New EventArgs)
        End Set
        Get
            Return m_WasteGasTemp
        End Get
    End Property

    Public Event HeatReleasedFromVOCChanged As EventHandler
    Public ReadOnly Property HeatReleasedFromVOC() As Double
        Get
            ' The loading branch is taken only when loading, heat and efficiency are all positive.
            ' If any of them is zero, as in a new object, the concentration and flow estimate is
            ' used, and that estimate ignores efficiency. Example: loading 100, heat 5000 and
            ' efficiency 99 give 100 × 5000 × 0.99 = 495,000.
            If (m_VOCLoading > 0 And m_VOCHeat > 0 And m_DestructionRemovalEff > 0) Then
                Return (m_VOCLoading * m_VOCHeat * (m_DestructionRemovalEff / 100))
            Else
                ' Example: concentration 100 and flow 1000 give 100 × 25 × 1000 × 60 × 0.075 ×
                ' 0.28 = 3,150,000.
                Return (m_VOCConcentration * 25 * m_WasteGasFlow * 60 * 0.075 * 0.28)
            End If
        End Get
    End Property

    Public Event DestructionRemovalEffChanged As EventHandler
    Public Property DestructionRemovalEff() As Double
        Set(ByVal Value As Double)
            m_DestructionRemovalEff = Value
            RaiseEvent DestructionRemovalEffChanged(Me, New EventArgs)
            RaiseEvent HeatReleasedFromVOCChanged(Me, New EventArgs)
        End Set
        Get
            Return m_DestructionRemovalEff
        End Get
    End Property

    Public Event CityChanged As EventHandler
    Public Property City() As String
        Set(ByVal Value As String)
            m_City = Value
            RaiseEvent CityChanged(Me, New EventArgs)
        End Set
        Get
            Return m_City
        End Get
    End Property

    Public Event SiteElevationChanged As EventHandler
    Public Property SiteElevation() As Double
        Set(ByVal Value As Double)
            m_SiteElevation = Value
            RaiseEvent SiteElevationChanged(Me, New EventArgs)
        End Set
        Get
            Return m_SiteElevation
        End Get
    End Property

    Public Event AverageAmbientTempChanged As EventHandler
    Public Property AverageAmbientTemp() As Double
        Set(ByVal Value As Double)
            m_AverageAmbientTemp = Value
            RaiseEvent AverageAmbientTempChanged(Me, New EventArgs)
        End Set
        Get
            Return m_AverageAmbientTemp
        End Get
    End Property

    Public Event AnnualOpHoursIdleChanged As EventHandler
    Public Property AnnualOpHoursIdle() As Double
        Set(ByVal Value As Double)
            m_AnnualOpHoursIdle = Value
            RaiseEvent AnnualOpHoursIdleChanged(Me, New EventArgs)
        End Set
        Get
            Return m_AnnualOpHoursIdle
        End Get
    End Property

    Public Event AnnualOpHoursFullChanged As EventHandler
    Public Property AnnualOpHoursFull() As Double
        Set(ByVal Value As Double)
            m_AnnualOpHoursFull = Value
            RaiseEvent AnnualOpHoursFullChanged(Me, New EventArgs)
        End Set
        Get
            Return m_AnnualOpHoursFull
        End Get
    End Property

    Public Sub SaveToDatabase(ByVal ID As Integer, ByVal Conn As ADODB.Connection)
        Dim RST As New ADODB.Recordset
        ' The recordset is opened dynamic with optimistic locking so that its fields can be edited
        ' and written back by Update.
        RST.Open("SELECT * FROM ThermalOxidizerMeasure WHERE ID=" & ID, Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ' When no row has this ID, nothing is written and no row is inserted, and the call ends
        ' without notice.
        If Not RST.EOF Then

            RST.Fields("VOCConcentration").Value = m_VOCConcentration
            RST.Fields("VOCLoading").Value = m_VOCLoading
            RST.Fields("VOCHeat").Value = m_VOCHeat
            RST.Fields("WasteGasFlow").Value = m_WasteGasFlow
            RST.Fields("WasteGasTemp").Value = m_WasteGasTemp
            RST.Fields("DestructionRemovalEff").Value = m_DestructionRemovalEff
            ' The derived value is stored as computed from the current fields. LoadFromDatabase
            ' never reads it back but recomputes it from the loaded inputs.
            RST.Fields("HeatReleasedFromVOC").Value = HeatReleasedFromVOC

            RST.Fields("City").Value = m_City
            RST.Fields("SiteElevation").Value = m_SiteElevation
            RST.Fields("AverageAmbientTemp").Value = m_AverageAmbientTemp
            RST.Fields("AnnualOpHoursIdle").Value = m_AnnualOpHoursIdle
            RST.Fields("AnnualOpHoursFull").Value = m_AnnualOpHoursFull
            RST.Update()
        End If
        RST.Close()
    End Sub
    Public Sub LoadFromDatabase(ByVal ID As Integer, ByVal Conn As ADODB.Connection)
        ' Conn.Execute returns a read-only recordset, which is enough here since values are only
        ' read.
        Dim RST As ADODB.Recordset = Conn.Execute("SELECT * FROM ThermalOxidizerMeasure WHERE ID=" & ID)
        ' Fields are assigned directly, so no change events fire, and anything bound to the
        ' properties must refresh itself after loading. If no row matches, the object keeps its
        ' current values.
        If Not RST.EOF Then
            ' Each column read here must hold a non-null value, because CDbl, CInt or CStr on a
            ' database null throws.
            m_VOCConcentration = CDbl(RST.Fields("VOCConcentration").Value)
            m_VOCLoading = CDbl(RST.Fields("VOCLoading").Value)
            ' CInt rounds the stored heat value in the same way the VOCHeat setter does.
            m_VOCHeat = CInt(RST.Fields("VOCHeat").Value)
            m_WasteGasFlow = CDbl(RST.Fields("WasteGasFlow").Value)
            m_WasteGasTemp = CDbl(RST.Fields("WasteGasTemp").Value)
            m_DestructionRemovalEff = CDbl(RST.Fields("DestructionRemovalEff").Value)

            m_City = CStr(RST.Fields("City").Value)
            m_SiteElevation = CDbl(RST.Fields("SiteElevation").Value)
            m_AverageAmbientTemp = CDbl(RST.Fields("AverageAmbientTemp").Value)
            m_AnnualOpHoursIdle = CDbl(RST.Fields("AnnualOpHoursIdle").Value)
            m_AnnualOpHoursFull = CDbl(RST.Fields("AnnualOpHoursFull").Value)
        End If
        RST.Close()
    End Sub
End Class
