Imports EngageAPI.DataControls
Imports EngageAPI.Measures
Imports EngageAPI.Data


''' <summary>
''' Binds every label and input to a field of the HVS_HEAirAC data object. Each grid holds one row
''' per unit instance whose count is above zero, plus one trailing row on a free instance for adding
''' a new unit. Instances run 0 to 14.
''' </summary>
Public Class Ctrl_HVS_HEAirAC

    'Constants
    Private Const FirstColumn As Integer = 0
    Private Const FirstCell As Integer = 0
    Private Const FirstRow As Integer = 0

    'Local Variables
    Private m_HEAirData As HVS_HEAirAC
    ''' <summary>
    ''' Free instances for the existing grid. After the constructor the lowest free index is on top,
    ''' so new units fill the lowest free slot first.
    ''' </summary>
    Private m_XUnitInstances As Stack(Of Integer)
    Private m_RUnitInstances As Stack(Of Integer)
    Private m_Appearance As IAppearance
    Private m_BuildingProject As BuildingProject

    Public Sub New(ByVal Appearance As IAppearance, ByRef Project As BuildingProject)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        m_BuildingProject = Project
        m_HEAirData = New HVS_HEAirAC(m_BuildingProject)
        m_Data = m_HEAirData 'Assigns the data object to the global pointer for use in this control instance

        'set up for color framework
        m_Appearance = Appearance

        'Suppress screen repaints till all updates are complete
        Me.SuspendLayout()
        'Equipment General Data
        Me.lblPkg_MeasureArea.EngageDataSource = m_HEAirData.LblPkg_MeasureArea
        Me.lblCAllU_EconoReqd.EngageDataSource = m_HEAirData.LblCAllU_EconoReqd
        'Equipment Edit Controls
        Me.txtIntPkg_MeasureArea.EngageDataSource = m_HEAirData.IntPkg_MeasureArea
        Me.cmbLstCAllU_EconoReqd.EngageDataSource = m_HEAirData.LstCAllU_EconoReqd

        '**************************************************************************************************************
        'Populate the DataGridViews.

        ' Existing DataGridView

        Try
            ' Overrides the designer's Automatic sort mode so a header click cannot reorder rows,
            ' and the add-new row stays last.
            Me.grdExisting.Columns(Me.FirstColumn).SortMode = DataGridViewColumnSortMode.NotSortable
            ' On the Custom column make the rows appear unsorted.


            'I need to make sure that the data grid view rows always same exactly. Otherwise the data gets screwed up.
            Dim xUnusedInstances As Stack(Of Integer)

            xUnusedInstances = New Stack(Of Integer)

            For xInstance As Integer = 0 To 14
                If m_HEAirData.RayIntXUnit_Count(xInstance).Value > 0 Then
                    Me.grdExisting.Rows.Add(New Ctrl_HVS_HEAir_XEquip(m_HEAirData.ID, xInstance, m_BuildingProject))
                Else
                    ' Pushed in ascending order, so the highest free index ends up on top of this
                    ' temporary stack.
                    xUnusedInstances.Push(xInstance)
                End If
            Next

            m_XUnitInstances = New Stack(Of Integer)

            'We always want a dialog in the spreadsheet for users to add new units.
            For xItem As Integer = 0 To xUnusedInstances.Count - 1
                m_XUnitInstances.Push(xUnusedInstances.Pop)
            Next

            ' With all 15 instances in use the stack is empty, so Pop throws and the Catch leaves
            ' the grid without an add-new row.
            Me.grdExisting.Rows.Add(New Ctrl_HVS_HEAir_XEquip(m_HEAirData.ID, m_XUnitInstances.Pop, m_BuildingProject))

        Catch ex As Exception

        End Try

        '**
        Me.grpLblXALLU_Title.EngageDataSource = m_HEAirData.LblXALLU_Title
        Me.lblXAllU_ClEff.EngageDataSource = m_HEAirData.LblXAllU_ClEff
        Me.lblXAllU_OverallCap.EngageDataSource = m_HEAirData.LblXAllU_OverallCap
        Me.lblXAllU_OverallCapUnits.EngageDataSource = m_HEAirData.LblXAllU_OverallCapUnits
        Me.lblXAllU_MessagesUnits.EngageDataSource = m_HEAirData.LblXAllU_MessagesUnits

        'Existing Data labels...
        Me.lblFltXAllU_ClEff.EngageDataSource = m_HEAirData.FltXAllU_ClEff
        Me.lblXAllU_ClEffUnits.EngageDataSource = m_HEAirData.LblXAllU_ClEffUnits
        Me.lblFltXAllU_OverallCap.EngageDataSource = m_HEAirData.FltXAllU_OverallCap

        'Messages   [zero is junk... vestigial]
        Me.lblXAllU_Messages_0.EngageDataSource = m_HEAirData.RayLblXAllU_Messages(0)
        Me.lblXAllU_Messages_1.EngageDataSource = m_HEAirData.RayLblXAllU_Messages(1)
        Me.lblXAllU_Messages_2.EngageDataSource = m_HEAirData.RayLblXAllU_Messages(2)

        ' Replacement DataGridView

        Try
            Me.grdReplacement.Columns(Me.FirstColumn).SortMode = DataGridViewColumnSortMode.NotSortable
            ' On the Custom column make the rows appear unsorted.

            'I need to make sure that the data grid view rows always same exactly. Otherwise the data gets screwed up.
            Dim rUnusedInstances As Stack(Of Integer)
            ' Same slot scheme as the existing grid, kept in m_RUnitInstances.
            rUnusedInstances = New Stack(Of Integer)
            For rInstance As Integer = 0 To 14
                If m_HEAirData.RayIntRUnit_Count(rInstance).Value > 0 Then
                    Me.grdReplacement.Rows.Add(New Ctrl_HVS_HEAir_REquip(m_HEAirData.ID, rInstance))
                Else
                    rUnusedInstances.Push(rInstance)
                End If
            Next

            m_RUnitInstances = New Stack(Of Integer)

            'We always want a dialog in the spreadsheet for users to add new units.
            For rItem As Integer = 0 To rUnusedInstances.Count - 1
                m_RUnitInstances.Push(rUnusedInstances.Pop)
            Next

            Me.grdReplacement.Rows.Add(New Ctrl_HVS_HEAir_REquip(m_HEAirData.ID, m_RUnitInstances.Pop))

        Catch ex As Exception

        End Try
        '**
        Me.grpLblRALLU_Title.EngageDataSource = m_HEAirData.LblRALLU_Title
        Me.lblRAllU_ClEff.EngageDataSource = m_HEAirData.LblRALLU_ClEff
        Me.lblRAllU_OverallCap.EngageDataSource = m_HEAirData.LblRALLU_OverallCap
        Me.lblRAllU_OverallCapUnits.EngageDataSource = m_HEAirData.LblRALLU_OverallCapUnits
        Me.lblRAllU_MessagesUnits.EngageDataSource = m_HEAirData.LblRALLU_MessagesUnits

        'Replaced Data labels...
        Me.lblFltRAllU_ClEff.EngageDataSource = m_HEAirData.FltRALLU_ClEff
        Me.lblRAllU_ClEffUnits.EngageDataSource = m_HEAirData.LblRALLU_ClEffUnits
        Me.lblFltRAllU_OverallCap.EngageDataSource = m_HEAirData.FltRALLU_OverallCap
        'Messages
        Me.lblRAllU_Messages_0.EngageDataSource = m_HEAirData.RayLblRALLU_Messages(0)
        Me.lblRAllU_Messages_1.EngageDataSource = m_HEAirData.RayLblRALLU_Messages(1)
        Me.lblRAllU_Messages_2.EngageDataSource = m_HEAirData.RayLblRALLU_Messages(2)

        '**************************************************************************************************************

        Me.grpLblCALLU_Title.EngageDataSource = m_HEAirData.LblCALLU_Title
        Me.lblCALLU_ClEff.EngageDataSource = m_HEAirData.LblCALLU_ClEff
        Me.lblCALLU_Message.EngageDataSource = m_HEAirData.LblCALLU_Message
        Me.lblFltCALLU_ClEff.EngageDataSource = m_HEAirData.FltCALLU_ClEff
        Me.lblCALLU_ClEffUnits.EngageDataSource = m_HEAirData.LblCALLU_ClEffUnits

        'Resume to allow the screen to update again 
        Me.ResumeLayout(False)

    End Sub


    ' Existing ... Each call is accessed by clicking a cell and then here is where we specify _
    ' the dialog that will be opened by the click and we specify the location from which _
    ' the values will be loaded and the dialog title.

#Region " Application of Sub in XAll "

    Private Sub grdExisting_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdExisting.CellContentClick

        Me.SuspendLayout()

        Try
            ' A header click gives a RowIndex of -1, so the row lookup throws and the Catch
            ' ignores the click.
            Dim clickedCell As Ctrl_HVS_HEAir_XEquip = DirectCast(Me.grdExisting.Rows(e.RowIndex).Cells(Me.FirstCell).Value, Ctrl_HVS_HEAir_XEquip)

            'Detect if the cell was a "template" or an "add new" button.
            Dim zeroed As Boolean = clickedCell.MeasureDataZeroedOut

            ' The zeroed state is captured before the dialog opens. Comparing it afterwards tells
            ' whether the row was just filled or just cleared.
            Dim Dlg As Form_RootDialog = New Form_RootDialog(clickedCell)
            'set diag colors
            m_Appearance.ApplyFormColors(Dlg)
            Dlg.ShowDialog()
            Dlg.Dispose()

            'Replace the new unit button AFTER values have been entered.
            If zeroed = True And clickedCell.MeasureDataZeroedOut = False Then
                ' The add-new row now holds data, so a fresh add-new row is added on the next free
                ' instance, if any.
                If m_XUnitInstances.Count > 0 Then Me.grdExisting.Rows.Add(New Ctrl_HVS_HEAir_XEquip(m_HEAirData.ID, m_XUnitInstances.Pop, m_BuildingProject))
            ElseIf zeroed = False And clickedCell.MeasureDataZeroedOut = True Then
                ' The unit was cleared, so its instance goes back on top of the stack and the next
                ' new row reuses it.
                m_XUnitInstances.Push(clickedCell.Instance)
                Me.grdExisting.Rows.RemoveAt(e.RowIndex)
            End If
            ' An edit to an existing unit reloads both sides. The replacement handler reloads only
            ' the replacement side.
            m_HEAirData.LoadExistingDataSource()
            m_HEAirData.LoadReplacementDataSource()
            'make sure all messages are up to date
            m_HEAirData.RefreshEnabledStatus()

        Catch ex As Exception

        End Try
        Me.ResumeLayout(False)

    End Sub

#End Region

#Region " Application of Sub in RAll "

    Private Sub grdReplacement_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdReplacement.CellContentClick

        Try
            'Retrieve the clicked cell, and pull a reference to the data control for use by the dialog.
            Dim clickedCell As Ctrl_HVS_HEAir_REquip = DirectCast(Me.grdReplacement.Rows(e.RowIndex).Cells(Me.FirstCell).Value, Ctrl_HVS_HEAir_REquip)

            'Detect if the cell was a "template" or an "add new" button.
            Dim zeroed As Boolean = clickedCell.MeasureDataZeroedOut

            ' Follows the same filled and cleared transitions as the existing grid, using
            ' m_RUnitInstances.
            Dim Dlg As Form_RootDialog = New Form_RootDialog(clickedCell)
            'set diag colors
            m_Appearance.ApplyFormColors(Dlg)
            Dlg.ShowDialog()
            Dlg.Dispose()

            'Replace the new unit button AFTER values have been entered.
            If zeroed = True And clickedCell.MeasureDataZeroedOut = False Then
                If m_RUnitInstances.Count > 0 Then Me.grdReplacement.Rows.Add(New Ctrl_HVS_HEAir_REquip(m_HEAirData.ID, m_RUnitInstances.Pop))
            ElseIf zeroed = False And clickedCell.MeasureDataZeroedOut = True Then
                m_RUnitInstances.Push(clickedCell.Instance)
                Me.grdReplacement.Rows.RemoveAt(e.RowIndex)
            End If

            m_HEAirData.LoadReplacementDataSource()

            'make sure all messages are up to date
            m_HEAirData.RefreshEnabledStatus()

        Catch ex As Exception

        End Try

    End Sub

#End Region

End Class
