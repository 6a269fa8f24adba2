Imports EngageAPI.Measures
Imports EngageAPI.Data
''' <summary>
''' Every control is bound to a field of the one HVM_VSDTowerFans model created in New.
''' </summary>
Public Class Ctrl_HVM_VSDTowerFans
    Inherits EngageAPI.UserControls.Ctrl_RootMeasure

    Private m_VSDTowerFansData As EngageAPI.Measures.HVM_VSDTowerFans

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        'Initialize the data model with the user interface
        m_VSDTowerFansData = New EngageAPI.Measures.HVM_VSDTowerFans
        Me.m_Data = m_VSDTowerFansData

        'Bind the user interface
        'Base Condition
        Me.cmbTempControlBase.EngageDataSource = m_VSDTowerFansData.ListWCondTempCtrlBase
        Me.tbTempControlBaseCode.EngageDataSource = m_VSDTowerFansData.StrWCondTempCtrlBaseCode
        Me.cmbTempControlMsr.EngageDataSource = m_VSDTowerFansData.ListWCondTempCtrlMsr
        Me.tbFltTempBase.EngageDataSource = m_VSDTowerFansData.FltWCondTemperatureBase
        Me.tbFltTempBaseCode.EngageDataSource = m_VSDTowerFansData.FltWCondTemperatureBaseCode
        Me.tbFltTempMsr.EngageDataSource = m_VSDTowerFansData.FltWCondTemperatureMsr
        Me.cmbCapContBase.EngageDataSource = m_VSDTowerFansData.ListWCondCapControlBase
        Me.tbCapContBaseCode.EngageDataSource = m_VSDTowerFansData.StrWCondCapControlBaseCode
        Me.cmbCapContMsr.EngageDataSource = m_VSDTowerFansData.ListWCondCapControlMsr
        Me.lblVMtr_CountSum.EngageDataSource = m_VSDTowerFansData.LblVMtr_CountSum 'It is neccessary to have the following two VMtrLabels bound to something or a datasource error occurs within the user control when it tries to add the abstract onChanged event to the label. Until there is a better solution I will bind them to a redundant label.  
        Me.lblFltVMtr_CountSum.EngageDataSource = m_VSDTowerFansData.FltVMtr_CountSum
        Me.lblVMtr_HPxCntSum.EngageDataSource = m_VSDTowerFansData.LblVMtr_HPxCntSum 'It is neccessary to have the following two VMtrLabels bound to something or a datasource error occurs within the user control when it tries to add the abstract onChanged event to the label. Until there is a better solution I will bind them to a redundant label.  
        Me.lblFltVMtr_HPxCntSum.EngageDataSource = m_VSDTowerFansData.FltVMtr_HPxCntSum

        ' These twenty items fix the motor index range 0 to 19 used below.
        For i As Short = 1 To 20
            'Display the list of 20 motors
            Me.cmbMotorIndex.Items.Add(CStr(i))
        Next

        ' Selecting the first motor raises SelectedIndexChanged, which binds the HP and count
        ' boxes; without it they stay unbound until a motor is picked.
        Me.cmbMotorIndex.SelectedIndex = 0

    End Sub

   
    Private Sub cmbMotorIndex_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMotorIndex.SelectedIndexChanged
        Dim selectedMotor As Short
        'Set the selected motor in the combobox to the selected index in the model
        selectedMotor = Me.cmbMotorIndex.SelectedIndex
        ' SelectedIndex is zero-based, so the entry shown as "1" reads FltMtrPower(0) and "20"
        ' reads index 19; the model must hold twenty entries.
        Me.txtMotorHP.EngageDataSource = m_VSDTowerFansData.FltMtrPower(selectedMotor)
        Me.txtMotorCount.EngageDataSource = m_VSDTowerFansData.IntMtrCount(selectedMotor)

    End Sub

End Class
