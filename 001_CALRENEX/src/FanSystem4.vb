Option Strict Off
Option Explicit On
''' <summary>
''' Operating modes of a fan-system measure (description, average flow or power, annual hours,
''' on-peak) and what is replaced on each fan. Next goes on to the proposed fans on FanSystem2.
''' </summary>
Friend Class FanSystem4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Project, sponsor, site and measure IDs copied in by DoFormDisplay and passed unchanged to
    ''' FanSystem2 on Next; loading and saving here use iCurMeasureID alone.
    ''' </summary>
    Private iCurProjID As Short
    Private iCurSponID As Short
    Private iCurSiteID As Short
    Private iCurMeasureID As Short
    ''' <summary>
    ''' Measure loaded by LoadData and edited through the controls; cmdNextPage_Click sets it to
    ''' Nothing before the next sheet is shown.
    ''' </summary>
    Private _MeasureInfo As FanSystemMeasure
    ''' <summary>
    ''' Grid rows for the operating modes. SaveData and CheckFatal read the cells by column
    ''' position, so the column order added in New (description, data, hours, on-peak) must stay as
    ''' it is.
    ''' </summary>
    Private _Modes As New DataTable("FSModes")
    Private fmtr As New FanSystemFormatter

#Region "Upgrade Support"
    Private Shared m_vb6FormDefInstance As FanSystem4
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As FanSystem4
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New FanSystem4()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As FanSystem4)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        _Modes.Columns.Add("Description", GetType(String))
        _Modes.Columns.Add("AvgOperatingData", GetType(Double))
        _Modes.Columns.Add("HoursPerYear", GetType(Integer))
        _Modes.Columns.Add("IsOnPeak", GetType(Boolean))
        ' Binding the table means grid edits land in _Modes once EndEdit commits them.
        grdModes.DataSource = _Modes
        ' Items are the formatter's text for each enum value. LoadData selects an item by setting
        ' Text to the same formatted string, and SaveData parses the text back to the enum, so
        ' item order carries no meaning.
        cmbDataType.Items.Add(fmtr.Format("Enum", FanSystemMeasure.DataTypes.FLOW, Nothing))
        cmbDataType.Items.Add(fmtr.Format("Enum", FanSystemMeasure.DataTypes.POWER, Nothing))
        For Each cmb As ComboBox In New ComboBox() {cmbReplacement1, cmbReplacement2}
            cmb.Items.Add(fmtr.Format("Enum", FanProperties.FanReplacementTypes.NO_CHANGE, Nothing))
            cmb.Items.Add(fmtr.Format("Enum", FanProperties.FanReplacementTypes.FAN_ONLY, Nothing))
            cmb.Items.Add(fmtr.Format("Enum", FanProperties.FanReplacementTypes.FAN_AND_MOTOR, Nothing))
            cmb.Items.Add(fmtr.Format("Enum", FanProperties.FanReplacementTypes.MOTOR_ONLY, Nothing))
        Next
    End Sub

    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
        ' bModifiedInit is raised while LoadData fills the controls and lowered once they hold the
        ' stored values.
        GlobalVars.bModifiedInit = True
        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID
        SetFormHeader(Me, MeasureTypeIDToStr(53), "Sheet 4")
        lblSiteName.Text = LookupStringField("Name", "Site", "ID=" & iCurSiteID, "", Nothing)
        lblMeasureName.Text = LookupStringField("Name", "Measure", "ID=" & iCurMeasureID, "", Nothing)
        LoadData()
        GlobalVars.bModifiedInit = False
        ' Finish stays off on this sheet; the way forward is Next, which validates with CheckFatal
        ' first.
        SpcNavBar1.FinishEnabled = False
        Me.Visible = True
    End Sub

    Private Sub LoadData()
        Dim i As Integer
        _MeasureInfo = New FanSystemMeasure
        _MeasureInfo.LoadFromDB(iCurMeasureID, WorkingDatabase)
        cmbDataType.Text = fmtr.Format("Enum", _MeasureInfo.DataType, Nothing)
        cmbReplacement1.Text = fmtr.Format("Enum", _MeasureInfo.FanReplacementType(0), Nothing)
        cmbReplacement2.Text = fmtr.Format("Enum", _MeasureInfo.FanReplacementType(1), Nothing)
        lblReplacement2.Visible = _MeasureInfo.NumFans > 1
        cmbReplacement2.Visible = _MeasureInfo.NumFans > 1
        _Modes.Rows.Clear()
        For i = 0 To _MeasureInfo.NumOperatingModes - 1
            With _MeasureInfo.OperatingModes(i)
                _Modes.Rows.Add(.Description, .AvgOperatingData, .HoursPerYear, .IsOnPeak)
            End With
        Next
        ' Setting the index raises cmbNumModes_SelectedIndexChanged, which pads or trims the rows
        ' to match. With NumOperatingModes of 0 the index becomes -1 and the handler leaves at
        ' most one row.
        cmbNumModes.SelectedIndex = _MeasureInfo.NumOperatingModes - 1
    End Sub

    Private Sub cmbNumModes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNumModes.SelectedIndexChanged
        ' Padding example: choosing index 2 with one row adds "Mode 2" and "Mode 3" with zero data
        ' and hours, and CheckFatal rejects them until they are filled in.
        Do While _Modes.Rows.Count < cmbNumModes.SelectedIndex + 1
            _Modes.Rows.Add("Mode " & (_Modes.Rows.Count + 1), 0.0, 0, False)
        Loop
        ' Trimming removes rows from the end and stops at one row, so this handler never empties
        ' the table.
        Do While _Modes.Rows.Count > cmbNumModes.SelectedIndex + 1 And _Modes.Rows.Count > 1
            _Modes.Rows.RemoveAt(_Modes.Rows.Count - 1)
        Loop
    End Sub

    ''' <summary>
    ''' A fan left unchanged is proposed as a copy of the existing one; a replaced fan starts from
    ''' that copy until its proposed data are entered.
    ''' </summary>
    Private Sub SaveData()
        Dim i As Integer
        ' Commits a cell still being edited so its value is in _Modes before the rows are read.
        grdModes.EndEdit()
        ' The data type and the replacement types change only when a list item is selected;
        ' otherwise the loaded values are saved back unchanged.
        If cmbDataType.SelectedIndex >= 0 Then _MeasureInfo.DataType = FanSystemFormatter.Parse(_MeasureInfo.DataType.GetType, cmbDataType.Text)
        ' The row count becomes the mode count, and SaveToDB deletes and rewrites the stored modes
        ' from it.
        _MeasureInfo.NumOperatingModes = _Modes.Rows.Count
        For i = 0 To _Modes.Rows.Count - 1
            With _MeasureInfo.OperatingModes(i)
                .Description = SafeCStr(_Modes.Rows(i)(0))
                .AvgOperatingData = SafeCDbl(_Modes.Rows(i)(1))
                .HoursPerYear = SafeCInt(_Modes.Rows(i)(2))
                .IsOnPeak = (SafeCInt(_Modes.Rows(i)(3)) <> 0)
            End With
        Next
        ' Only the first NumFans fans are visited, which matches the second combo being hidden
        ' when there is a single fan.
        For i = 0 To _MeasureInfo.NumFans - 1
            Dim cmb As ComboBox = IIf(i = 0, cmbReplacement1, cmbReplacement2)
            If cmb.SelectedIndex >= 0 Then
                _MeasureInfo.FanReplacementType(i) = FanSystemFormatter.Parse(_MeasureInfo.FanReplacementType(i).GetType, cmb.Text)
            End If
            ' A proposed fan with zero flow has had no data entered on FanSystem2, so every save
            ' resets it to a copy of the existing fan. A fan with flow keeps its entries unless
            ' its type is no-change.
            If _MeasureInfo.FanReplacementType(i) = FanProperties.FanReplacementTypes.NO_CHANGE OrElse _MeasureInfo.ProposedFans(i).Flow = 0 Then
                _MeasureInfo.ProposedFans(i) = CType(_MeasureInfo.ExistingFans(i).Clone, FanProperties)
            End If
        Next
        _MeasureInfo.SaveToDB(iCurMeasureID, WorkingDatabase)
        ' The missing-data flag for this form and measure is set when GetMissingFields reports any
        ' field.
        Call SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, GetMissingFields(Me) <> "")
    End Sub

    Private Function CheckFatal() As Boolean
        Dim i As Integer
        ' Called from Next alone; Back, Home and Save call SaveData without these checks, so the
        ' checks gate moving forward but not saving.
        If cmbDataType.SelectedIndex = -1 Then
            MsgBox("You must select the kind of operating data before continuing.", MsgBoxStyle.Critical, "CALRENEX")
            cmbDataType.Focus()
            Return False
        End If
        grdModes.EndEdit()
        For i = 0 To _Modes.Rows.Count - 1
            ' For example, a row with data 500 and 0 hours fails the second test, and the move to
            ' the next sheet is stopped.
            If SafeCDbl(_Modes.Rows(i)(1)) <= 0 OrElse SafeCInt(_Modes.Rows(i)(2)) <= 0 Then
                MsgBox("Each operating mode needs operating data and hours per year above zero.", MsgBoxStyle.Critical, "CALRENEX")
                grdModes.Focus()
                Return False
            End If
        Next
        Return True
    End Function

    Private Sub FanSystem4_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        PositionForm(Me, False)
        SetToolTips(Me)
    End Sub

    Private Sub FanSystem4_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        PositionForm(Me, False)
        ' Reloads after cmdNextPage_Click has cleared the measure, so on returning from later
        ' sheets this form shows what they stored.
        If _MeasureInfo Is Nothing Then LoadData()
    End Sub

    Private Sub FanSystem4_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        SavePosition(Me, False)
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' Intercepts the window-menu Close command (WM_SYSCOMMAND with SC_CLOSE, with the low four
        ' bits of wParam masked off). When HandleQueryUnload returns False the message is dropped
        ' and the form stays open.
        If m.Msg = &H112 AndAlso (m.WParam.ToInt32() And &HFFF0) = &HF060 Then
            If HandleQueryUnload(Me) = False Then Exit Sub
        End If
        MyBase.WndProc(m)
    End Sub

    Private Sub cmdHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.HelpClicked
        HandleHelpButton(Me, "")
    End Sub

    Private Sub cmdMainPage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.HomeClicked
        SaveData()
        SavePosition(Me, False)
        GotoMainPage(Me)
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.SaveClicked
        SaveData()
        ' CopyFromWorkingDB runs after SaveData so it sees this sheet's values; LoadData then
        ' refreshes the controls from the stored measure.
        CopyFromWorkingDB(Nothing)
        LoadData()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.BackClicked
        SaveData()
        SavePosition(Me, False)
        GotoPrevPage(Me)
    End Sub

    Private Sub cmdNextPage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.NextClicked
        If Not CheckFatal() Then Exit Sub
        SaveData()
        SavePosition(Me, False)
        ' The form is pushed onto the form stack before the next sheet is shown. It is hidden
        ' rather than closed, so it can be shown again later.
        PushForm(Me)
        _MeasureInfo = Nothing
        ' The proposed fans get their own page, as PumpSystem6 does: the shared one stays on the stack for the existing fan.
        Dim form2 As New FanSystem2
        ' IsExisting False with FanNum 1 opens FanSystem2 on the first proposed fan rather than on
        ' the existing one.
        form2.IsExisting = False
        form2.FanNum = 1
        form2.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)
        Me.Visible = False
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.FinishClicked
    End Sub
End Class
