' Provides an editing control for a chiller measure that compares a baseline chiller against a
' measure chiller and an SPC efficiency. The constructor creates the measure data object from the
' project and binds each input, label and list box to one of its fields. It then stacks the size
' panels and fills the allowed lists for chiller, condenser and compressor types. The measure
' chiller type list is rebuilt from the baseline selection whenever that selection changes, and
' the sizing panels for both sides follow one baseline choice.
Imports EngageAPI.Data
Imports EngageAPI.Measures

Public Class Ctrl_HVC_HEChillersVSD

    ''' <summary>
    ''' Typed reference to the measure data that every binding and allowed-list property in this
    ''' control reads and writes.
    ''' </summary>
    Private m_HECData As EngageAPI.Measures.HVC_HEChillersVSD

    Public Sub New(ByRef Project As BuildingProject)
        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        m_HECData = New EngageAPI.Measures.HVC_HEChillersVSD(Project)
        ' Keeps m_Data and m_HECData pointing at the same measure object, so code that works
        ' through m_Data sees the same fields the bindings change.
        Me.m_Data = m_HECData

        ' Init EngageDataControls (Binds the datacontrols to the Projects Data objects)

        ' Measure Area & Baseline Overhaul schema
        tbAreaServed.EngageDataSource = m_HECData.FltChlr_MeasureArea
        ' Age and overhaul inputs describe the existing chiller, so they sit with the measure area
        ' rather than in the baseline-versus-measure groups below.
        tbBaseChlr_ManufacYr.EngageDataSource = m_HECData.IntChlr_ManufacYr
        xbBaseChlr_Overhauled.EngageDataSource = m_HECData.IntChlr_Overhauled
        tbBaseChlr_OverhaulYr.EngageDataSource = m_HECData.IntChlr_OverhaulYr

        ' Baseline Schema
        cbBaseChillerType.EngageDataSource = m_HECData.LstBaseChillerType
        cbBaseCondenserType.EngageDataSource = m_HECData.LstBaseCondenserType
        cbBaseChillerCompType.EngageDataSource = m_HECData.LstBaseChillerCompType
        tbBaseChillerCount.EngageDataSource = m_HECData.IntBaseChillerCount
        cbBaseSpecifyChlrCap.EngageDataSource = m_HECData.LstBaseSpecifyChlrCap
        cbBaseChillerSizeCateg.EngageDataSource = m_HECData.LstBaseChillerSizeCateg
        tbBaseChillerSize.EngageDataSource = m_HECData.FltBaseChillerSize
        lblBaseChillerSizeUnit.EngageDataSource = m_HECData.StrBaseChillerSizeUnit
        tbBaseChillerEff.EngageDataSource = m_HECData.FltBaseChillerEff
        cbBaseChillerEffUnits.EngageDataSource = m_HECData.LstBaseChillerEffUnits
        tbBaseChlr_CapacityMsg.EngageDataSource = m_HECData.StrBaseChlr_CapacityMsg

        ' Measure Schema
        cbMsrChillerType.EngageDataSource = m_HECData.LstMsrChillerType
        cbMsrCondenserType.EngageDataSource = m_HECData.LstMsrCondenserType
        cbMsrChillerCompType.EngageDataSource = m_HECData.LstMsrChillerCompType
        tbMsrChillerCount.EngageDataSource = m_HECData.IntMsrChillerCount
        ' Unlike the baseline side, which binds a list box, the measure's capacity-specification
        ' choice binds to a text box.
        tbMsrSpecifyChlrCap.EngageDataSource = m_HECData.StrMsrSpecifyChlrCap
        cbMsrChillerSizeCateg.EngageDataSource = m_HECData.LstMsrChillerSizeCateg
        tbMsrChillerSize.EngageDataSource = m_HECData.FltMsrChillerSize
        lblMsrChillerSizeUnit.EngageDataSource = m_HECData.StrMsrChillerSizeUnit
        tbMsrChillerEff.EngageDataSource = m_HECData.FltMsrChillerEff
        tbMsrChillerEffUnits.EngageDataSource = m_HECData.StrMsrChillerEffUnits
        tbMsrCapMsg.EngageDataSource = m_HECData.StrMsrChlr_CapacityMsg

        ' SPC data schema
        tbSPCChillerEff.EngageDataSource = m_HECData.FltSPCChillerEff
        tbSPCChillerEffUnits.EngageDataSource = m_HECData.StrSPCChillerEffUnits
        lblRetRep.EngageDataSource = m_HECData.StrSPCChlr_PrgQualMsg

        ' Manage relative layout of spec/auto size panels
        Me.panelBaseSpecifySize.Location = Me.panelBaseAutoSize.Location
        Me.panelMsrSpecifySize.Location = Me.panelMsrAutoSize.Location
        Me.ShowSizePanels()

        ' Order matters here: the baseline chiller list must be loaded first, because
        ' LoadMeasureChillerType copies the baseline's selected item. It is called directly since
        ' its handler only runs on a later index change.
        LoadBaseChillerType()
        LoadMeasureChillerType(Me, New System.EventArgs())
        LoadBaseCondenserTypes()
        LoadMsrCondenserTypes()
        LoadBaseCompressorTypes()
        LoadMsrCompressorTypes()

    End Sub

    ''' <summary>
    ''' Each Allowed... property exposes one list field's allowed values. The setter replaces them
    ''' and calls LoadDataSource(True) so the bound list box reloads with the new choices straight
    ''' away.
    ''' </summary>
    Public Property AllowedBaselineChillerTypes() As DataValuesList
        Get
            Return m_HECData.LstBaseChillerType.AllowedDataValuesList
        End Get
        Set(ByVal Value As DataValuesList)
            m_HECData.LstBaseChillerType.AllowedDataValuesList = Value
            m_HECData.LstBaseChillerType.LoadDataSource(True)
        End Set
    End Property

    Public Property AllowedMeasureChillerTypes() As DataValuesList
        Get
            Return m_HECData.LstMsrChillerType.AllowedDataValuesList
        End Get
        Set(ByVal Value As DataValuesList)
            m_HECData.LstMsrChillerType.AllowedDataValuesList = Value
            m_HECData.LstMsrChillerType.LoadDataSource(True)
        End Set
    End Property

    Public Property AllowedBaselineCondenserTypes() As DataValuesList
        Get
            Return m_HECData.LstBaseCondenserType.AllowedDataValuesList
        End Get
        Set(ByVal Value As DataValuesList)
            m_HECData.LstBaseCondenserType.AllowedDataValuesList = Value
            m_HECData.LstBaseCondenserType.LoadDataSource(True)
        End Set
    End Property

    Public Property AllowedMeasureCondenserTypes() As DataValuesList
        Get
            Return m_HECData.LstMsrCondenserType.AllowedDataValuesList
        End Get
        Set(ByVal Value As DataValuesList)
            m_HECData.LstMsrCondenserType.AllowedDataValuesList = Value
            m_HECData.LstMsrCondenserType.LoadDataSource(True)
        End Set
    End Property

    Public Property AllowedBaselineCompressorTypes() As DataValuesList
        Get
            Return m_HECData.LstBaseChillerCompType.AllowedDataValuesList
        End Get
        Set(ByVal Value As DataValuesList)
            m_HECData.LstBaseChillerCompType.AllowedDataValuesList = Value
            m_HECData.LstBaseChillerCompType.LoadDataSource(True)
        End Set
    End Property

    Public Property AllowedMeasureCompressorTypes() As DataValuesList
        Get
            Return m_HECData.LstMsrChillerCompType.AllowedDataValuesList
        End Get
        Set(ByVal Value As DataValuesList)
            m_HECData.LstMsrChillerCompType.AllowedDataValuesList = Value
            m_HECData.LstMsrChillerCompType.LoadDataSource(True)
        End Set
    End Property

    Private Sub LoadBaseChillerType()
        Dim ChillerTypes As New DataValuesList
        ChillerTypes.Clear()
        ' Only these two codes are offered for the baseline, and the measure side then inherits
        ' whichever one is chosen.
        ChillerTypes.Add(New DataValues(1, "Electric Centrifugal Open"))
        ChillerTypes.Add(New DataValues(3, "Electric Centrifugal Hermetic"))

        Me.AllowedBaselineChillerTypes = ChillerTypes
    End Sub
    Private Sub LoadBaseCondenserTypes()
        Dim CondTypes As New DataValuesList
        CondTypes.Clear()
        ' Water-cooled is the only condenser choice on either side, so the baseline and measure
        ' condenser lists always match.
        CondTypes.Add(New DataValues(1, "Water-Cooled"))
        Me.AllowedBaselineCondenserTypes = CondTypes
    End Sub

    Private Sub LoadMsrCondenserTypes()
        Dim CondTypes As New DataValuesList
        CondTypes.Clear()
        CondTypes.Add(New DataValues(1, "Water-Cooled"))
        Me.AllowedMeasureCondenserTypes = CondTypes
    End Sub

    Private Sub LoadBaseCompressorTypes()
        Dim CompTypes As New DataValuesList
        CompTypes.Clear()
        ' The baseline offers only code 0 and the measure only code 1, so the compressor type is
        ' fixed to differ between the two sides.
        CompTypes.Add(New DataValues(0, "Constant"))
        Me.AllowedBaselineCompressorTypes = CompTypes
    End Sub

    Private Sub LoadMsrCompressorTypes()
        Dim CompTypes As New DataValuesList
        CompTypes.Clear()
        CompTypes.Add(New DataValues(1, "Variable"))
        Me.AllowedMeasureCompressorTypes = CompTypes
    End Sub

    ''' <summary>
    ''' Runs whenever the baseline chiller type changes, so the measure side only ever offers the
    ''' single type picked for the baseline. It reads the baseline selection from the measure data,
    ''' not from the box, whose selection passes through the old position while its list reloads.
    ''' </summary>
    Private Sub LoadMeasureChillerType(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbBaseChillerType.SelectedIndexChanged
        Dim ChillerTypes As New DataValuesList
        ChillerTypes.Clear()
        ' Builds a one-item list from the code and text of the baseline selection. For example,
        ' picking (3, "Electric Centrifugal Hermetic") on the baseline leaves the measure list
        ' holding only that pair.
        ChillerTypes.Add(New DataValues(m_HECData.LstBaseChillerType.SelectedItem.iValue, m_HECData.LstBaseChillerType.SelectedItem.sValue))
        Me.AllowedMeasureChillerTypes = ChillerTypes
    End Sub

    ''' <summary>
    ''' Re-evaluates panel visibility each time the baseline capacity-specification choice changes.
    ''' The measure panels are switched along with the baseline ones.
    ''' </summary>
    Private Sub cbBaseSpecifyChlrCap_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbBaseSpecifyChlrCap.SelectedIndexChanged
        ShowSizePanels()
    End Sub

    Private Sub ShowSizePanels()
        ' Only the second entry (index 1) shows the specify-size panels; index 0 or no selection
        ' (-1) falls to the auto-size panels. Each branch hides before showing, so exactly one
        ' panel of each stacked pair is visible.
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

End Class
