' Builds an editing panel for one measure by binding its labels, inputs and message lines to
' properties of a measure object created from the building project. It also manages two grids, one
' for existing equipment and one for replacement equipment, each backed by fifteen numbered slots.
' The constructor adds a row for every slot that has a unit count above zero, then one blank row
' taken from a stack of free slots. Each grid's click handler opens a modal detail dialog for the
' row's equipment and compares the row's zeroed state before and after. From that it adds a new
' blank row or removes an emptied one, then reloads the measure's data sources. The free-slot
' stacks are shared between the constructor and the handlers, so the constructor must fill them
' before any click is handled.
Imports Engage_API.Measures
Imports Engage_API
Imports EngageAPI.Measures

Public Class Ctrl_HVS_HEAirHP

    ''' <summary>
    ''' Measure object created in the constructor from the project; every binding and both grids
    ''' read from it, and the click handlers reload its data sources after each edit.
    ''' </summary>
    Private m_HEAirData As HVS_HEAirHP

    Private Const FirstColumn As Integer = 0
    Private Const FirstCell As Integer = 0
    Private Const FirstRow As Integer = 0

    ''' <summary>
    ''' Free existing-unit slots (0 to 14) that have no row in grdExisting; the constructor fills
    ''' it, and the click handler pops a slot for each new blank row and pushes back the slot of
    ''' each removed row.
    ''' </summary>
    Private m_XUnitInstances As Stack(Of Integer)
    ''' <summary>
    ''' Same slot pool for grdReplacement and its click handler.
    ''' </summary>
    Private m_RUnitInstances As Stack(Of Integer)
    Private m_Appearance As IAppearance
    Private m_BuildingProject As BuildingProject

    Public Sub New(ByVal Appearance As IAppearance, ByRef Project As BuildingProject)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.m_BuildingProject = Project
        Me.m_HEAirData = New EngageAPI.Measures.HVS_HEAirHP(Me.m_BuildingProject)
        Me.m_Data = Me.m_HEAirData
        Me.m_Appearance = Appearance

        ' Layout is suspended while the bindings and grid rows are added, then resumed at the end
        ' with False, so no layout pass is forced at that point.
        Me.SuspendLayout()

        'Basic Info Data Bindings
        Me.lblPkg_MeasureArea.EngageDataSource = Me.m_HEAirData.LblPkg_MeasureArea
        Me.lblCAllU_EconoReqd.EngageDataSource = Me.m_HEAirData.LblCAllU_EconoReqd
        Me.txtIntPkg_MeasureArea.EngageDataSource = Me.m_HEAirData.IntPkg_MeasureArea
        Me.cmbLstCAllU_EconoReqd.EngageDataSource = Me.m_HEAirData.LstCAllU_EconoReqd

        'Existing units
#Region "Existing HVAC Unit"
        Try
            Me.grdExisting.Columns(FirstColumn).SortMode = DataGridViewColumnSortMode.NotSortable

            Dim xUnusedInstances As Stack(Of Integer) = New Stack(Of Integer)
            ' Slots 0 to 14 allow fifteen units, and a slot gets a row only when its unit count is
            ' above zero, so saved units reappear in slot order.
            For i As Integer = FirstRow To 14
                If Me.m_HEAirData.RayIntXUnit_Count(i).Value > 0 Then
                    Me.grdExisting.Rows.Add(New Ctrl_HVS_HEAir_XEquip(Me.m_HEAirData.ID, i, Me.m_BuildingProject))
                Else
                    xUnusedInstances.Push(i)
                End If
            Next

            'There should be at least one equipment instance showing
            Me.m_XUnitInstances = New Stack(Of Integer)
            ' Unused slots were pushed in ascending order, so the highest sits on top; moving them
            ' here reverses that and the lowest free slot pops first. With slots 0 and 2 in use,
            ' xUnusedInstances has 14 on top, and after this loop 1 is on top. The loop bound is read
            ' once, so popping inside it still moves every entry.
            For i As Integer = 0 To xUnusedInstances.Count - 1
                Me.m_XUnitInstances.Push(xUnusedInstances.Pop())
            Next
            ' This extra row takes the lowest free slot and serves as the blank entry for adding a
            ' unit.
            Me.grdExisting.Rows.Add(New Ctrl_HVS_HEAir_XEquip(Me.m_HEAirData.ID, Me.m_XUnitInstances.Pop(), Me.m_BuildingProject))

        Catch ex As Exception
        End Try

        Me.grpLblXALLU_Title.EngageDataSource = Me.m_HEAirData.LblXALLU_Title
        Me.lblXAllU_ClEff.EngageDataSource = Me.m_HEAirData.LblXAllU_ClEff
        Me.lblXAllU_HtEff.EngageDataSource = Me.m_HEAirData.LblXAllU_HtEff
        Me.lblXAllU_OverallCap.EngageDataSource = Me.m_HEAirData.LblXAllU_OverallCap
        Me.lblXAllU_OverallCapUnits.EngageDataSource = Me.m_HEAirData.LblXAllU_OverallCapUnits
        Me.lblXAllU_MessagesUnits.EngageDataSource = Me.m_HEAirData.LblXAllU_MessagesUnits

        Me.lblFltXAllU_ClEff.EngageDataSource = Me.m_HEAirData.FltXAllU_ClEff
        Me.lblXAllU_ClEffUnits.EngageDataSource = Me.m_HEAirData.LblXAllU_ClEffUnits
        Me.lblFltXAllU_HtEff.EngageDataSource = Me.m_HEAirData.FltXAllU_HtEff
        Me.lblXAllU_HtEffUnits.EngageDataSource = Me.m_HEAirData.LblXAllU_HtEffUnits
        Me.lblFltXAllU_OverallCap.EngageDataSource = Me.m_HEAirData.FltXAllU_OverallCap

        ' Only the first three entries of the message array are bound, one for each label.
        Me.lblXAllU_Messages_0.EngageDataSource = Me.m_HEAirData.RayLblXAllU_Messages(0)
        Me.lblXAllU_Messages_1.EngageDataSource = Me.m_HEAirData.RayLblXAllU_Messages(1)
        Me.lblXAllU_Messages_2.EngageDataSource = Me.m_HEAirData.RayLblXAllU_Messages(2)


#End Region
        'Replacement units
#Region "Replacement HVAC Units"
        Try
            Me.grdReplacement.Columns(FirstColumn).SortMode = DataGridViewColumnSortMode.NotSortable

            Dim rReplIns As Stack(Of Integer) = New Stack(Of Integer)
            For i As Integer = FirstRow To 14
                If Me.m_HEAirData.RayIntRUnit_Count(i).Value > 0 Then
                    ' Replacement rows are built from the measure ID and slot alone, while
                    ' existing rows also take the project.
                    Me.grdReplacement.Rows.Add(New Ctrl_HVS_HEAir_REquip(Me.m_HEAirData.ID, i))
                Else
                    rReplIns.Push(i)
                End If
            Next

            'There should be at least one equipment instance showing
            Me.m_RUnitInstances = New Stack(Of Integer)
            ' Reverses the free slots as for existing units, so the lowest free replacement slot
            ' pops first.
            For i As Integer = 0 To rReplIns.Count - 1
                Me.m_RUnitInstances.Push(rReplIns.Pop())
            Next
            Me.grdReplacement.Rows.Add(New Ctrl_HVS_HEAir_REquip(Me.m_HEAirData.ID, Me.m_RUnitInstances.Pop()))

        Catch ex As Exception
        End Try
#End Region


        Me.grpLblRALLU_Title.EngageDataSource = Me.m_HEAirData.LblRALLU_Title
        Me.lblRAllU_ClEff.EngageDataSource = Me.m_HEAirData.LblRALLU_ClEff
        Me.lblRAllU_HtEff.EngageDataSource = Me.m_HEAirData.LblRALLU_HtEff
        Me.lblRAllU_OverallCap.EngageDataSource = Me.m_HEAirData.LblRALLU_OverallCap
        Me.lblRAllU_OverallCapUnits.EngageDataSource = Me.m_HEAirData.LblRALLU_OverallCapUnits
        Me.lblRAllU_MessagesUnits.EngageDataSource = Me.m_HEAirData.LblRALLU_MessagesUnits

        Me.lblFltRAllU_ClEff.EngageDataSource = Me.m_HEAirData.FltRALLU_ClEff
        Me.lblRAllU_ClEffUnits.EngageDataSource = Me.m_HEAirData.LblRALLU_ClEffUnits
        Me.lblFltRAllU_HtEff.EngageDataSource = Me.m_HEAirData.FltRALLU_HtEff
        Me.lblRAllU_HtEffUnits.EngageDataSource = Me.m_HEAirData.LblRALLU_HtEffUnits
        Me.lblFltRAllU_OverallCap.EngageDataSource = Me.m_HEAirData.FltRALLU_OverallCap

        Me.lblRAllU_Messages_0.EngageDataSource = Me.m_HEAirData.RayLblRALLU_Messages(0)
        Me.lblRAllU_Messages_1.EngageDataSource = Me.m_HEAirData.RayLblRALLU_Messages(1)
        Me.lblRAllU_Messages_2.EngageDataSource = Me.m_HEAirData.RayLblRALLU_Messages(2)

        Me.grpLblCALLU_Title.EngageDataSource = Me.m_HEAirData.LblCALLU_Title
        Me.lblCALLU_ClEff.EngageDataSource = Me.m_HEAirData.LblCALLU_ClEff
        Me.lblCALLU_Message.EngageDataSource = Me.m_HEAirData.LblCALLU_Message

        Me.lblFltCALLU_ClEff.EngageDataSource = Me.m_HEAirData.FltCALLU_ClEff
        Me.lblCALLU_ClEffUnits.EngageDataSource = Me.m_HEAirData.LblCALLU_ClEffUnits

        Me.ResumeLayout(False)
    End Sub
    
    Private Sub grdExisting_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdExisting.CellContentClick
        Me.SuspendLayout()

        Try
            Dim zeroed As Boolean

            'When the detail button is clicked show the detail form
            Dim cell As Ctrl_HVS_HEAir_XEquip = CType(Me.grdExisting.Rows(e.RowIndex).Cells(FirstColumn).Value, Ctrl_HVS_HEAir_XEquip)

            ' Read before the dialog opens so that it can be compared with the state after the
            ' dialog closes.
            zeroed = cell.MeasureDataZeroedOut

            Dim dialog As New Form_RootDialog(cell)
            Me.m_Appearance.ApplyFormColors(dialog)
            ' ShowDialog blocks until the detail form closes, so the comparison below sees the
            ' edited data; a form shown modally is not disposed on close, which is why Dispose
            ' follows.
            dialog.ShowDialog()
            dialog.Dispose()

            ' Compare the zeroed state before and after the dialog. A blank row that gained data
            ' takes the next free slot, if any, for a new blank row. A filled row that was zeroed gives its
            ' slot back and loses its row.
            If zeroed And Not cell.MeasureDataZeroedOut Then
                ' The Count check means no blank row is added once all fifteen slots are in use.
                ' For example, with slots 0 to 2 filled and the blank row on slot 3, zeroing slot
                ' 1 pushes 1 on top, so filling the slot-3 row then gives the new blank row slot
                ' 1.
                If Me.m_XUnitInstances.Count > 0 Then Me.grdExisting.Rows.Add(New Ctrl_HVS_HEAir_XEquip(Me.m_HEAirData.ID, Me.m_XUnitInstances.Pop(), Me.m_BuildingProject))
            ElseIf Not zeroed And cell.MeasureDataZeroedOut Then
                'This unit was removed
                Me.m_XUnitInstances.Push(cell.Instance)
                ' The returned slot sits on top of the stack, so it is reused before any higher
                ' free slot.
                Me.grdExisting.Rows.RemoveAt(e.RowIndex)
            End If

            ' Both the existing and the replacement sources are reloaded after an existing-unit
            ' edit, and this happens before RefreshEnabledStatus so that enabled states are worked
            ' out from the reloaded data.
            Me.m_HEAirData.LoadExistingDataSource()
            Me.m_HEAirData.LoadReplacementDataSource()

            Me.m_HEAirData.RefreshEnabledStatus(Nothing)

        Catch ex As Exception
        End Try

        Me.ResumeLayout(False)
    End Sub

    ''' <summary>
    ''' Works like the existing-unit handler, but on the replacement grid and slot pool and without
    ''' suspending layout.
    ''' </summary>
    Private Sub grdReplacement_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdReplacement.CellContentClick

        Try
            Dim zeroed As Boolean

            'When the detail button is clicked show the detail form
            Dim cell As Ctrl_HVS_HEAir_REquip = CType(Me.grdReplacement.Rows(e.RowIndex).Cells(FirstColumn).Value, Ctrl_HVS_HEAir_REquip)

            zeroed = cell.MeasureDataZeroedOut

            Dim dialog As New Form_RootDialog(cell)
            Me.m_Appearance.ApplyFormColors(dialog)
            dialog.ShowDialog()
            dialog.Dispose()


            ' A blank row that gained data takes the next free replacement slot for a new blank
            ' row, if one is left; a filled row that was zeroed returns its slot and is removed.
            If zeroed And Not cell.MeasureDataZeroedOut Then
                If Me.m_RUnitInstances.Count > 0 Then Me.grdReplacement.Rows.Add(New Ctrl_HVS_HEAir_REquip(Me.m_HEAirData.ID, Me.m_RUnitInstances.Pop()))
            ElseIf Not zeroed And cell.MeasureDataZeroedOut Then
                'This unit was removed
                Me.m_RUnitInstances.Push(cell.Instance)
                Me.grdReplacement.Rows.RemoveAt(e.RowIndex)
            End If


            ' Only the replacement source is reloaded here before the enabled status is refreshed.
            Me.m_HEAirData.LoadReplacementDataSource()
            Me.m_HEAirData.RefreshEnabledStatus(Nothing)
        Catch ex As Exception
        End Try

    End Sub

End Class
