' Builds an editor with a baseline side and a measure side, and ties each control to a member of
' one HVM_AirSideEcon instance created in the constructor. Changing either economizer-type combo
' swaps which high-limit input box is visible, then asks the data object to refresh enabled
' states. The combos and group boxes handled by MinOAMeth_EnabledChanged stay visible only while
' they are enabled.
Imports EngageAPI.DataControls
Imports EngageAPI.Measures
Partial Public Class Ctrl_HVM_AirSideEcon
    Inherits EngageAPI.UserControls.Ctrl_RootMeasure

    ''' <summary>
    ''' Created once in New and never replaced, so every binding and handler works on the same
    ''' instance.
    ''' </summary>
    Dim m_AirSideEconData As HVM_AirSideEcon

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        m_AirSideEconData = New HVM_AirSideEcon
        ' The inherited m_Data refers to this same object, so base-class code sees the values
        ' these controls edit.
        m_Data = m_AirSideEconData
        tbAreaServed.EngageDataSource = m_AirSideEconData.FltMsrTonsServed
        cmbBaseEcoType.EngageDataSource = m_AirSideEconData.ListBaseEconoType
        lblBaseHighLimit.EngageDataSource = m_AirSideEconData.StrBaseEconoValLabel
        tbBaseHLInputEnth.EngageDataSource = m_AirSideEconData.FltBaseEconoHiEnth
        tbBaseHLInputTemp.EngageDataSource = m_AirSideEconData.FltBaseEconoHiDBTemp
        lblBaseUnits.EngageDataSource = m_AirSideEconData.StrBaseEconoValUnits
        lblBaseVAV.EngageDataSource = m_AirSideEconData.LabelBasePVAVorVAVLabel
        cmbBasePVAV.EngageDataSource = m_AirSideEconData.ListBasePVAVMinOAMeth
        cmbBaseVAV.EngageDataSource = m_AirSideEconData.ListBaseVAVMinOAMeth
        grpBaseline.EngageDataSource = m_AirSideEconData.grpBaseline

        ' This measure-side block repeats the baseline pattern above, member for member.
        cmbMsrEcoType.EngageDataSource = m_AirSideEconData.ListMsrEconoType
        lblMsrHighLimit.EngageDataSource = m_AirSideEconData.StrMsrEconoValLabel
        tbMsrHLInputEnth.EngageDataSource = m_AirSideEconData.FltMsrEconoHiEnth
        tbMsrHLInputTemp.EngageDataSource = m_AirSideEconData.FltMsrEconoHiDBTemp
        lblMsrUnits.EngageDataSource = m_AirSideEconData.StrMsrEconoValUnits
        lblMsrVAV.EngageDataSource = m_AirSideEconData.LabelMsrPVAVorVAVLabel
        cmbMsrPVAV.EngageDataSource = m_AirSideEconData.ListMsrPVAVMinOAMeth
        cmbMsrVAV.EngageDataSource = m_AirSideEconData.ListMsrVAVMinOAMeth
        grpMeasure.EngageDataSource = m_AirSideEconData.grpMeasure


    End Sub

    Private Sub cmbBaseEcoType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBaseEcoType.SelectedIndexChanged
        ' Index 2 shows only the Enth box. Any other index, including -1 when nothing is selected,
        ' shows only the Temp box, so exactly one of the two is ever visible.
        If cmbBaseEcoType.SelectedIndex = 2 Then
            tbBaseHLInputEnth.Visible = True
            tbBaseHLInputTemp.Visible = False
        Else
            tbBaseHLInputTemp.Visible = True
            tbBaseHLInputEnth.Visible = False
        End If
        ' Runs after the visibility swap on every selection change. Any Enabled change it causes
        ' on the handled controls is then turned into visibility by MinOAMeth_EnabledChanged.
        m_AirSideEconData.RefreshEnabledStatus(Nothing)
    End Sub

    Private Sub cmbMsrEcoType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMsrEcoType.SelectedIndexChanged
        ' Same rule as the baseline combo, applied to the measure-side boxes.
        If cmbMsrEcoType.SelectedIndex = 2 Then
            tbMsrHLInputEnth.Visible = True
            tbMsrHLInputTemp.Visible = False
        Else
            tbMsrHLInputEnth.Visible = False
            tbMsrHLInputTemp.Visible = True
        End If
        m_AirSideEconData.RefreshEnabledStatus(Nothing)
    End Sub

    Private Sub MinOAMeth_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBaseVAV.EnabledChanged, cmbBasePVAV.EnabledChanged, cmbMsrVAV.EnabledChanged, cmbMsrPVAV.EnabledChanged, grpBaseline.EnabledChanged, grpMeasure.EnabledChanged
        ' sender is typed Object, so Enabled and Visible are resolved late at run time. A disabled
        ' control is hidden rather than greyed out.
        If sender.enabled = True Then
            sender.visible = True : Else : sender.visible = False
        End If
    End Sub

End Class
