' Binds a chiller upgrade measure's data fields to the form's controls, with separate baseline,
' measure and SPC sections. The constructor builds the measure data from the project and points
' each control at one of its fields. It then places the panels and sets which ones are visible.
' Last, it narrows the measure condenser choices by the project's utility. Changing the baseline
' capacity option later switches the sizing panels on both tabs.
Imports EngageAPI

Public Class Ctrl_HVC_HEChillers

#Region "      Member Variables"
    ''' <summary>
    ''' Created once in the constructor. The two properties and every control binding read and write
    ''' through this object.
    ''' </summary>
    Private m_HECData As Measures.HVC_HEChillers
#End Region

#Region "      Properties"
    ''' <summary>
    ''' The setter replaces the allowed values and then calls LoadDataSource(True). This reloads the
    ''' list, so a bound combo box shows the narrower set at once.
    ''' </summary>
    Public Property AllowedBaselineCondenserTypes() As Data.DataValuesList
        Get
            Return m_HECData.LstBaseCondenserType.AllowedDataValuesList
        End Get
        Set(ByVal value As Data.DataValuesList)
            m_HECData.LstBaseCondenserType.AllowedDataValuesList = value
            m_HECData.LstBaseCondenserType.LoadDataSource(True)
        End Set
    End Property
    ''' <summary>
    ''' Same pattern as the baseline property. LoadCompressorTypes uses this one to limit the
    ''' measure condenser choices.
    ''' </summary>
    Public Property AllowedMeasureCondenserTypes() As Data.DataValuesList
        Get
            Return m_HECData.LstMsrCondenserType.AllowedDataValuesList
        End Get
        Set(ByVal value As Data.DataValuesList)
            m_HECData.LstMsrCondenserType.AllowedDataValuesList = value
            m_HECData.LstMsrCondenserType.LoadDataSource(True)
        End Set
    End Property
#End Region

#Region "      Constructors"
    Public Sub New(ByRef Project As BuildingProject)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        m_HECData = New Measures.HVC_HEChillers(Project)
        ' m_Data refers to the same object, so any code that works through m_Data sees the values
        ' these controls edit.
        m_Data = m_HECData

        'WIRE THE FORM FIELDS TO THE DATA
        Me.tbAreaServed.EngageDataSource = m_HECData.FltChlr_MeasureArea

        ' The manufacture year, overhaul flag and overhaul year apply only to the baseline
        ' chiller.
        Me.tbBaseChlr_ManufacYr.EngageDataSource = m_HECData.IntChlr_ManufacYr
        Me.xbBaseChlr_Overhauled.EngageDataSource = m_HECData.IntChlr_Overhauled
        Me.tbBaseChlr_OverhaulYr.EngageDataSource = m_HECData.IntChlr_OverhaulYr

        Me.cbBaseChillerType.EngageDataSource = m_HECData.LstBaseChillerType
        Me.cbBaseCondenserType.EngageDataSource = m_HECData.LstBaseCondenserType
        Me.cbBaseChillerCompType.EngageDataSource = m_HECData.LstBaseChillerCompType

        Me.tbBaseChillerCount.EngageDataSource = m_HECData.IntBaseChillerCount
        Me.cbBaseSpecifyChlrCap.EngageDataSource = m_HECData.LstBaseSpecifyChlrCap
        Me.cbBaseChillerSizeCateg.EngageDataSource = m_HECData.LstBaseChillerSizeCateg
        Me.tbBaseChillerSize.EngageDataSource = m_HECData.FltBaseChillerSize
        Me.lblBaseChillerSizeUnit.EngageDataSource = m_HECData.StrBaseChillerSizeUnit
        Me.tbBaseChillerEff.EngageDataSource = m_HECData.FltBaseChillerEff
        Me.cbBaseChillerEffUnits.EngageDataSource = m_HECData.LstBaseChillerEffUnits
        Me.tbBaseChlr_CapacityMsg.EngageDataSource = m_HECData.StrBaseChlr_CapacityMsg

        Me.cbMsrChillerType.EngageDataSource = m_HECData.LstMsrChillerType
        Me.cbMsrCondenserType.EngageDataSource = m_HECData.LstMsrCondenserType
        Me.cbMsrChillerCompType.EngageDataSource = m_HECData.LstMsrChillerCompType

        Me.tbMsrChillerCount.EngageDataSource = m_HECData.IntMsrChillerCount

        ' On the measure side the capacity option is bound to a text box holding a string, while
        ' the baseline side uses a combo list.
        Me.tbMsrSpecifyChlrCap.EngageDataSource = m_HECData.StrMsrSpecifyChlrCap
        Me.cbMsrChillerSizeCateg.EngageDataSource = m_HECData.LstMsrChillerSizeCateg
        Me.tbMsrChillerSize.EngageDataSource = m_HECData.FltMsrChillerSize
        Me.lblMsrChillerSizeUnit.EngageDataSource = m_HECData.StrMsrChillerSizeUnit
        Me.tbMsrChillerEff.EngageDataSource = m_HECData.FltMsrChillerEff
        Me.tbMsrChillerEffUnits.EngageDataSource = m_HECData.StrMsrChillerEffUnits
        Me.tbMsrCapMsg.EngageDataSource = m_HECData.StrMsrChlr_CapacityMsg

        ' The SPC section has an efficiency value, its units and a program qualification message
        ' shown in a label.
        Me.tbSPCChillerEff.EngageDataSource = m_HECData.FltSPCChillerEff
        Me.tbSPCChillerEffUnits.EngageDataSource = m_HECData.StrSPCChillerEffUnits
        Me.lblRetRep.EngageDataSource = m_HECData.StrSPCChlr_PrgQualMsg

        'Preset visibility of custom size panel on each tab
        Me.panelBaseSpecifySize.Location = Me.panelBaseAutoSize.Location
        ' Each pair shares one spot, so the hidden panel leaves no gap. This must happen before
        ' the first ShowSizePanels call.
        Me.panelMsrSpecifySize.Location = Me.panelMsrAutoSize.Location
        ' This first call matches the panels to the capacity option's initial selection, before
        ' the user changes anything.
        ShowSizePanels()

        ' Runs after the wiring, so the list reload in the setter happens on a field already bound
        ' to cbMsrCondenserType.
        Me.LoadCompressorTypes(Project.UtilityID)
    End Sub
#End Region

#Region "      Private Subs"
    ''' <summary>
    ''' For ElectricityGas, the measure condenser list shrinks to one entry, value 1 "Water-Cooled".
    ''' Any other utility leaves the list unchanged.
    ''' </summary>
    Private Sub LoadCompressorTypes(ByRef UtilityID As BuildingProject.Utility)
        Dim valuelist As Data.DataValuesList
        Select Case UtilityID
            Case BuildingProject.Utility.ElectricityGas
                'load compressor types
                valuelist = New Data.DataValuesList
                valuelist.Clear()
                valuelist.Add(New Data.DataValues(1, "Water-Cooled"))
                Me.AllowedMeasureCondenserTypes = valuelist
            Case Else
                'Dont set the allowed measure condenser types.  Account
                'for condensers upgraded from ACs (e.g. air-cooled scroll
                'to water-cooled centrifugal)
        End Select
    End Sub
    ''' <summary>
    ''' Only the baseline capacity combo is handled here, and it drives the panels on both tabs.
    ''' </summary>
    Private Sub cbBaseSpecifyChlrCap_SelectedIndexChanged(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles cbBaseSpecifyChlrCap.SelectedIndexChanged

        ShowSizePanels()

    End Sub
    ''' <summary>
    ''' Index 1 shows the specify-size panels on both tabs. Any other index, including -1 when
    ''' nothing is selected, shows the auto-size panels. For example, selecting index 0 hides
    ''' panelBaseSpecifySize and panelMsrSpecifySize.
    ''' </summary>
    Private Sub ShowSizePanels()

        If cbBaseSpecifyChlrCap.SelectedIndex = 1 Then
            panelBaseAutoSize.Hide()
            panelMsrAutoSize.Hide()
            panelBaseSpecifySize.Show()
            panelMsrSpecifySize.Show()
        Else
            panelBaseSpecifySize.Hide()
            panelMsrSpecifySize.Hide()
            panelBaseAutoSize.Show()
            panelMsrAutoSize.Show()
        End If

    End Sub

#End Region

End Class
