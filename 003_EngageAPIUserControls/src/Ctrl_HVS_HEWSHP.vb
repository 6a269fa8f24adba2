''' <summary>
''' Edits one heat pump measure for a building project: the constructor creates the measure object
''' and binds labels, combo boxes and text boxes to its values for an existing section, a
''' replacement section and a third section whose names carry a C prefix. Two grids hold per-unit
''' equipment controls, with one row for each instance index from 0 to 14 whose count is above zero,
''' plus one blank row taken from a stack of unused indexes. Clicking a row opens its control in a
''' modal dialog. The click handler then adds a blank row or removes the clicked row, moving indexes
''' between the grid and the stack depending on whether the unit gained or lost data. Finally the
''' measure reloads its data sources and refreshes which inputs are enabled.
''' </summary>
Public Class Ctrl_HVS_HEWSHP
#Region "Private variables"

    ''' <summary>
    ''' Measure object built in the constructor; every binding and both grids read from this one
    ''' instance.
    ''' </summary>
    Private m_HEAirData As Measures.HVS_HEWSHP
    Private Const FirstColumn As Integer = 0
    Private Const FirstCell As Integer = 0
    Private Const FirstRow As Integer = 0
    ''' <summary>
    ''' Pool of existing-unit instance indexes that currently have no data. The index on top is the
    ''' next one used for a new blank row.
    ''' </summary>
    Private m_XUnitInstances As Stack(Of Integer)
    ''' <summary>
    ''' Pool of unused instance indexes for the replacement grid, kept the same way as the
    ''' existing-unit pool.
    ''' </summary>
    Private m_RUnitInstances As Stack(Of Integer)
    ''' <summary>
    ''' Used only to apply form colors to the dialogs opened from the grids.
    ''' </summary>
    Private m_Appearance As IAppearance
    Private m_BuildingProject As BuildingProject
#End Region

    Sub New(ByVal Appearance As IAppearance, ByRef Project As BuildingProject)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        m_BuildingProject = Project
        m_HEAirData = New Measures.HVS_HEWSHP(m_BuildingProject)
        ' m_Data is pointed at the same measure instance, so code that reads m_Data works on the
        ' object the controls are bound to.
        m_Data = m_HEAirData

        m_Appearance = Appearance
        ' Add any initialization after the InitializeComponent() call.
        Me.SuspendLayout()

        lblPkg_MeasureArea.EngageDataSource = m_HEAirData.LblPkg_MeasureArea
        lblCAllU_EconoReqd.EngageDataSource = m_HEAirData.LblCAllU_EconoReqd

        txtIntPkg_MeasureArea.EngageDataSource = m_HEAirData.IntPkg_MeasureArea
        cmbLstCAllU_EconoReqd.EngageDataSource = m_HEAirData.LstCAllU_EconoReqd

        Try
            grdExisting.Columns(FirstColumn).SortMode = DataGridViewColumnSortMode.NotSortable

            Dim UnitInstances As New Stack(Of Int32)

            'Determine which instances have no data values and put them into the UnitInstances stack
            For Index As Int32 = FirstRow To 14
                ' A unit counts as in use only when its count is above zero. Empty indexes are
                ' pushed in ascending order, so the highest one ends on top.
                If m_HEAirData.RayIntXUnit_Count(Index).Value > 0 Then
                    grdExisting.Rows.Add(New Object() {New Ctrl_HVS_HEAir_XEquip(m_HEAirData.ID, Index, m_BuildingProject)})
                Else
                    UnitInstances.Push(Index)
                End If

            Next Index

            'Cycle through unused unit instances
            m_XUnitInstances = New Stack(Of Int32)
            ' VB evaluates the loop bound once, so popping inside the loop does not shorten it.
            ' Popping into the second stack reverses the order: empty indexes 3, 5 and 9 leave 3
            ' on top, with 5 and 9 below it.
            For Index As Int32 = FirstRow To UnitInstances.Count - 1
                m_XUnitInstances.Push(UnitInstances.Pop)
            Next Index

            ' Adds a blank row for the lowest empty index, which leaves 5 and 9 pooled in that
            ' example. When all 15 units have data, Pop throws and the Catch leaves the grid
            ' without a blank row; the pool is already an empty stack by then.
            grdExisting.Rows.Add(New Object() {New Ctrl_HVS_HEAir_XEquip(m_HEAirData.ID, m_XUnitInstances.Pop, m_BuildingProject)})
        Catch ex As Exception
        End Try

        grpLblXALLU_Title.EngageDataSource = m_HEAirData.LblXALLU_Title

        cbLstXWSHP_LoopFlow.EngageDataSource = m_HEAirData.LstXWSHP_LoopFlow
        cbLstXWSHP_PumpCtrl.EngageDataSource = m_HEAirData.LstXWSHP_PumpCtrl
        ' The text is copied from the current selection only once, not bound, so the label shows
        ' the selection made at construction time.
        lblStrPmpCntrl.Text = m_HEAirData.LstXWSHP_PumpCtrl.SelectedItem.sValue

        lblXAllU_ClEff.EngageDataSource = m_HEAirData.LblXAllU_ClEff
        lblXAllU_HtEff.EngageDataSource = m_HEAirData.LblXAllU_HtEff
        lblXAllU_OverallCap.EngageDataSource = m_HEAirData.LblXAllU_OverallCap
        lblXAllU_OverallCapUnits.EngageDataSource = m_HEAirData.LblXAllU_OverallCapUnits
        lblXAllU_MessagesUnits.EngageDataSource = m_HEAirData.LblXAllU_MessagesUnits

        lblFltXAllU_ClEff.EngageDataSource = m_HEAirData.FltXAllU_ClEff
        lblXAllU_ClEffUnits.EngageDataSource = m_HEAirData.LblXAllU_ClEffUnits
        lblFltXAllU_HtEff.EngageDataSource = m_HEAirData.FltXAllU_HtEff
        lblXAllU_HtEffUnits.EngageDataSource = m_HEAirData.LblXAllU_HtEffUnits
        lblFltXAllU_OverallCap.EngageDataSource = m_HEAirData.FltXAllU_OverallCap

        ' There are three message slots, 0 to 2, in each section.
        lblXAllU_Messages_0.EngageDataSource = m_HEAirData.RayLblXAllU_Messages(0)
        lblXAllU_Messages_1.EngageDataSource = m_HEAirData.RayLblXAllU_Messages(1)
        lblXAllU_Messages_2.EngageDataSource = m_HEAirData.RayLblXAllU_Messages(2)

        Try
            grdReplacement.Columns(FirstColumn).SortMode = DataGridViewColumnSortMode.NotSortable

            Dim UnitInstances As New Stack(Of Int32)

            'Determine which instances have no data values and put them into the UnitInstances stack
            For Index As Int32 = FirstRow To 14
                If m_HEAirData.RayIntRUnit_Count(Index).Value > 0 Then
                    ' Replacement rows are built without the project, unlike existing rows.
                    grdReplacement.Rows.Add(New Object() {New Ctrl_HVS_HEAir_REquip(m_HEAirData.ID, Index)})
                Else
                    UnitInstances.Push(Index)
                End If

            Next Index

            'Cycle through unused unit instances
            m_RUnitInstances = New Stack(Of Int32)
            For Index As Int32 = FirstRow To UnitInstances.Count - 1
                m_RUnitInstances.Push(UnitInstances.Pop)
            Next Index

            ' Same blank-row step as in the existing grid, and the Catch covers an empty pool the
            ' same way.
            grdReplacement.Rows.Add(New Object() {New Ctrl_HVS_HEAir_REquip(m_HEAirData.ID, m_RUnitInstances.Pop)})
        Catch ex As Exception
        End Try
        grpLblRALLU_Title.EngageDataSource = m_HEAirData.LblRALLU_Title

        cbLstRWSHP_LoopFlow.EngageDataSource = m_HEAirData.LstRWSHP_LoopFlow
        cbLstRWSHP_PumpCtrl.EngageDataSource = m_HEAirData.LstRWSHP_PumpCtrl
        lblStrPumpCntrlP.Text = m_HEAirData.LstRWSHP_PumpCtrl.SelectedItem.sValue

        lblRAllU_ClEff.EngageDataSource = m_HEAirData.LblRALLU_ClEff
        lblRAllU_HtEff.EngageDataSource = m_HEAirData.LblRALLU_HtEff
        lblRAllU_OverallCap.EngageDataSource = m_HEAirData.LblRALLU_OverallCap
        lblRAllU_OverallCapUnits.EngageDataSource = m_HEAirData.LblRALLU_OverallCapUnits
        lblRAllU_MessagesUnits.EngageDataSource = m_HEAirData.LblRALLU_MessagesUnits

        lblFltRAllU_ClEff.EngageDataSource = m_HEAirData.FltRALLU_ClEff
        lblRAllU_ClEffUnits.EngageDataSource = m_HEAirData.LblRALLU_ClEffUnits
        lblFltRAllU_HtEff.EngageDataSource = m_HEAirData.FltRALLU_HtEff
        lblRAllU_HtEffUnits.EngageDataSource = m_HEAirData.LblRALLU_HtEffUnits
        lblFltRAllU_OverallCap.EngageDataSource = m_HEAirData.FltRALLU_OverallCap

        lblRAllU_Messages_0.EngageDataSource = m_HEAirData.RayLblRALLU_Messages(0)
        lblRAllU_Messages_1.EngageDataSource = m_HEAirData.RayLblRALLU_Messages(1)
        lblRAllU_Messages_2.EngageDataSource = m_HEAirData.RayLblRALLU_Messages(2)

        grpLblCALLU_Title.EngageDataSource = m_HEAirData.LblCALLU_Title


        ' The C section binds text boxes to string values where the other two sections use combo
        ' boxes.
        tbStrCWSHP_LoopFlow.EngageDataSource = m_HEAirData.StrCWSHP_LoopFlow
        tbStrCWSHP_PumpCtrl.EngageDataSource = m_HEAirData.StrCWSHP_PumpCtrl
        lblCALLU_ClEff.EngageDataSource = m_HEAirData.LblCALLU_ClEff
        lblCALLU_Message.EngageDataSource = m_HEAirData.LblCALLU_Message
        lblFltCALLU_ClEff.EngageDataSource = m_HEAirData.FltCALLU_ClEff
        lblCALLU_ClEffUnits.EngageDataSource = m_HEAirData.LblCALLU_ClEffUnits


        ' Passing False restores layout handling without forcing an immediate layout pass.
        Me.ResumeLayout(False)

    End Sub

    Private Sub grdExisting_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdExisting.CellContentClick
        Me.SuspendLayout()
        Try
            ' The first cell holds the row's equipment control. A header click gives RowIndex -1,
            ' which makes Rows throw, and the Catch ignores it.
            Dim RowData As Ctrl_HVS_HEAir_XEquip = grdExisting.Rows(e.RowIndex).Cells(FirstCell).Value
            Dim zeroed As Boolean

            ' Read before the dialog opens so the later comparison can tell whether the unit
            ' gained or lost data.
            zeroed = RowData.MeasureDataZeroedOut()

            Dim DataDialog As New Form_RootDialog(RowData)
            m_Appearance.ApplyFormColors(DataDialog)
            Call DataDialog.ShowDialog()
            DataDialog.Dispose()



            ' A blank row that gained data gets a new blank row from the pool, if any index is
            ' left. A row whose data was zeroed returns its index to the top of the pool, so that
            ' index is reused next, and its row is removed.
            If zeroed = True And RowData.MeasureDataZeroedOut = False Then
                If m_XUnitInstances.Count > 0 Then grdExisting.Rows.Add(New Object() {New Ctrl_HVS_HEAir_XEquip(m_HEAirData.ID, m_XUnitInstances.Pop, m_BuildingProject)})
            ElseIf zeroed = False And RowData.MeasureDataZeroedOut = True Then
                m_XUnitInstances.Push(RowData.Instance)
                grdExisting.Rows.RemoveAt(e.RowIndex)
            End If

            ' Both the existing and the replacement sources are reloaded here, while the
            ' replacement handler reloads only its own source.
            m_HEAirData.LoadExistingDataSource()
            m_HEAirData.LoadReplacementDataSource()
            m_HEAirData.RefreshEnabledStatus(Nothing)
        Catch ex As Exception

        End Try
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>
    ''' Mirrors the existing-grid handler for replacement rows, but without suspending layout.
    ''' </summary>
    Private Sub grdReplacement_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdReplacement.CellContentClick
        Try
            Dim RowData As Ctrl_HVS_HEAir_REquip = grdReplacement.Rows(e.RowIndex).Cells(FirstCell).Value
            Dim zeroed As Boolean

            zeroed = RowData.MeasureDataZeroedOut()

            Dim DataDialog As New Form_RootDialog(RowData)
            m_Appearance.ApplyFormColors(DataDialog)
            Call DataDialog.ShowDialog()
            DataDialog.Dispose()

            If zeroed = True And RowData.MeasureDataZeroedOut = False Then
                If m_RUnitInstances.Count > 0 Then grdReplacement.Rows.Add(New Object() {New Ctrl_HVS_HEAir_REquip(m_HEAirData.ID, m_RUnitInstances.Pop)})
            ElseIf zeroed = False And RowData.MeasureDataZeroedOut = True Then
                m_RUnitInstances.Push(RowData.Instance)
                grdReplacement.Rows.RemoveAt(e.RowIndex)
            End If

            m_HEAirData.LoadReplacementDataSource()
            m_HEAirData.RefreshEnabledStatus(Nothing)
        Catch ex As Exception
        End Try

    End Sub

    Private Sub cbLstXWSHP_LoopFlow_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbLstXWSHP_LoopFlow.SelectedIndexChanged
        ' Index 0 shows the pump-control label on top of the pump combo box. Any other index hides
        ' the label and brings the combo box forward.
        If (Me.cbLstXWSHP_LoopFlow.SelectedIndex = 0) Then
            Me.lblStrPmpCntrl.Visible = True
            Me.lblStrPmpCntrl.BringToFront()
            Me.cbLstXWSHP_PumpCtrl.SendToBack()
        Else
            Me.lblStrPmpCntrl.Visible = False
            Me.lblStrPmpCntrl.SendToBack()
            Me.cbLstXWSHP_PumpCtrl.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' Same toggle as the existing loop-flow handler, applied to the replacement label and pump
    ''' combo box.
    ''' </summary>
    Private Sub cbLstRWSHP_LoopFlow_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbLstRWSHP_LoopFlow.SelectedIndexChanged
        If (Me.cbLstRWSHP_LoopFlow.SelectedIndex = 0) Then
            Me.lblStrPumpCntrlP.Visible = True
            Me.lblStrPumpCntrlP.BringToFront()
            Me.cbLstRWSHP_PumpCtrl.SendToBack()
        Else
            Me.lblStrPumpCntrlP.Visible = False
            Me.lblStrPumpCntrlP.SendToBack()
            Me.cbLstRWSHP_PumpCtrl.BringToFront()
        End If
    End Sub
End Class
