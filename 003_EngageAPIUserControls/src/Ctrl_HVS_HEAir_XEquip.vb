''' <summary>
''' Edits one existing cooling-equipment entry of a building project: AC, heat pump or water-source
''' heat pump, as the Title texts show. The constructor creates the measure data object from the ID,
''' instance and project, hands it to the base dialog, and binds every label, text box, check box
''' and combo box on the form to its matching field. All other members read or change that one
''' object: Title and ToString build text from its ID and entered values. Delete clears the count
''' and cooling size before the base deletion runs.
''' </summary>
Public Class Ctrl_HVS_HEAir_XEquip
    Inherits Ctrl_RootDialog

#Region "Variable and controls declarations"

    Private m_HVS_HEAir_XEquip As Measures.HVS_HEAir_XEquip

#End Region

#Region "Constructors and Destructors"
    Public Sub New(ByVal ID As Measures.MeasureID, ByVal Instance As Integer, ByRef Project As BuildingProject)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        m_HVS_HEAir_XEquip = New Measures.HVS_HEAir_XEquip(ID, Instance, Project)
        ' The base class keeps this same object as its generic data, so base-class code and this
        ' control work on one shared instance.
        Me.m_Data = m_HVS_HEAir_XEquip


        ' Layout is suspended while the many bindings are assigned, so the form is not re-laid out
        ' after each one. ResumeLayout(False) at the end does not force an immediate layout pass.
        Me.SuspendLayout()

        Me.lblXRUnt_ManufacYr.EngageDataSource = m_HVS_HEAir_XEquip.LblXRUnt_ManufacYr
        Me.lblXRUnt_OverhaulYr.EngageDataSource = m_HVS_HEAir_XEquip.LblXRUnt_OverhaulYr
        Me.lblXUnit_ClSize.EngageDataSource = m_HVS_HEAir_XEquip.LblXUnit_ClSize
        Me.lblXUnit_CLSizeUnits.EngageDataSource = m_HVS_HEAir_XEquip.LblXUnit_CLSizeUnits
        Me.lblXUnit_Count.EngageDataSource = m_HVS_HEAir_XEquip.LblXUnit_Count
        Me.lblXUnit_Type.EngageDataSource = m_HVS_HEAir_XEquip.LblXUnit_Type
        Me.lblXUnit_ClEff.EngageDataSource = m_HVS_HEAir_XEquip.LblXUnit_ClEff
        Me.lblXUnit_HtEff.EngageDataSource = m_HVS_HEAir_XEquip.LblXUnit_HtEff
        Me.lblXUnit_FanStatic.EngageDataSource = m_HVS_HEAir_XEquip.LblXUnit_FanStatic
        Me.lblXUnit_FanStaticUnits.EngageDataSource = m_HVS_HEAir_XEquip.LblXUnit_FanStaticUnits
        Me.lblXUnit_FlowPerTon.EngageDataSource = m_HVS_HEAir_XEquip.LblXUnit_FlowPerTon
        Me.lblXUnit_FlowPerTonUnits.EngageDataSource = m_HVS_HEAir_XEquip.LblXUnit_FlowPerTonUnits
        Me.lblXUnit_FlowPerUnitUnits.EngageDataSource = m_HVS_HEAir_XEquip.LblXUnit_FlowPerUnitUnits
        Me.txtIntXRUnt_ManufacYr.EngageDataSource = m_HVS_HEAir_XEquip.IntXRUnt_ManufacYr
        Me.chkIntXRUnt_Overhauled.EngageDataSource = m_HVS_HEAir_XEquip.IntXRUnt_Overhauled
        Me.txtIntXRUnt_OverhaulYr.EngageDataSource = m_HVS_HEAir_XEquip.IntXRUnt_OverhaulYr
        Me.lblXRUnt_PrgQualMsg.EngageDataSource = m_HVS_HEAir_XEquip.LblXRUnt_PrgQualMsg
        Me.txtFltXUnit_ClSize.EngageDataSource = m_HVS_HEAir_XEquip.FltXUnit_ClSize
        Me.txtIntXUnit_Count.EngageDataSource = m_HVS_HEAir_XEquip.IntXUnit_Count
        Me.cmbLstXUnit_Type.EngageDataSource = m_HVS_HEAir_XEquip.LstXUnit_Type
        Me.txtFltXUnit_ClEff.EngageDataSource = m_HVS_HEAir_XEquip.FltXUnit_ClEff
        Me.lblXUnit_ClEffUnits.EngageDataSource = m_HVS_HEAir_XEquip.LblXUnit_ClEffUnits
        Me.txtFltXUnit_HtEff.EngageDataSource = m_HVS_HEAir_XEquip.FltXUnit_HtEff
        Me.lblXUnit_HtEffUnits.EngageDataSource = m_HVS_HEAir_XEquip.LblXUnit_HtEffUnits
        Me.txtFltXUnit_FanStatic.EngageDataSource = m_HVS_HEAir_XEquip.FltXUnit_FanStatic
        Me.txtFltXUnit_FlowPerTon.EngageDataSource = m_HVS_HEAir_XEquip.FltXUnit_FlowPerTon
        Me.lblXUnit_FlowPerUnit.EngageDataSource = m_HVS_HEAir_XEquip.LblXUnit_FlowPerUnit

        Me.ResumeLayout(False)
    End Sub

#End Region

#Region "Properties and methods"

    ReadOnly Property Instance() As Integer
        Get
            Return m_HVS_HEAir_XEquip.Instance
        End Get
    End Property

    Public Overrides ReadOnly Property MeasureDataZeroedOut() As Boolean
        Get
            ' Any unit count of zero or below counts as empty, so right after Delete sets the
            ' count to 0 this returns True.
            Return (m_HVS_HEAir_XEquip.IntXUnit_Count.Value <= 0)
        End Get
    End Property

    Public Overrides ReadOnly Property Title() As String
        Get
            If (m_HVS_HEAir_XEquip.ID) = Measures.MeasureID.HVS_HEAir_Equip_DX Then Return "Existing AC Equipment"
            If (m_HVS_HEAir_XEquip.ID) = Measures.MeasureID.HVS_HEAir_Equip_HP Then Return "Existing HP Equipment"
            If (m_HVS_HEAir_XEquip.ID) = Measures.MeasureID.HVS_HEAir_Equip_WS Then Return "Existing WSHP Equipment"
            ' Any ID other than the three above gets the AC title, the same as DX.
            Return "Existing AC Equipment"
        End Get
    End Property

    Public Overrides Function ToString() As String
        ' If the count is zero and the ID matches none of the three types, this empty value is
        ' what gets returned.
        Dim s As Object = ""

        If (m_HVS_HEAir_XEquip.IntXUnit_Count.Value > 0) AndAlso (m_HVS_HEAir_XEquip.LstXUnit_Type.SelectedIndex >= 0) Then
            ' The guard checks the data object's SelectedIndex but the text comes from the combo
            ' box, so this relies on the binding keeping the two in step.
            Dim UnitType As String = cmbLstXUnit_Type.SelectedItem.ToString
            ' Keeps only the text before the first "(", trailing space included, so this relies on
            ' every item text containing "(". For example, "Split (DX)" becomes "Split ".
            UnitType = UnitType.Substring(0, UnitType.IndexOf("("))
            Dim UnitCnt As String = "unit"
            ' A count of 1 gives "unit", and 2 or more gives "units", as in "2 units  |  5 tons  |
            ' Split  |  ...".
            If m_HVS_HEAir_XEquip.IntXUnit_Count.Value > 1 Then UnitCnt &= "s"
            s = m_HVS_HEAir_XEquip.IntXUnit_Count.Text & " " & UnitCnt & "  |  " & m_HVS_HEAir_XEquip.FltXUnit_ClSize.Text & " " & m_HVS_HEAir_XEquip.LblXUnit_CLSizeUnits.Text & "  |  " & UnitType & "  |  " & m_HVS_HEAir_XEquip.FltXUnit_ClEff.Text & " " & m_HVS_HEAir_XEquip.LblXUnit_ClEffUnits.Text

            ' Heating efficiency is added only when IntXUnit_InpHtEff is above zero. No control on
            ' this form is bound to that field.
            If (m_HVS_HEAir_XEquip.IntXUnit_InpHtEff.Value > 0) Then
                s = s & "  |  " & m_HVS_HEAir_XEquip.FltXUnit_HtEff.Text & " " & m_HVS_HEAir_XEquip.LblXUnit_HtEffUnits.Text
            End If
        ElseIf (m_HVS_HEAir_XEquip.ID = Measures.MeasureID.HVS_HEAir_Equip_DX) Then
            s = "- press to describe a DX unit type -"
        ElseIf (m_HVS_HEAir_XEquip.ID = Measures.MeasureID.HVS_HEAir_Equip_HP) Then
            s = "- press to describe a HP unit type -"
        ElseIf (m_HVS_HEAir_XEquip.ID = Measures.MeasureID.HVS_HEAir_Equip_WS) Then
            s = "- press to describe a WSHP unit type -"
        End If
        Return s
    End Function

    Public Overrides Sub Delete()
        ' With the count at zero, MeasureDataZeroedOut turns True and ToString shows the prompt
        ' text again.
        m_HVS_HEAir_XEquip.IntXUnit_Count.Value = 0
        m_HVS_HEAir_XEquip.FltXUnit_ClSize.Value = 0
        MyBase.Delete()
    End Sub
#End Region

End Class
