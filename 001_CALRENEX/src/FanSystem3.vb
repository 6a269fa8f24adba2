Option Strict Off
Option Explicit On
''' <summary>
''' Drive motor nameplate data of one fan (existing or proposed) of a fan-system measure. Opened
''' from FanSystem2, which sets IsExisting, FanNum and ParentLoadDelegate first.
''' </summary>
Friend Class FanSystem3
    Inherits System.Windows.Forms.Form

    Private iCurProjID As Short
    Private iCurSponID As Short
    Private iCurSiteID As Short
    ''' <summary>
    ''' iCurMeasureID is the key for loading and saving the measure in WorkingDatabase and for the
    ''' MissingData update. The other three IDs are only stored here.
    ''' </summary>
    Private iCurMeasureID As Short
    Private _MeasureInfo As FanSystemMeasure
    ''' <summary>
    ''' LoadData takes _Motor from _MeasureInfo. SaveData then edits _Motor and saves _MeasureInfo
    ''' as a whole, so both must come from the same LoadData call.
    ''' </summary>
    Private _Motor As DriveMotor
    Private _IsExisting As Boolean
    ''' <summary>
    ''' _FanNum is the 0-based index into ExistingFans or ProposedFans, and the FanNum property adds
    ''' or removes the offset.
    ''' </summary>
    Private _FanNum As Integer
    Public Delegate Sub LoadDataSub()
    ''' <summary>
    ''' ReturnToParent calls this once and then clears it. The Home button clears it without calling
    ''' it.
    ''' </summary>
    Public ParentLoadDelegate As LoadDataSub

#Region "Upgrade Support"
    Private Shared m_vb6FormDefInstance As FanSystem3
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As FanSystem3
        Get
            ' A new form is built when none exists yet or the last one was disposed, so a closed
            ' form is never handed out again.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New FanSystem3()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As FanSystem3)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Property IsExisting() As Boolean
        Get
            IsExisting = _IsExisting
        End Get
        Set(ByVal Value As Boolean)
            _IsExisting = Value
            ' Setting the property also retitles the header, for example "Proposed Fan Drive Motor
            ' Nameplate Data" when the value is False.
            lblInputHeader.Text = IIf(_IsExisting, "Existing", "Proposed") & " Fan Drive Motor Nameplate Data"
        End Set
    End Property

    ''' <summary>
    ''' 1-based, as FanSystem2.FanNum.
    ''' </summary>
    Public Property FanNum() As Integer
        Get
            FanNum = _FanNum + 1
        End Get
        Set(ByVal Value As Integer)
            ' Setting FanNum to 1 stores 0, and reading it back returns 1.
            _FanNum = Value - 1
        End Set
    End Property

    ''' <summary>
    ''' IsExisting and FanNum must be set before this call, because the sheet number and LoadData
    ''' depend on them. bModifiedInit stays True only while LoadData fills the controls.
    ''' </summary>
    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
        GlobalVars.bModifiedInit = True
        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID
        ' The sheet shown is 3 for an existing fan and 8 for a proposed one.
        SetFormHeader(Me, MeasureTypeIDToStr(53), "Sheet " & IIf(_IsExisting, 3, 8))
        LoadData()
        GlobalVars.bModifiedInit = False
        ' The Finish button is disabled, so only Back, Next, Save and Home leave or commit this
        ' page.
        SpcNavBar1.FinishEnabled = False
        Me.Visible = True
    End Sub

    Private Sub LoadData()
        _MeasureInfo = New FanSystemMeasure
        _MeasureInfo.LoadFromDB(iCurMeasureID, WorkingDatabase)
        If _IsExisting Then
            _Motor = _MeasureInfo.ExistingFans(_FanNum).DriveMotor
        Else
            _Motor = _MeasureInfo.ProposedFans(_FanNum).DriveMotor
        End If
        txtManufacturer.Text = _Motor.Manufacturer
        txtModel.Text = _Motor.Model
        ' A stored 0 appears as an empty box rather than "0", and the same applies to the next
        ' four values.
        txtSize.Text = IIf(_Motor.Size = 0, "", _Motor.Size)
        txtSpeed.Text = IIf(_Motor.Speed = 0, "", _Motor.Speed)
        txtFLSpeed.Text = IIf(_Motor.FLSpeed = 0, "", _Motor.FLSpeed)
        txtEfficiency.Text = IIf(_Motor.Efficiency = 0, "", _Motor.Efficiency)
        txtServiceFactor.Text = IIf(_Motor.ServiceFactor = 0, "", _Motor.ServiceFactor)
        ' The enclosure type is used directly as the list position, so stored values must match
        ' the order of the combo box items.
        cmbEnclosureType.SelectedIndex = _Motor.EnclosureType
    End Sub

    Private Sub SaveData()
        _Motor.Manufacturer = txtManufacturer.Text
        _Motor.Model = txtModel.Text
        _Motor.Size = SafeCDbl(txtSize.Text)
        _Motor.Speed = SafeCDbl(txtSpeed.Text)
        _Motor.FLSpeed = SafeCDbl(txtFLSpeed.Text)
        _Motor.Efficiency = SafeCDbl(txtEfficiency.Text)
        _Motor.ServiceFactor = SafeCDbl(txtServiceFactor.Text)
        ' When no item is selected, the previous enclosure type is kept instead of being
        ' overwritten.
        If cmbEnclosureType.SelectedIndex >= 0 Then _Motor.EnclosureType = cmbEnclosureType.SelectedIndex
        _MeasureInfo.SaveToDB(iCurMeasureID, WorkingDatabase)
        ' The form is flagged as still missing data whenever GetMissingFields reports any empty
        ' required field.
        Call SetMissingData(Me.Name, iCurMeasureID, FormType.FORM_MEASURE, GetMissingFields(Me) <> "")
    End Sub

    Private Function CheckFatal() As Boolean
        ' The checks run in order and stop at the first failure, which focuses that box. For
        ' example, an efficiency of 95 passes, while 0 or 100 fails.
        If SafeCDbl(txtSize.Text) <= 0 Then
            MsgBox("Motor size must be greater than zero.", MsgBoxStyle.Critical, "CALRENEX")
            txtSize.Focus()
            Return False
        ElseIf SafeCDbl(txtSpeed.Text) <= 0 Then
            MsgBox("Motor speed must be greater than zero.", MsgBoxStyle.Critical, "CALRENEX")
            txtSpeed.Focus()
            Return False
        ElseIf SafeCDbl(txtEfficiency.Text) <= 0 OrElse SafeCDbl(txtEfficiency.Text) >= 100 Then
            MsgBox("Motor efficiency must be between 0% and 100% (exclusive).", MsgBoxStyle.Critical, "CALRENEX")
            txtEfficiency.Focus()
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' The fan page is reloaded through the delegate, so it shows the motor just saved.
    ''' </summary>
    Private Sub ReturnToParent()
        SavePosition(Me, False)
        If ParentLoadDelegate IsNot Nothing Then ParentLoadDelegate()
        ParentLoadDelegate = Nothing
        GotoPrevPage(Me)
    End Sub

    Private Sub FanSystem3_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        PositionForm(Me, False)
        SetToolTips(Me)
    End Sub

    Private Sub FanSystem3_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        PositionForm(Me, False)
    End Sub

    Private Sub FanSystem3_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        SavePosition(Me, False)
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' This handles WM_SYSCOMMAND with SC_CLOSE, after masking the low four bits. If
        ' HandleQueryUnload returns False, the message is dropped and the window stays open.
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
        ParentLoadDelegate = Nothing
        GotoMainPage(Me)
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.SaveClicked
        SaveData()
        ' The page saves to WorkingDatabase, copies to the final data and then reloads, so the
        ' boxes show what was stored.
        CopyFromWorkingDB(Nothing)
        LoadData()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.BackClicked
        ' Back saves without CheckFatal, so invalid values are kept. Only Next enforces the
        ' checks.
        SaveData()
        ReturnToParent()
    End Sub

    Private Sub cmdNextPage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.NextClicked
        If Not CheckFatal() Then Exit Sub
        SaveData()
        ReturnToParent()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.FinishClicked
    End Sub
End Class
