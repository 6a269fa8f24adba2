' Edits the drive motor of one pump in a pumping-system measure, either an existing or a proposed
' pump, chosen by IsExisting and PumpNum. DoFormDisplay stores the project, sponsor, site and
' measure IDs. LoadData then reads a PumpSystemMeasure from the working database, and the
' PumpSysMeasure setter picks the pump and its DriveMotor. RebindControls binds the text boxes to
' that motor and copies its values into the combo boxes, whose change handlers write them back and
' refresh the EPACT efficiency label. The Home, Save, Back and Next buttons each save the measure,
' which also calls ParentLoadDelegate if one is set.
Option Strict Off
Option Explicit On

Imports ADODB
Friend Class PumpSystem3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared instance built lazily by DefInstance, and built again once the previous form has been
    ''' disposed.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As PumpSystem3
    Private Shared m_InitializingDefInstance As Boolean

    Private iCurProjID As Short 'current project ID
    Private iCurSponID As Short 'current project sponsor ID
    Private iCurSiteID As Short 'current site ID
    Private iCurMeasureID As Short 'current measure ID
    ''' <summary>
    ''' Set from the measure ID in DoFormDisplay.
    ''' </summary>
    Private iInstType As GlobalVars.InstallType
    ''' <summary>
    ''' The whole measure as loaded. The pump and motor fields below are references taken from it,
    ''' so edits to the motor are saved with the measure by SaveToDB.
    ''' </summary>
    Private m_MeasureInfo As PumpSystemMeasure
    Private m_PumpInfo As PumpSystem
    Private m_PumpMotor As PumpSystemMotor
    ''' <summary>
    ''' Chooses whether the pump is taken from ExistingPumps or from ProposedPumps. It also sets the
    ''' header text and the sheet number.
    ''' </summary>
    Private m_IsExisting As Boolean
    ''' <summary>
    ''' Zero-based index into the pump list. The public PumpNum property is one-based.
    ''' </summary>
    Private m_PumpNum As Integer
    Public Delegate Sub LoadDataSub()
    Public ParentLoadDelegate As LoadDataSub

    Public Shared Property DefInstance() As PumpSystem3
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New PumpSystem3()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get

        Set(ByVal value As PumpSystem3)
            m_vb6FormDefInstance = value
        End Set
    End Property


    ''' <summary>
    ''' Assigning a measure unbinds the old motor before clearing it, then binds the motor of the
    ''' selected pump. If the list holds Nothing at that index, the motor stays Nothing and
    ''' RebindControls leaves the controls unbound. Assigning Nothing only stores the value.
    ''' </summary>
    Private Property PumpSysMeasure() As PumpSystemMeasure
        Get
            PumpSysMeasure = m_MeasureInfo
        End Get
        Set(ByVal Value As PumpSystemMeasure)
            m_MeasureInfo = Value
            If m_MeasureInfo IsNot Nothing Then
                UnbindControls()
                m_PumpMotor = Nothing
                If m_IsExisting Then
                    m_PumpInfo = m_MeasureInfo.ExistingPumps(m_PumpNum)
                Else
                    m_PumpInfo = m_MeasureInfo.ProposedPumps(m_PumpNum)
                End If
                If m_PumpInfo IsNot Nothing Then
                    m_PumpMotor = m_PumpInfo.DriveMotor
                End If
                RebindControls()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Changing the pump set redoes the same unbind, select and rebind steps as the PumpSysMeasure
    ''' setter when a measure is loaded. The header label is updated even when no measure is loaded.
    ''' </summary>
    Public Property IsExisting() As Boolean
        Get
            IsExisting = m_IsExisting
        End Get
        Set(ByVal Value As Boolean)
            m_IsExisting = Value
            If m_MeasureInfo IsNot Nothing Then
                UnbindControls()
                m_PumpMotor = Nothing
                If m_IsExisting Then
                    m_PumpInfo = m_MeasureInfo.ExistingPumps(m_PumpNum)
                Else
                    m_PumpInfo = m_MeasureInfo.ProposedPumps(m_PumpNum)
                End If
                If m_PumpInfo IsNot Nothing Then
                    m_PumpMotor = m_PumpInfo.DriveMotor
                End If
                RebindControls()
            End If
            If m_IsExisting Then
                lblInputHeader.Text = "Existing Pump Drive Motor"
            Else
                lblInputHeader.Text = "Proposed Pump Drive Motor"
            End If
        End Set
    End Property

    ''' <summary>
    ''' Converts between one-based and zero-based numbering. For example, setting PumpNum = 2 stores
    ''' 1 and selects ExistingPumps(1) or ProposedPumps(1), and reading it back returns 2.
    ''' </summary>
    Public Property PumpNum() As Integer
        Get
            PumpNum = m_PumpNum + 1
        End Get
        Set(ByVal Value As Integer)
            m_PumpNum = Value - 1
            If m_MeasureInfo IsNot Nothing Then
                UnbindControls()
                m_PumpMotor = Nothing
                If m_IsExisting Then
                    m_PumpInfo = m_MeasureInfo.ExistingPumps(m_PumpNum)
                Else
                    m_PumpInfo = m_MeasureInfo.ProposedPumps(m_PumpNum)
                End If
                If m_PumpInfo IsNot Nothing Then
                    m_PumpMotor = m_PumpInfo.DriveMotor
                End If
                RebindControls()
            End If
            If m_IsExisting Then
                lblInputHeader.Text = "Existing Pump Drive Motor"
            Else
                lblInputHeader.Text = "Proposed Pump Drive Motor"
            End If
        End Set
    End Property

    ''' <summary>
    ''' bModifiedInit stays True while the data loads and is reset before the form is shown. In
    ''' step-by-step mode, an Ok from ProcessStepByStep moves straight on through the Next button
    ''' logic, including validation.
    ''' </summary>
    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)

        SpcNavBar1.FinishEnabled = False

        bModifiedInit = True

        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID
        iInstType = LookupMeasureInstallType(iCurMeasureID)
        ' Assigning the property to itself runs its setter. That refreshes the header label for
        ' the current pump set before the data is loaded.
        IsExisting = IsExisting
        Dim SheetNumber As Short
        ' The sheet number shown in the header depends only on the pump set: 3 for existing pumps,
        ' 8 for proposed ones.
        If m_IsExisting Then
            SheetNumber = 3
        Else
            SheetNumber = 8
        End If
        SetFormHeader(Me, MeasureTypeIDToStr(MeasureType.TYPE_PUMPING_SYSTEM), "Sheet " & SheetNumber)
        LoadData()

        bModifiedInit = False
        Me.Visible = True

        If iEntryMode = DataEntryMode.MODE_STEP Then
            If (ProcessStepByStep(Me) = MsgBoxResult.Ok) Then
                cmdNextPage_Click(Me, New System.EventArgs())
            End If
        End If

    End Sub

    ''' <summary>
    ''' Always loads a fresh measure object and does not reuse m_MeasureInfo. Assigning it through
    ''' PumpSysMeasure is what selects the pump and rebinds the controls.
    ''' </summary>
    Private Sub LoadData()
        Dim MeasureInfo As PumpSystemMeasure

        MeasureInfo = New PumpSystemMeasure
        UnbindControls()

        MeasureInfo.LoadFromDB(Me.iCurMeasureID, WorkingDatabase)
        PumpSysMeasure = MeasureInfo
    End Sub

    ''' <summary>
    ''' The parent delegate lets the calling form reload its own data after this form has written
    ''' the measure.
    ''' </summary>
    Private Sub SaveData()
        m_MeasureInfo.SaveToDB(iCurMeasureID, WorkingDatabase)
        'If there is a parent delegate saved, call its "LoadData" type function
        If ParentLoadDelegate IsNot Nothing Then
            ParentLoadDelegate()
        End If
    End Sub

    Private Sub PumpSystem3_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        PositionForm(Me, False)
        ' Loads only if DoFormDisplay has not already done so, so switching back to the form does
        ' not throw away edits.
        If m_MeasureInfo Is Nothing Then LoadData()
    End Sub

    Private Sub PumpSystem3_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
        SavePosition(Me, False)
    End Sub

    Private Sub PumpSystem3_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        PositionForm(Me, False)
        SetToolTips(Me)
    End Sub
    ''' <summary>
    ''' When the message and its parameter match the values tested here, HandleQueryUnload decides
    ''' whether to continue. If it returns False, the message never reaches the base form. The low
    ''' four bits of WParam are masked off before the comparison.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        If ((m.Msg = &H112) AndAlso ((m.WParam.ToInt32() And &HFFF0) = &HF060)) Then
            If (Not HandleQueryUnload(Me)) Then
                Return
            End If
        End If
        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' Setting a combo's Text does not reliably raise SelectedIndexChanged, so each handler is
    ''' called directly. The handler writes the parsed value back into the motor and recalculates
    ''' the EPACT label.
    ''' </summary>
    Private Sub RebindControls()
        Dim it As New PumpSystemFormatter

        If m_PumpMotor Is Nothing Then Exit Sub
        Me.txtManufacturer.DataBindings.Add("Text", m_PumpMotor, "Manufacturer")
        Me.txtModel.DataBindings.Add("Text", m_PumpMotor, "Model")
        ' Shows efficiency with one decimal, so a stored 92.45 would be displayed through the
        ' "0.0" format.
        Me.txtEfficiency.DataBindings.Add(New FormattedBinding("Text", m_PumpMotor, "Efficiency", "0.0"))
        Me.cmbHP.Text = m_PumpMotor.HP
        cmbHP_SelectedIndexChanged(Me, New System.EventArgs())
        Me.cmbSpeed.Text = m_PumpMotor.Speed
        cmbSpeed_SelectedIndexChanged(Me, New System.EventArgs())
        Me.cmbServiceFactor.Text = m_PumpMotor.ServiceFactor
        cmbServiceFactor_SelectedIndexChanged(Me, New System.EventArgs())
        ' The enclosure type is stored as the combo's item index, not as its text.
        Me.cmbEnclosureType.SelectedIndex = m_PumpMotor.EnclosureType
        cmbEnclosureType_SelectedIndexChanged(Me, New System.EventArgs())
        SetEpactEff()
    End Sub

    ''' <summary>
    ''' Clears bindings on the form's direct child controls. Rebinding without this would add a
    ''' second binding for the same Text property, which DataBindings rejects.
    ''' </summary>
    Private Sub UnbindControls()
        Dim DataCtl As Control

        For Each DataCtl In Me.Controls
            DataCtl.DataBindings.Clear()
        Next
    End Sub

    ''' <summary>
    ''' Text that does not parse is passed through SafeCDbl before it reaches the motor.
    ''' </summary>
    Private Sub cmbHP_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbHP.SelectedIndexChanged
        If m_PumpMotor Is Nothing Then Exit Sub
        m_PumpMotor.HP = SafeCDbl(cmbHP.Text)
        SetEpactEff()
    End Sub

    Private Sub cmbSpeed_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbSpeed.SelectedIndexChanged
        If m_PumpMotor Is Nothing Then Exit Sub
        m_PumpMotor.Speed = SafeCDbl(cmbSpeed.Text)
        SetEpactEff()
    End Sub

    Private Sub cmbServiceFactor_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbServiceFactor.SelectedIndexChanged
        If m_PumpMotor Is Nothing Then Exit Sub
        ' Service factor does not feed the EPACT lookup, so the label is not refreshed here.
        m_PumpMotor.ServiceFactor = SafeCDbl(cmbServiceFactor.Text)
    End Sub

    Private Sub cmbEnclosureType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbEnclosureType.SelectedIndexChanged
        If m_PumpMotor Is Nothing Then Exit Sub
        m_PumpMotor.EnclosureType = cmbEnclosureType.SelectedIndex
        SetEpactEff()
    End Sub

    ''' <summary>
    ''' Looks up the EPACT efficiency from the motor's HP, enclosure and speed. A negative result
    ''' means no value was found and the label is blanked. For example, a result of 93.04 is shown
    ''' as "93.0".
    ''' </summary>
    Private Sub SetEpactEff()
        Dim dEffEpact As Double
        Dim sFound As Short
        Dim tmpEff As Single
        With m_PumpMotor
            tmpEff = GetEpactEff(.HP, .EnclosureType, .Speed, -1, sFound)
        End With
        dEffEpact = tmpEff
        If dEffEpact >= 0 Then
            lblEPACT.Text = Format(dEffEpact, "0.0")
        Else
            lblEPACT.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order, and only the first failure is reported and focused. The
    ''' efficiency must lie strictly between 0 and 100: 95.4 passes, while 0 and 100 both fail.
    ''' </summary>
    Private Function CheckFatal() As Boolean
        Dim sMsg As String
        If cmbHP.SelectedIndex = -1 Then
            sMsg = "You must select Motor Size (HP)."
            MsgBox(sMsg, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, "CALRENEX")
            cmbHP.Focus()
            CheckFatal = False
        ElseIf cmbSpeed.SelectedIndex = -1 Then
            sMsg = "You must select Motor Speed (RPM)."
            MsgBox(sMsg, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, "CALRENEX")
            cmbSpeed.Focus()
            CheckFatal = False
        ElseIf cmbServiceFactor.SelectedIndex = -1 Then
            sMsg = "You must select Motor Service Factor."
            MsgBox(sMsg, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, "CALRENEX")
            cmbServiceFactor.Focus()
            CheckFatal = False
        ElseIf cmbEnclosureType.SelectedIndex = -1 Then
            sMsg = "You must select Motor Enclosure Type."
            MsgBox(sMsg, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, "CALRENEX")
            cmbEnclosureType.Focus()
            CheckFatal = False
        ElseIf m_PumpMotor.Efficiency <= 0 OrElse 100 <= m_PumpMotor.Efficiency Then
            sMsg = "Motor efficiency should be between 0 and 100."
            MsgBox(sMsg, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, "CALRENEX")
            txtEfficiency.Focus()
            CheckFatal = False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Non-blocking warnings that the user may override. Manufacturer and Model are checked only
    ''' when the field, its parent and its enabled state are all visible or on.
    ''' </summary>
    Private Function CheckFields() As Boolean
        Dim bFieldComplete As Boolean
        Dim TestStr As String
        Dim response As MsgBoxResult
        Dim Ctl As System.Windows.Forms.Control
        Dim ctlArr() As Object
        Dim warnArr() As String
        Dim Index1 As Integer
        Dim Head1, Head2 As String
        ctlArr = New Object() {txtManufacturer, txtModel}
        warnArr = New String() {"Manufacturer", "Model"}
        TestStr = ""
        For Index1 = LBound(ctlArr) To UBound(ctlArr)
            Ctl = CType(ctlArr(Index1), System.Windows.Forms.Control)
            bFieldComplete = Ctl.Parent.Visible And Ctl.Enabled And Ctl.Visible
            If bFieldComplete And IsControlEmpty(Ctl) Then
                TestStr = TestStr & "," & warnArr(Index1) & "; Blank Field"
            End If
        Next
        ' The check applies only when a positive suggestion is shown. The comparison is exact
        ' against the one-decimal label, so an efficiency of 92.5 against a label of "93.0" adds a
        ' warning.
        If SafeCDbl(lblEPACT.Text) > 0 Then
            If m_PumpMotor.Efficiency <> SafeCDbl(lblEPACT.Text) Then
                TestStr = TestStr & ",NEMA Nominal Efficiency; Does not match the suggested value"
            End If
        End If

        If TestStr <> "" Then
            Head1 = "The following warning(s) were found:"
            Head2 = vbCrLf + "Would you like to continue anyway?"
            ' Each warning was added with a leading comma. Mid drops the first comma, and the
            ' remaining commas become tabbed new lines. For example, ",Manufacturer; Blank
            ' Field,Model; Blank Field" becomes two indented lines.
            TestStr = Mid(TestStr, 2)
            TestStr = vbCrLf + vbTab + Replace(TestStr, ",", vbCrLf & vbTab)
            response = MsgBox(Head1 + TestStr + Head2, MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, "CALRENEX")
            If response = MsgBoxResult.No Then 'User chose No.
                CheckFields = False
                Exit Function
            End If
        End If
        CheckFields = True
    End Function

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
        HandleHelpButton(Me, "")
    End Sub

    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
        SaveData()
        SavePosition(Me, False)
        ParentLoadDelegate = Nothing
        GotoMainPage(Me)
    End Sub

    ''' <summary>
    ''' After saving, CopyFromWorkingDB runs and LoadData rebuilds the measure and rebinds the
    ''' controls from the database.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        SaveData()
        Dim sourceDB As ADODB.Connection = Nothing
        CopyFromWorkingDB(sourceDB)
        LoadData()
    End Sub

    ''' <summary>
    ''' Back saves without running CheckFatal or CheckFields.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
        SaveData()
        SavePosition(Me, False)
        UnbindControls()
        ParentLoadDelegate = Nothing
        GotoPrevPage(Me)
    End Sub

    ''' <summary>
    ''' Both validations must pass before anything is saved. The delegate is cleared after SaveData
    ''' has called it, so the parent is notified once when the form is left.
    ''' </summary>
    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
        If Not CheckFatal() Then Exit Sub
        If Not CheckFields Then Exit Sub
        SaveData()
        SavePosition(Me, False)
        UnbindControls()
        ParentLoadDelegate = Nothing

        GotoPrevPage(Me)
    End Sub

    ''' <summary>
    ''' The Finish button is disabled in DoFormDisplay, and this handler does nothing.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
    End Sub
End Class
