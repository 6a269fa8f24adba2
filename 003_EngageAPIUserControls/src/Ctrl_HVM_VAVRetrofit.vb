' Builds the VAV retrofit measure object, stores it in m_Data, and binds each label, combo box and
' text box to one of its fields. A selector lists motors 1 to 20, and picking one points the
' horsepower and count text boxes at that motor's entry in the per-motor collections.
Imports EngageAPI.Data
Imports EngageAPI.DataControls

Public Class Ctrl_HVM_VAVRetrofit

    ''' <summary>
    ''' Same object as m_Data, kept with its specific type so the measure-only fields can be reached
    ''' without casts.
    ''' </summary>
    Private m_VAVRetrofitData As EngageAPI.Measures.HVM_VAVRetrofit

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        m_VAVRetrofitData = New EngageAPI.Measures.HVM_VAVRetrofit()
        m_Data = m_VAVRetrofitData

        lblMsrSupFanTypeBase.EngageDataSource = m_VAVRetrofitData.LblMsrSupFanTypeBase
        lblMsrPerimVAVMinFlw1.EngageDataSource = m_VAVRetrofitData.LblMsrPerimVAVMinFlw1
        lblMsrCoreVAVMinFlw1.EngageDataSource = m_VAVRetrofitData.LblMsrCoreVAVMinFlw1

        cmbMsrSupFanTypeBase.EngageDataSource = m_VAVRetrofitData.LstMsrSupFanTypeBase
        tbFltMsrPerimVAVMinFlw1.EngageDataSource = m_VAVRetrofitData.FltMsrPerimVAVMinFlw1
        tbFltMsrCoreVAVMinFlw1.EngageDataSource = m_VAVRetrofitData.FltMsrCoreVAVMinFlw1

        lblMsrPerimVAVMinFlw2.EngageDataSource = m_VAVRetrofitData.LblMsrPerimVAVMinFlw2
        lblMsrCoreVAVMinFlw2.EngageDataSource = m_VAVRetrofitData.LblMsrCoreVAVMinFlw2

        cmbMsrSupFanTypeMsr.EngageDataSource = m_VAVRetrofitData.LstMsrSupFanTypeMsr
        tbFltMsrPerimVAVMinFlw2.EngageDataSource = m_VAVRetrofitData.FltMsrPerimVAVMinFlw2
        tbFltMsrCoreVAVMinFlw2.EngageDataSource = m_VAVRetrofitData.FltMsrCoreVAVMinFlw2

        lblVMtr_CountSum.EngageDataSource = m_VAVRetrofitData.LblVMtr_CountSum
        lblFltVMtr_CountSum.EngageDataSource = m_VAVRetrofitData.FltVMtr_CountSum

        lblVMtr_HPxCntSum.EngageDataSource = m_VAVRetrofitData.LblVMtr_HPxCntSum
        lblFltVMtr_HPxCntSum.EngageDataSource = m_VAVRetrofitData.FltVMtr_HPxCntSum

        ' Items read "1" to "20" but SelectedIndex is zero-based, so entry "1" maps to element 0.
        For index As Int16 = 1 To 20 ' Add Index to motor index combo box
            cmbMotorIndex.Items.Add(CStr(index))
        Next

        ' Going from no selection to 0 raises SelectedIndexChanged, so the motor text boxes get
        ' bound to element 0 during construction.
        cmbMotorIndex.SelectedIndex = 0
    End Sub

    Private Sub cmbMotorIndex_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMotorIndex.SelectedIndexChanged
        Dim motorIndex As Int16
        ' For example, picking "3" gives index 2, which then reads FltMtrPower(2) and
        ' IntMtrCount(2).
        motorIndex = CShort(cmbMotorIndex.SelectedIndex)

        txtMotorHP.EngageDataSource = m_VAVRetrofitData.FltMtrPower(motorIndex)
        txtMotorCount.EngageDataSource = m_VAVRetrofitData.IntMtrCount(motorIndex)

    End Sub
End Class
