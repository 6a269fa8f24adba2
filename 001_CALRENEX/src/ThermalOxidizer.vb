' Holds the nameplate, type, combustion and fan data of one thermal oxidizer, and writes it to or
' reads it from one row of the ThermalOxidizerDetail table through an ADODB connection. Each
' property setter stores its value and then raises a matching Changed event. Some setters cascade:
' choosing an oxidizer type resets the catalytic flag, and a motor letter code other than "N/A"
' overwrites the matching motor efficiency. Rows are looked up by an ID together with a line item
' taken from the measure model, so one ID can hold a separate oxidizer for each model. Loading
' writes the fields directly and then reapplies the oxidizer type, so the catalytic flag is
' derived from the type rather than read back.
Imports ADODB
<Serializable()> _
Public Class ThermalOxidizer
#Region "Member Variables"
    ''' <summary>
    ''' The defaults give a new object a consistent state: THERMAL with IsCatalytic False, a
    ''' turndown ratio of 3, blower and fan efficiencies of 75, and "N/A" as the letter code that
    ''' the letter code setters skip. Numeric fields left at zero are saved as zero.
    ''' </summary>
    Private m_Manufacturer As String = ""
    ' Thermal oxidizer manufacturer label 
    Private m_ModelNum As String = ""
    ' Oxidizer model number 
    Private m_SerialNum As String = ""
    ' Oxidizer serial number 
    Private m_OxidizerType As OxidizerTypes = OxidizerTypes.THERMAL
    ' Oxidizer type (recuperative, recuperative catalytic, regenerative, or regenerative catalytic) 
    Private m_IsCatalytic As Boolean = False
    ' Is the oxidizer catalytic or thermal 
    Private m_HeatExchangerEff As Double = 0
    ' Percent thermal efficiency for recuperative or regenerative VOC/HAP oxidation: 95 percent for recuperative and 98 percent for regenerative
    Private m_CombustionChamberTemp As Double = 0
    ' Combustion chamber temperature (600-1800 degrees F) 
    Private m_TurndownRatio As Double = 3
    ' Oxidizer turndown ratio. default is 3 
    Private m_CombustionPressureDrop As Double = 0
    ' Combustion blower pressure drop in inches of water 
    Private m_CombustionAirFlow As Double = 0
    ' Combustion Air Flow in scfm 
    Private m_CombustionBlowerHP As Double = 0
    ' Combustion blower motor horsepower 
    Private m_CombustionBlowerMotorEff As Double = 0
    ' Combustion blower motor efficiency (25-95). Required for horsepower loading calcs 
    Private m_CombustionBlowerMotorLetterCode As String = "N/A"
    ' Combustion blower motor efficiency letter codes 
    Private m_CombustionBlowerEff As Double = 75
    ' Combustion blower fan efficiency (60-80). Default = 75. Calculated from pressure drop and airflow 
    Private m_OxPressureDrop As Double = 0
    ' VOC/HAP destruction unit total pressure drop (inches of water) 
    Private m_OxidationFanHP As Double = 0
    ' Oxidation fan horsepower 
    Private m_OxidationFanMotorEff As Double = 0
    ' Oxidation fan motor efficiency (25-95). Default = nominal efficiency. 
    Private m_OxidationFanMotorLetterCode As String = "N/A"
    ' Oxidation fan motor efficiency letter codes 
    Private m_OxidationFanEff As Double = 75
    ' Oxidation fan efficiency (65-85). Default = 75. Calculated from pressure drop and airflow 
    Private m_BlowerRunsAtIdle As Boolean = False
    ' Combustion Blower runs continuously at Idle 
    Private m_BlowerRunsAtFull As Boolean = False
    ' Combustion Blower runs continuously at full capacity 
    Private m_BlowerDrawsFreshAir As Boolean = False
    ' Combustion blower draws at least 50% fresh air 
#End Region
#Region "Events"
    ''' <summary>
    ''' Each event below is raised by the setter of the property with the same stem, after the field
    ''' is updated, with Me as sender and empty EventArgs. LoadFromDatabase bypasses the setters, so
    ''' loading raises only IsCatalyticChanged and OxidizerTypeChanged.
    ''' </summary>
    Public Event ManufacturerChanged As EventHandler
    Public Event ModelNumChanged As EventHandler
    Public Event SerialNumChanged As EventHandler
    Public Event OxidizerTypeChanged As EventHandler
    Public Event IsCatalyticChanged As EventHandler
    Public Event HeatExchangerEffChanged As EventHandler
    Public Event CombustionChamberTempChanged As EventHandler
    Public Event TurndownRatioChanged As EventHandler
    Public Event OxPressureDropChanged As EventHandler
    Public Event CombustionPressureDropChanged As EventHandler
    Public Event CombustionAirFlowChanged As EventHandler
    Public Event CombustionBlowerHPChanged As EventHandler
    Public Event CombustionBlowerMotorEffChanged As EventHandler
    Public Event CombustionBlowerMotorLetterCodeChanged As EventHandler
    Public Event CombustionBlowerEffChanged As EventHandler
    Public Event OxidationFanHPChanged As EventHandler
    Public Event OxidationFanMotorEffChanged As EventHandler
    Public Event OxidationFanMotorLetterCodeChanged As EventHandler
    Public Event OxidationFanEffChanged As EventHandler
    Public Event BlowerRunsAtIdleChanged As EventHandler
    Public Event BlowerRunsAtFullChanged As EventHandler
    Public Event BlowerDrawsFreshAirChanged As EventHandler
#End Region
#Region "Properties"
    Public Property Manufacturer() As String
        ' Property for Manufacturer.
        Get
            Return m_Manufacturer
        End Get

        Set(ByVal value As String)
            m_Manufacturer = value
            ' The event fires on every assignment, even when the new value equals the old one.
            RaiseEvent ManufacturerChanged(Me, New EventArgs)
        End Set
    End Property

    Public Property ModelNum() As String
        ' Property for ModelNum.
        Get
            Return m_ModelNum
        End Get

        Set(ByVal value As String)
            m_ModelNum = value
            RaiseEvent ModelNumChanged(Me, New EventArgs)
        End Set
    End Property

    Public Property SerialNum() As String
        ' Property for SerialNum.
        Get
            Return m_SerialNum
        End Get

        Set(ByVal value As String)
            m_SerialNum = value
            RaiseEvent SerialNumChanged(Me, New EventArgs)
        End Set
    End Property

    ''' <summary>
    ''' SaveToDatabase stores these members' underlying integers in the OxidizerType column, running
    ''' from THERMAL = 0 to REGENERATIVE_CATALYTIC = 5. Reordering or inserting members would change
    ''' the meaning of rows already saved.
    ''' </summary>
    Public Enum OxidizerTypes
        THERMAL
        CATALYTIC
        RECUPERATIVE
        RECUPERATIVE_CATALYTIC
        REGENERATIVE
        REGENERATIVE_CATALYTIC
    End Enum
    Public Property OxidizerType() As OxidizerTypes
        ' Property for OxidizerType.
        Get
            Return m_OxidizerType
        End Get

        Set(ByVal value As OxidizerTypes)
            ' The field is written before IsCatalytic is recomputed, so a handler of
            ' IsCatalyticChanged already reads the new type. IsCatalyticChanged fires before
            ' OxidizerTypeChanged.
            m_OxidizerType = value

            ' Only the three non-catalytic members map to False; CATALYTIC, RECUPERATIVE_CATALYTIC
            ' and REGENERATIVE_CATALYTIC map to True. For example, setting REGENERATIVE_CATALYTIC
            ' (5) takes the Else branch and sets IsCatalytic to True.
            If value = OxidizerTypes.THERMAL Or _
               value = OxidizerTypes.RECUPERATIVE Or _
               value = OxidizerTypes.REGENERATIVE Then
                IsCatalytic = False
            Else
                IsCatalytic = True
            End If

            RaiseEvent OxidizerTypeChanged(Me, New EventArgs)
        End Set
    End Property

    ''' <summary>
    ''' IsCatalytic can also be set on its own. However, any later OxidizerType assignment
    ''' overwrites it from the type, including the one at the end of LoadFromDatabase.
    ''' </summary>
    Public Property IsCatalytic() As Boolean
        ' Property for IsCatalytic.
        Get
            Return m_IsCatalytic
        End Get

        Set(ByVal value As Boolean)
            m_IsCatalytic = value
            RaiseEvent IsCatalyticChanged(Me, New EventArgs)
        End Set
    End Property

    ''' <summary>
    ''' Persisted in the ThermalEff column, not in a column named after this property.
    ''' </summary>
    Public Property HeatExchangerEff() As Double
        ' Property for HeatExchangerEff.
        Get
            Return m_HeatExchangerEff
        End Get

        Set(ByVal value As Double)
            m_HeatExchangerEff = value
            RaiseEvent HeatExchangerEffChanged(Me, New EventArgs)
        End Set
    End Property

    Public Property CombustionChamberTemp() As Double
        ' Property for CombustionChamberTemp.
        Get
            Return m_CombustionChamberTemp
        End Get

        Set(ByVal value As Double)
            m_CombustionChamberTemp = value
            RaiseEvent CombustionChamberTempChanged(Me, New EventArgs)
        End Set
    End Property

    Public Property TurndownRatio() As Double
        ' Property for TurndownRatio.
        Get
            Return m_TurndownRatio
        End Get

        Set(ByVal value As Double)
            m_TurndownRatio = value
            RaiseEvent TurndownRatioChanged(Me, New EventArgs)
        End Set
    End Property

    ''' <summary>
    ''' Persisted in the OxidizerPressureDrop column.
    ''' </summary>
    Public Property OxPressureDrop() As Double
        ' Property for OxPressureDrop.
        Get
            Return m_OxPressureDrop
        End Get

        Set(ByVal value As Double)
            m_OxPressureDrop = value
            RaiseEvent OxPressureDropChanged(Me, New EventArgs)
        End Set
    End Property

    Public Property CombustionPressureDrop() As Double
        ' Property for CombustionPressureDrop.
        Get
            Return m_CombustionPressureDrop
        End Get

        Set(ByVal value As Double)
            m_CombustionPressureDrop = value
            RaiseEvent CombustionPressureDropChanged(Me, New EventArgs)
        End Set
    End Property

    Public Property CombustionAirFlow() As Double
        ' Property for CombustionAirFlow.
        Get
            Return m_CombustionAirFlow
        End Get

        Set(ByVal value As Double)
            m_CombustionAirFlow = value
            RaiseEvent CombustionAirFlowChanged(Me, New EventArgs)
        End Set
    End Property

    Public Property CombustionBlowerHP() As Double
        ' Property for CombustionBlowerHP.
        Get
            Return m_CombustionBlowerHP
        End Get

        Set(ByVal value As Double)
            m_CombustionBlowerHP = value
            RaiseEvent CombustionBlowerHPChanged(Me, New EventArgs)
        End Set
    End Property

    ''' <summary>
    ''' A letter code other than "N/A" assigned later replaces a value set here.
    ''' </summary>
    Public Property CombustionBlowerMotorEff() As Double
        ' Property for CombustionBlowerMotorEff.
        Get
            Return m_CombustionBlowerMotorEff
        End Get

        Set(ByVal value As Double)
            m_CombustionBlowerMotorEff = value
            RaiseEvent CombustionBlowerMotorEffChanged(Me, New EventArgs)
        End Set
    End Property

    Public Property CombustionBlowerMotorLetterCode() As String
        ' Property for CombustionBlowerMotorLetterCode.
        Get
            Return m_CombustionBlowerMotorLetterCode
        End Get

        Set(ByVal value As String)
            ' The code is stored before the efficiency lookup. "N/A" is the only value that skips
            ' the lookup, and it leaves CombustionBlowerMotorEff at whatever it already held. For
            ' any other code, LetterCodeToEff's result replaces the efficiency through its
            ' property, so CombustionBlowerMotorEffChanged fires before
            ' CombustionBlowerMotorLetterCodeChanged.
            m_CombustionBlowerMotorLetterCode = value
            If Not (value = "N/A") Then
                CombustionBlowerMotorEff = LetterCodeToEff(value)
            End If
            RaiseEvent CombustionBlowerMotorLetterCodeChanged(Me, New EventArgs)
        End Set
    End Property

    Public Property CombustionBlowerEff() As Double
        ' Property for CombustionBlowerEff.
        Get
            Return m_CombustionBlowerEff
        End Get

        Set(ByVal value As Double)
            m_CombustionBlowerEff = value
            RaiseEvent CombustionBlowerEffChanged(Me, New EventArgs)
        End Set
    End Property

    Public Property OxidationFanHP() As Double
        ' Property for OxidationFanHP.
        Get
            Return m_OxidationFanHP
        End Get

        Set(ByVal value As Double)
            m_OxidationFanHP = value
            RaiseEvent OxidationFanHPChanged(Me, New EventArgs)
        End Set
    End Property

    ''' <summary>
    ''' A letter code other than "N/A" assigned later replaces a value set here.
    ''' </summary>
    Public Property OxidationFanMotorEff() As Double
        ' Property for OxidationFanMotorEff.
        Get
            Return m_OxidationFanMotorEff
        End Get

        Set(ByVal value As Double)
            m_OxidationFanMotorEff = value
            RaiseEvent OxidationFanMotorEffChanged(Me, New EventArgs)
        End Set
    End Property

    Public Property OxidationFanMotorLetterCode() As String
        ' Property for OxidationFanMotorLetterCode.
        Get
            Return m_OxidationFanMotorLetterCode
        End Get

        Set(ByVal value As String)
            ' This follows the same rule as the combustion blower letter code. "N/A" keeps the
            ' current OxidationFanMotorEff. Any other code replaces it, raising
            ' OxidationFanMotorEffChanged before OxidationFanMotorLetterCodeChanged.
            m_OxidationFanMotorLetterCode = value
            If Not (value = "N/A") Then
                OxidationFanMotorEff = LetterCodeToEff(value)
            End If
            RaiseEvent OxidationFanMotorLetterCodeChanged(Me, New EventArgs)
        End Set
    End Property

    Public Property OxidationFanEff() As Double
        ' Property for OxidationFanEff.
        Get
            Return m_OxidationFanEff
        End Get

        Set(ByVal value As Double)
            m_OxidationFanEff = value
            RaiseEvent OxidationFanEffChanged(Me, New EventArgs)
        End Set
    End Property

    Public Property BlowerRunsAtIdle() As Boolean
        ' Property for BlowerRunsAtIdle.
        Get
            Return m_BlowerRunsAtIdle
        End Get

        Set(ByVal value As Boolean)
            m_BlowerRunsAtIdle = value
            RaiseEvent BlowerRunsAtIdleChanged(Me, New EventArgs)
        End Set
    End Property

    Public Property BlowerRunsAtFull() As Boolean
        ' Property for BlowerRunsAtFull.
        Get
            Return m_BlowerRunsAtFull
        End Get

        Set(ByVal value As Boolean)
            m_BlowerRunsAtFull = value
            RaiseEvent BlowerRunsAtFullChanged(Me, New EventArgs)
        End Set
    End Property

    Public Property BlowerDrawsFreshAir() As Boolean
        ' Property for BlowerDrawsFreshAir.
        Get
            Return m_BlowerDrawsFreshAir
        End Get

        Set(ByVal value As Boolean)
            m_BlowerDrawsFreshAir = value
            RaiseEvent BlowerDrawsFreshAirChanged(Me, New EventArgs)
        End Set
    End Property
#End Region
#Region "Public Methods"
    ''' <summary>
    ''' Inserts or overwrites the row for this ID and model, writing every field including the
    ''' derived IsCatalytic flag. LoadFromDatabase reads the same columns back, except IsCatalytic.
    ''' </summary>
    Public Sub SaveToDatabase( _
            ByVal ID As Integer, _
            ByVal iModel As ThermalOxidizerMeasure.MeasureModel, _
            ByVal Conn As ADODB.Connection _
        )
        ' Save current state to database 
        Dim RS As New ADODB.Recordset

        ' The recordset is opened with a dynamic cursor and pessimistic locking so the selected
        ' row can be edited in place. Only rows with this ID and line item are selected, and the
        ' current record after opening, the first match, is the one edited.
        RS.Open("SELECT * FROM ThermalOxidizerDetail WHERE ID=" & ID & " AND LineItem=" & CInt(iModel), Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
        Try
        ' EOF right after opening means no row matched, so a new row is added and its two key
        ' fields are set. Otherwise the existing row's values are overwritten.
        If RS.EOF Then
            RS.AddNew()
            RS.Fields("ID").Value = ID
            RS.Fields("LineItem").Value = CInt(iModel)
        End If

        RS.Fields("Manufacturer").Value = m_Manufacturer
        RS.Fields("ModelNum").Value = m_ModelNum
        RS.Fields("SerialNum").Value = m_SerialNum
        ' Stored as the enum's integer; for example, RECUPERATIVE is saved as 2.
        RS.Fields("OxidizerType").Value = m_OxidizerType
        ' Booleans are stored as 1 or 0, and LoadFromDatabase turns them back by comparing with 1.
        RS.Fields("IsCatalytic").Value = IIf(m_IsCatalytic, 1, 0)
        RS.Fields("ThermalEff").Value = m_HeatExchangerEff
        RS.Fields("CombustionChamberTemp").Value = m_CombustionChamberTemp
        RS.Fields("TurndownRatio").Value = m_TurndownRatio
        RS.Fields("CombustionPressureDrop").Value = m_CombustionPressureDrop
        RS.Fields("CombustionAirFlow").Value = m_CombustionAirFlow
        RS.Fields("CombustionBlowerHP").Value = m_CombustionBlowerHP
        RS.Fields("CombustionBlowerMotorEff").Value = m_CombustionBlowerMotorEff
        RS.Fields("CombustionBlowerMotorLetterCode").Value = m_CombustionBlowerMotorLetterCode
        RS.Fields("CombustionBlowerEff").Value = m_CombustionBlowerEff
        RS.Fields("OxidizerPressureDrop").Value = m_OxPressureDrop
        RS.Fields("OxidationFanHP").Value = m_OxidationFanHP
        RS.Fields("OxidationFanMotorEff").Value = m_OxidationFanMotorEff
        RS.Fields("OxidationFanMotorLetterCode").Value = m_OxidationFanMotorLetterCode
        RS.Fields("OxidationFanEff").Value = m_OxidationFanEff
        RS.Fields("BlowerRunsAtIdle").Value = IIf(m_BlowerRunsAtIdle, 1, 0)
        RS.Fields("BlowerRunsAtFull").Value = IIf(m_BlowerRunsAtFull, 1, 0)
        RS.Fields("BlowerDrawsFreshAir").Value = IIf(m_BlowerDrawsFreshAir, 1, 0)
        ' Nothing reaches the table until Update. An exception before this point leaves the add or
        ' edit pending for the Finally block.
        RS.Update()

        Finally
            ' If a field assignment or Update threw, the record is still in add or edit mode, and
            ' CancelUpdate discards the half-written row before the recordset is closed. After a
            ' successful Update the edit mode is adEditNone, so nothing is cancelled.
            If RS.EditMode <> EditModeEnum.adEditNone Then RS.CancelUpdate()
            RS.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reads back the row that SaveToDatabase wrote for the same ID and model. When no row matches,
    ''' every field keeps its current value.
    ''' </summary>
    Public Sub LoadFromDatabase( _
            ByVal ID As Integer, _
            ByVal iModel As ThermalOxidizerMeasure.MeasureModel, _
            ByVal Conn As ADODB.Connection _
        )
        ' Load current state from database 
        Dim RS As ADODB.Recordset

        ' Conn.Execute returns a forward-only, read-only recordset, which is enough here because
        ' only the first matching row is read.
        RS = Conn.Execute("SELECT * FROM ThermalOxidizerDetail WHERE ID=" & ID & " AND LineItem=" & CInt(iModel))
        If Not (RS.EOF) Then
            ' Values are assigned straight to the fields, bypassing the setters. No Changed events
            ' fire here, and the loaded letter codes do not overwrite the stored motor
            ' efficiencies.
            m_Manufacturer = RS.Fields("Manufacturer").Value
            m_ModelNum = RS.Fields("ModelNum").Value
            m_SerialNum = RS.Fields("SerialNum").Value
            ' CInt turns the stored integer back into the enum member with the same value; for
            ' example, 4 becomes REGENERATIVE. The IsCatalytic column is not read, because the
            ' flag is derived from this type afterwards.
            m_OxidizerType = CInt(RS.Fields("OxidizerType").Value)
            m_HeatExchangerEff = RS.Fields("ThermalEff").Value
            m_CombustionChamberTemp = RS.Fields("CombustionChamberTemp").Value
            m_TurndownRatio = RS.Fields("TurndownRatio").Value
            m_CombustionPressureDrop = RS.Fields("CombustionPressureDrop").Value
            m_CombustionAirFlow = RS.Fields("CombustionAirFlow").Value
            m_CombustionBlowerHP = RS.Fields("CombustionBlowerHP").Value
            m_CombustionBlowerMotorEff = RS.Fields("CombustionBlowerMotorEff").Value
            m_CombustionBlowerMotorLetterCode = RS.Fields("CombustionBlowerMotorLetterCode").Value
            m_CombustionBlowerEff = RS.Fields("CombustionBlowerEff").Value
            m_OxPressureDrop = RS.Fields("OxidizerPressureDrop").Value
            m_OxidationFanHP = RS.Fields("OxidationFanHP").Value
            m_OxidationFanMotorEff = RS.Fields("OxidationFanMotorEff").Value
            m_OxidationFanMotorLetterCode = RS.Fields("OxidationFanMotorLetterCode").Value
            m_OxidationFanEff = RS.Fields("OxidationFanEff").Value
            ' Only a stored value equal to 1 yields True; 0 or any other number yields False.
            m_BlowerRunsAtIdle = IIf(RS.Fields("BlowerRunsAtIdle").Value = 1, True, False)
            m_BlowerRunsAtFull = IIf(RS.Fields("BlowerRunsAtFull").Value = 1, True, False)
            m_BlowerDrawsFreshAir = IIf(RS.Fields("BlowerDrawsFreshAir").Value = 1, True, False)
        End If

        ' After the recordset is closed, the type is assigned to itself so that its setter
        ' recomputes IsCatalytic and raises IsCatalyticChanged and then OxidizerTypeChanged. This
        ' happens even when no row was found, in which case the flag is recomputed from the type
        ' already held.
        RS.Close()

        ' Check if thermal or catalytic 
        OxidizerType = OxidizerType
    End Sub
#End Region
End Class
