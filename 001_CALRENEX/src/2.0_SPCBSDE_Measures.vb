''' <summary>
''' Hosts one measure-specific input control inside PanelMeasure, chosen by the measure ID passed to
''' the constructor. The constructor stores that ID and then calls LoadActiveMeasure.
''' LoadActiveMeasure removes any control already hosted, builds the control for the ID, docks it to
''' fill the panel and adds it. For the high-efficiency chiller measure, the choice also depends on
''' the measure type looked up for GlobalVars.iCurCalcMeasure. PreviousActivity steers navigation
''' back to Seasons.
''' </summary>
Public Class SPCBuildingMeasureSpecs : Inherits EngageAPI.UserControls.Ctrl_BuildingMeasureSpecs
    ''' <summary>
    ''' Set once in the constructor and read only by LoadActiveMeasure to pick which control to
    ''' build.
    ''' </summary>
    Private m_MeasID As EngageAPI.Measures.MeasureID

    Public Sub New(ByRef Project As EngageAPI.BuildingProject, ByVal MeasureID As EngageAPI.Measures.MeasureID, ByRef Appearance As EngageAPI.UserControls.IAppearance)
        MyBase.New(Project, Appearance)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        m_MeasID = MeasureID

        ' Must come after the m_MeasID assignment, because LoadActiveMeasure selects its control
        ' from that field.
        Me.LoadActiveMeasure(Project)
    End Sub
    Protected Overrides Sub LoadActiveMeasure(ByRef Project As EngageAPI.BuildingProject)
        ' remove any existing measure
        If Not m_ActiveMeasure Is Nothing Then
            ' Clearing the old control first keeps at most one measure control in the panel when
            ' the measure is reloaded.
            PanelMeasure.Controls.Remove(m_ActiveMeasure)
            m_ActiveMeasure = Nothing
        End If

        Select Case m_MeasID
            Case EngageAPI.Measures.MeasureID.NRNC_ShadingShading_LShgc
                m_ActiveMeasure = New EngageAPI.UserControls.Ctrl_GDL_LSHGCWindows()

            Case EngageAPI.Measures.MeasureID.CMC_CoolingHVAC_HighEffChiller
                ' If the looked-up type matches neither case, m_ActiveMeasure stays Nothing and
                ' the panel is left empty.
                Select Case DatabaseFuncs.LookupMeasureType(GlobalVars.iCurCalcMeasure)
                    Case GlobalVars.MeasureType.TYPE_HVAC_ENGAGE
                        m_ActiveMeasure = New EngageAPI.UserControls.Ctrl_HVC_HEChillers(Project)
                    Case GlobalVars.MeasureType.TYPE_HVAC_VSD_ENGAGE
                        m_ActiveMeasure = New EngageAPI.UserControls.Ctrl_HVC_HEChillersVSD(Project)
                End Select

            Case EngageAPI.Measures.MeasureID.CMC_CoolingHVAC_AirSideEcon
                m_ActiveMeasure = New EngageAPI.UserControls.Ctrl_HVM_AirSideEcon()

            Case EngageAPI.Measures.MeasureID.CMC_CoolingHVAC_VsdTowerFans
                m_ActiveMeasure = New EngageAPI.UserControls.Ctrl_HVM_VSDTowerFans()

            Case EngageAPI.Measures.MeasureID.CMC_CoolingHVAC_VavRetrofit
                m_ActiveMeasure = New EngageAPI.UserControls.Ctrl_HVM_VAVRetrofit()

            Case EngageAPI.Measures.MeasureID.CMC_CoolingHVAC_HighEffAHP
                m_ActiveMeasure = New EngageAPI.UserControls.Ctrl_HVS_HEAirHP(m_Appearance, Project)

            Case EngageAPI.Measures.MeasureID.CMC_CoolingHVAC_HighEffAC
                m_ActiveMeasure = New EngageAPI.UserControls.Ctrl_HVS_HEAirAC(m_Appearance, Project)

            Case EngageAPI.Measures.MeasureID.CMC_CoolingHVAC_HighEffWSHP
                m_ActiveMeasure = New EngageAPI.UserControls.Ctrl_HVS_HEWSHP(m_Appearance, Project)

            Case EngageAPI.Measures.MeasureID.RRC_Roof_BDE
                m_ActiveMeasure = New EngageAPI.UserControls.Ctrl_BDE_CoolRoof(Project)


            ' SPC is planning a switch to "Advanced" but we are not sure if they will really do it
            ' For now we support both
            Case EngageAPI.Measures.MeasureID.INDUSTRIAL_EVAPCOOL_BASIC, EngageAPI.Measures.MeasureID.INDUSTRIAL_EVAPCOOL_ADV
                ' explicitly not supported until SPC sets formulas
                m_ActiveMeasure = Nothing

            ' Unlisted measure IDs also leave the panel empty, and the Nothing check below skips
            ' adding anything.
            Case Else
                m_ActiveMeasure = Nothing
        End Select

        If (Not m_ActiveMeasure Is Nothing) Then
            CType(m_ActiveMeasure, Control).Dock = DockStyle.Fill
            PanelMeasure.Controls.Add(m_ActiveMeasure)
        End If
    End Sub

    Public Overrides ReadOnly Property PreviousActivity() As EngageAPI.UserControls.Activity
        Get
            ' Always Seasons, whatever measure is shown.
            Dim previous As EngageAPI.UserControls.Activity = EngageAPI.UserControls.Activity.Seasons
            Return previous
        End Get
    End Property

End Class
