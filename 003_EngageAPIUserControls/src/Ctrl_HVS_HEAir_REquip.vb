' Provides an editing dialog for one replacement air-conditioning, heat-pump or water-source
' heat-pump equipment measure, backed by an HVS_HEAir_REquip data object. The constructor builds
' that object from the measure ID and instance, hands it to the base dialog, and binds every label
' and input control to one of its fields. Title and ToString read the bound values back to produce
' heading and summary text. Delete zeroes the unit count and cooling size before deferring to the
' base class, so the zeroed-out check and the summary then treat the measure as empty.
Imports EngageAPI.Measures
Imports EngageAPI.Library

Public Class Ctrl_HVS_HEAir_REquip
    Inherits Ctrl_RootDialog
#Region "Data Members"
    ''' <summary>
    ''' Same object as the inherited m_Data, kept with its concrete type so its fields can be
    ''' reached without a cast.
    ''' </summary>
    Private m_HVS_HEAir_REquip As HVS_HEAir_REquip
#End Region

    '''--------------------------------------------------------------------------------
    ''' <summary>
    ''' Create a new instance.
    ''' </summary>
    ''' 
    ''' <param name="ID">The item ID of the Measure to associate to this view.
    ''' </param>
    ''' <param name="Instance">Instance pertains to project modeling, and probably should
    ''' be 0 for now
    ''' </param>
    '''--------------------------------------------------------------------------------
    Public Sub New(ByVal ID As MeasureID, ByVal Instance As Integer)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The m_Data data member must be set.
        m_HVS_HEAir_REquip = New HVS_HEAir_REquip(ID, Instance)
        m_Data = m_HVS_HEAir_REquip

        ' Add any initialization after the InitializeComponent() call.
        Me.SuspendLayout()

        ' Each label and input control is bound to the field of the same name on the data object,
        ' so edits flow to that object rather than living only in the control.
        Me.lblRUnit_ClSize.EngageDataSource = m_HVS_HEAir_REquip.LblRUnit_ClSize
        Me.lblRUnit_CLSizeUnits.EngageDataSource = m_HVS_HEAir_REquip.LblRUnit_CLSizeUnits
        Me.lblRUnit_Count.EngageDataSource = m_HVS_HEAir_REquip.LblRUnit_Count
        Me.lblRUnit_Type.EngageDataSource = m_HVS_HEAir_REquip.LblRUnit_Type
        Me.lblRUnit_ClEff.EngageDataSource = m_HVS_HEAir_REquip.LblRUnit_ClEff
        Me.lblRUnit_HtEff.EngageDataSource = m_HVS_HEAir_REquip.LblRUnit_HtEff
        Me.lblRUnit_FanStatic.EngageDataSource = m_HVS_HEAir_REquip.LblRUnit_FanStatic
        Me.lblRUnit_FanStaticUnits.EngageDataSource = m_HVS_HEAir_REquip.LblRUnit_FanStaticUnits
        Me.lblRUnit_FlowPerTon.EngageDataSource = m_HVS_HEAir_REquip.LblRUnit_FlowPerTon
        Me.lblRUnit_FlowPerTonUnits.EngageDataSource = m_HVS_HEAir_REquip.LblRUnit_FlowPerTonUnits
        Me.lblRUnit_FlowPerUnitUnits.EngageDataSource = m_HVS_HEAir_REquip.LblRUnit_FlowPerUnitUnits

        Me.txtFltRUnit_ClSize.EngageDataSource = m_HVS_HEAir_REquip.FltRUnit_ClSize
        Me.txtIntRUnit_Count.EngageDataSource = m_HVS_HEAir_REquip.IntRUnit_Count
        Me.cmbLstRUnit_Type.EngageDataSource = m_HVS_HEAir_REquip.LstRUnit_Type
        Me.txtFltRUnit_ClEff.EngageDataSource = m_HVS_HEAir_REquip.FltRUnit_ClEff
        Me.lblRUnit_ClEffUnits.EngageDataSource = m_HVS_HEAir_REquip.LblRUnit_ClEffUnits
        Me.txtFltRUnit_HtEff.EngageDataSource = m_HVS_HEAir_REquip.FltRUnit_HtEff
        Me.lblRUnit_HtEffUnits.EngageDataSource = m_HVS_HEAir_REquip.LblRUnit_HtEffUnits
        Me.txtFltRUnit_FanStatic.EngageDataSource = m_HVS_HEAir_REquip.FltRUnit_FanStatic
        Me.txtFltRUnit_FlowPerTon.EngageDataSource = m_HVS_HEAir_REquip.FltRUnit_FlowPerTon
        Me.lblRUnit_FlowPerUnit.EngageDataSource = m_HVS_HEAir_REquip.LblRUnit_FlowPerUnit

        ' Passing False skips an immediate layout pass after the batch of bindings.
        Me.ResumeLayout(False)

    End Sub


    '''--------------------------------------------------------------------------------
    ''' <summary>
    ''' The measure instance
    ''' </summary>
    '''--------------------------------------------------------------------------------
    Public ReadOnly Property Instance() As Integer
        Get
            ' Read from the data object, so it reports the instance value passed to the
            ' constructor.
            Return m_HVS_HEAir_REquip.Instance
        End Get

    End Property


    '''--------------------------------------------------------------------------------
    ''' <summary>
    ''' Returns True when the number of units is zero or less.
    ''' </summary>
    '''--------------------------------------------------------------------------------
    Public Overrides ReadOnly Property MeasureDataZeroedOut() As Boolean
        Get
            Return m_HVS_HEAir_REquip.IntRUnit_Count.Value <= 0
        End Get
    End Property

    '''--------------------------------------------------------------------------------
    ''' <summary>
    ''' The text to display
    ''' </summary>
    '''--------------------------------------------------------------------------------
    Public Overrides ReadOnly Property Title() As String
        Get
            ' Any ID other than the three matched here falls through to the same AC title as
            ' HVS_HEAirIDX.
            If m_HVS_HEAir_REquip.ID = MeasureID.HVS_HEAirIDX Then
                Return "Replacement AC Equipment"
            ElseIf m_HVS_HEAir_REquip.ID = MeasureID.HVS_HEAHPR Then
                Return "Replacement HP Equipment"
            ElseIf m_HVS_HEAir_REquip.ID = MeasureID.HVS_HEAWSHPR Then
                Return "Replacement WSHP Equipment"
            Else
                Return "Replacement AC Equipment"
            End If
        End Get
    End Property

    '''--------------------------------------------------------------------------------
    ''' <summary>
    ''' The text to display
    ''' </summary>
    '''--------------------------------------------------------------------------------

    Public Overrides Function ToString() As String
        Dim str As Object = ""
        ' A summary is built only when at least one unit exists and a unit type is chosen;
        ' otherwise a prompt is shown.
        If m_HVS_HEAir_REquip.IntRUnit_Count.Value > 0 AndAlso m_HVS_HEAir_REquip.LstRUnit_Type.SelectedIndex >= 0 Then
            Dim utype As String = cmbLstRUnit_Type.SelectedItem.ToString
            ' Keeps the item text before its first opening parenthesis, so an item "Split
            ' (ducted)" yields "Split " with its trailing space.
            utype = utype.Substring(0, utype.IndexOf("("))
            Dim units As String = "unit"
            ' Pluralises by count, e.g. 1 gives "1 unit" and 3 gives "3 units".
            If m_HVS_HEAir_REquip.IntRUnit_Count.Value > 1 Then units += "s"
            str = m_HVS_HEAir_REquip.IntRUnit_Count.Text & " " & units & "  |  " & _
                m_HVS_HEAir_REquip.FltRUnit_ClSize.Text & " " & m_HVS_HEAir_REquip.LblRUnit_CLSizeUnits.Text & "  |  " & _
                utype & "  |  " & _
                m_HVS_HEAir_REquip.FltRUnit_ClEff.Text & " " & m_HVS_HEAir_REquip.LblRUnit_ClEffUnits.Text

            ' The heating-efficiency segment is added only when IntRUnit_InpHtEff is positive, a
            ' field other than the FltRUnit_HtEff value it displays.
            If m_HVS_HEAir_REquip.IntRUnit_InpHtEff.Value > 0 Then
                str &= "  |  " & m_HVS_HEAir_REquip.FltRUnit_HtEff.Text & " " & m_HVS_HEAir_REquip.LblRUnit_HtEffUnits.Text
            End If

        Else
            ' These three tests are independent; an ID matching none of them leaves str at its
            ' initial value.
            If m_HVS_HEAir_REquip.ID = MeasureID.HVS_HEAirIDX Then str = "- press to describe a DX unit type -"
            If m_HVS_HEAir_REquip.ID = MeasureID.HVS_HEAHPR Then str = "- press to describe a HP unit type -"
            If m_HVS_HEAir_REquip.ID = MeasureID.HVS_HEAWSHPR Then str = "- press to describe a WSHP unit type -"
        End If
        Return str
    End Function

    Public Overrides Sub Delete()
        ' Zeroing the count makes MeasureDataZeroedOut return True and makes ToString return the
        ' prompt text instead of a summary.
        m_HVS_HEAir_REquip.IntRUnit_Count.Value = 0
        m_HVS_HEAir_REquip.FltRUnit_ClSize.Value = 0
        MyBase.Delete()
    End Sub


End Class
