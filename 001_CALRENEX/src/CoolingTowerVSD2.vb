Option Strict Off
    Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class CoolingTowerVSD2
    Inherits System.Windows.Forms.Form

    Dim iCurProjID As Short
    Dim iCurSponID As Short
    Dim iCurSiteID As Short
    Dim iCurMeasureID As Short
    Dim iCurBuilding As Short
    Dim iStartStopID As Short
    Dim fPropBoilerInput As Double
    Dim iPropBoilerOutputType As Short
    Dim fStdEffcy As Double
    ''' <summary>
    ''' Each row pairs a control type with its display text; the BidirHashtable built from it serves
    ''' ControlTypeToStr for type-to-text and ControlStrToType for text-to-type.
    ''' </summary>
    Dim tfct(,) As Object = {{TowerFanControlType.ONE_SPEED, "One Speed"}, {TowerFanControlType.TWO_SPEED, "Two Speed"}, {TowerFanControlType.VSD, "VSD"}}
    Dim ControlTypeStrings As New BidirHashtable(tfct)
    ''' <summary>
    ''' Values start at 1, so ONE_SPEED = 1, TWO_SPEED = 2 and VSD = 3; these integers are what
    ''' SaveData writes to the TowerControlExist and TowerControlNew columns.
    ''' </summary>
    Private Enum TowerFanControlType
        ONE_SPEED = 1
        TWO_SPEED
        VSD
    End Enum
    ''' <summary>
    ''' Shared default instance returned by DefInstance; m_InitializingDefInstance tells the
    ''' constructor when it is being built by that getter.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As CoolingTowerVSD2
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' A new form becomes the default instance only if none exists yet, and then only when
    ''' DefInstance is creating it or when this class declares the assembly's entry point; an
    ''' exception from that entry-point check is swallowed and leaves the default unset.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'UPGRADE_NOTE: DefInst doesn't need to be disposed. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="A4EAA012-5D0E-404D-80C4-D1CEC0135A42"'
    Public Shared Property DefInstance() As CoolingTowerVSD2
        Get
            ' A disposed form cannot be shown again, so a closed default instance is replaced; the
            ' flag is raised around New so the constructor stores itself as the default.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New CoolingTowerVSD2()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As CoolingTowerVSD2)
            m_vb6FormDefInstance = Value
        End Set
    End Property
    ''' <summary>
    ''' Back saves the page before leaving, so edits survive the return to the previous page.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
        SaveData()
        Utils.SavePosition(Me, False)
        FormStack.GotoPrevPage(Me)
    End Sub
    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
        Utils.HandleHelpButton(Me, "")
    End Sub
    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
        SaveData()
        Utils.SavePosition(Me, False)
        FormStack.GotoMainPage(Me)
    End Sub
    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
        ' Next stops here if Utils.CheckRequired fails. Otherwise it saves, shows the next page,
        ' pushes this form on FormStack so Back can return to it, hides this form, then hands the
        ' same project, sponsor, site and measure IDs to the next page.
        If Utils.CheckRequired(Me) = False Then Exit Sub
        SaveData()
        Utils.SavePosition(Me, False)
        frmBuildingDef1.DefInstance.Show()
        FormStack.PushForm(Me)
        Me.Visible = False
        frmBuildingDef1.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)

    End Sub
    ''' <summary>
    ''' DoFormDisplay disables Finish on this page, and the handler has no body.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
    End Sub
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        ' The page is written to the working database before CopyFromWorkingDB runs so the copy
        ' includes the current edits; LoadData then refreshes the controls from the working
        ' database.
        SaveData()
        DatabaseFuncs.CopyFromWorkingDB(Nothing)
        LoadData()

    End Sub
    Private Sub CoolingTowerVSD2_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Utils.PositionForm(Me, False)
    End Sub
    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        Utils.SavePosition(Me, False)

    End Sub
    Private Sub CoolingTowerVSD2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Utils2.SetFormColors(Me)
        Utils.PositionForm(Me, False)
        FormStack.SetToolTips(Me)

        'Set up combobox
        cmbTowerControlExist.Items.Clear()
        cmbTowerControlExist.Items.Add(ControlTypeToStr(TowerFanControlType.ONE_SPEED))
        cmbTowerControlExist.Items.Add(ControlTypeToStr(TowerFanControlType.TWO_SPEED))

        AddHandler txtManufacturer.Enter, AddressOf TextBox_Enter
        AddHandler txtModelNumber.Enter, AddressOf TextBox_Enter
        AddHandler txtSerialNumber.Enter, AddressOf TextBox_Enter
        AddHandler txtNumTowers.Enter, AddressOf TextBox_Enter
        ' The three count boxes get the integer key filter; the text boxes only get
        ' select-on-enter.
        AddHandler txtNumTowers.KeyPress, AddressOf TextBox_Integer
        AddHandler txtCellsPerTower.Enter, AddressOf TextBox_Enter
        AddHandler txtCellsPerTower.KeyPress, AddressOf TextBox_Integer
        AddHandler txtFansPerTower.Enter, AddressOf TextBox_Enter
        AddHandler txtFansPerTower.KeyPress, AddressOf TextBox_Integer
        ' The HP list is filled once at load; the speed list is rebuilt from whichever HP is
        ' chosen.
        ReloadHP()

    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' Catches a close request from the title bar or system menu. SC_CLOSE is compared after
        ' masking off the low four bits of WParam. If Utils.HandleQueryUnload returns False the
        ' message is not passed on and the form stays open.
        If m.Msg = &H112 AndAlso (m.WParam.ToInt32 And &HFFF0) = &HF060 Then 'WM_SYSCOMMAND, SC_CLOSE
            If Not Utils.HandleQueryUnload(Me) Then
                Return
            End If
        End If
        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' The ByRef IDs are only read and are kept in the iCur fields for LoadData, SaveData and the
    ''' next page.
    ''' </summary>
    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)

        SpcNavBar1.FinishEnabled = False
        ' bModifiedInit stays True while LoadData fills the controls and is cleared once loading
        ' is done.
        GlobalVars.bModifiedInit = True

        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID


        ' Display distinguishing header on each form.
        Dim iNumsheets As Short = Utils.SheetsPerMeasure(DatabaseFuncs.LookupMeasureType(iCurMeasureID), GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
        Utils.SetFormHeader(Me, "VSD for Cooling Tower Fans", "Sheet 2 of " & CStr(iNumsheets))

        LoadData()

        GlobalVars.bModifiedInit = False
        Me.Visible = True

        ' In step-by-step entry mode, a result of 1 from ProcessStepByStep moves on as if Next had
        ' been clicked.
        If GlobalVars.iEntryMode = GlobalVars.DataEntryMode.MODE_STEP Then
            If InputBoxFuncs.ProcessStepByStep(Me) = 1 Then cmdNextPage_Click(Me, New System.EventArgs)
        End If
    End Sub

    Private Sub LoadData()
        Dim rs As ADODB.Recordset
        ' The site and measure rows only supply the two header labels.
        rs = GlobalVars.WorkingDatabase.Execute("SELECT * FROM Site WHERE ID=" & CStr(iCurSiteID))
        If Not rs.EOF Then
            'UPGRADE_WARNING: Couldn't resolve default property of object rs.Fields. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            lblSiteName.Text = CStr(rs.Fields("Name").Value)
        End If
        rs.Close()

        rs = GlobalVars.WorkingDatabase.Execute("SELECT * FROM Measure WHERE ID=" & CStr(iCurMeasureID))
        If Not rs.EOF Then
            'UPGRADE_WARNING: Couldn't resolve default property of object rs.Fields. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            lblMeasureName.Text = CStr(rs.Fields("Name").Value)
        End If
        rs.Close()

        ' The detail row shares its ID with the measure, giving one CoolingTowerVSDDetail row per
        ' measure. If no row exists, the input controls keep whatever they already held.
        rs = GlobalVars.WorkingDatabase.Execute("SELECT * FROM CoolingTowerVSDDetail WHERE ID=" & CStr(iCurMeasureID))
        If Not rs.EOF Then
            txtManufacturer.Text = Trim(Utils.SafeCStr(rs.Fields("Manufacturer")))
            txtModelNumber.Text = Trim(Utils.SafeCStr(rs.Fields("ModelNum")))

            txtSerialNumber.Text = Trim(Utils.SafeCStr(rs.Fields("SerialNum")))

            txtNumTowers.Text = CStr(Utils.SafeCInt(rs.Fields("NumTowers")))
            txtCellsPerTower.Text = CStr(Utils.SafeCInt(rs.Fields("CellsPerTower")))
            txtFansPerTower.Text = CStr(Utils.SafeCInt(rs.Fields("FansPerTower")))
            ' The HP handler is called directly after setting the HP text so the EPACT label and
            ' speed list match the stored HP before the stored speed is applied; ReloadSpeed keeps
            ' the old speed text, which the next line then overwrites.
            cmbHP.Text = Utils.SafeCStr(rs.Fields("FanHP"))
            cmbHP_SelectedIndexChanged(Me, New System.EventArgs)
            cmbSpeed.Text = Utils.SafeCStr(rs.Fields("FanSpeed"))
            ' The enclosure is stored as the combo's index, not its text.
            cmbEnclosureType.SelectedIndex = Utils.SafeCInt(rs.Fields("FanEnclosure"))
            ' A stored value with no entry in the table, such as 0 from an empty field, is shown
            ' as "One Speed".
            cmbTowerControlExist.Text = ControlTypeToStr(Utils.SafeCInt(rs.Fields("TowerControlExist")))
        End If
        rs.Close()
    End Sub

    Private Sub SaveData()
        Dim rs As ADODB.Recordset

        rs = New ADODB.Recordset
        ' A dynamic, pessimistic-lock cursor is opened so the row can be edited in place. When no
        ' row exists one is added with the measure ID, so repeated saves update one row instead of
        ' adding duplicates.
        rs.Open("SELECT * FROM CoolingTowerVSDDetail WHERE ID=" & CStr(iCurMeasureID), GlobalVars.WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
        If rs.EOF Then
            rs.AddNew()
            rs.Fields("ID").Value = iCurMeasureID
        End If

        rs.Fields("Manufacturer").Value = txtManufacturer.Text
        rs.Fields("ModelNum").Value = txtModelNumber.Text

        rs.Fields("SerialNum").Value = txtSerialNumber.Text
        rs.Fields("NumTowers").Value = Utils.SafeCInt(txtNumTowers.Text)
        rs.Fields("CellsPerTower").Value = Utils.SafeCInt(txtCellsPerTower.Text)
        rs.Fields("FansPerTower").Value = Utils.SafeCInt(txtFansPerTower.Text)
        ' HP is saved as a Double, since the HP list can hold fractional ratings, while speed is
        ' saved as an integer RPM.
        rs.Fields("FanHP").Value = Utils.SafeCDbl(cmbHP.Text)
        rs.Fields("FanSpeed").Value = Utils.SafeCInt(cmbSpeed.Text)
        rs.Fields("FanEnclosure").Value = cmbEnclosureType.SelectedIndex
        rs.Fields("TowerControlExist").Value = ControlStrToType(cmbTowerControlExist.Text)
        ' The new control type is always VSD (3), whatever the existing control is.
        rs.Fields("TowerControlNew").Value = TowerFanControlType.VSD

        rs.Update()
        rs.Close()
        ' The missing-data flag for this form and measure is refreshed on every save, True when
        ' Utils.GetMissingFields reports any field.
        If Utils.GetMissingFields(Me) <> "" Then
            DatabaseFuncs.SetMissingData(Me.Name, iCurMeasureID, GlobalVars.FormType.FORM_MEASURE, True)
        Else
            DatabaseFuncs.SetMissingData(Me.Name, iCurMeasureID, GlobalVars.FormType.FORM_MEASURE, False)
        End If

    End Sub

    Private Sub TextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Utils.SetSelected(CType(sender, System.Windows.Forms.TextBox))
    End Sub
    Private Sub TextBox_Integer(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        ' The parentheses pass a copy of the text, so only keyAscii can come back changed; 0 means
        ' the key was rejected and is swallowed, and any other result marks the data as modified.
        Dim keyAscii As Short = Asc(eventArgs.KeyChar)
        Utils.TBIntegerOnly((CType(eventSender, System.Windows.Forms.TextBox).Text), keyAscii)
        If keyAscii = 0 Then
            eventArgs.Handled = True
        Else
            GlobalVars.bModified = True
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as TextBox_Integer, with Utils.TBDoubleOnly as the filter.
    ''' </summary>
    Private Sub TextBox_Double(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        Dim keyAscii As Short = Asc(eventArgs.KeyChar)
        Utils.TBDoubleOnly((CType(eventSender, System.Windows.Forms.TextBox).Text), keyAscii)
        If keyAscii = 0 Then
            eventArgs.Handled = True
        Else
            GlobalVars.bModified = True
        End If
    End Sub
    Private Sub ReloadHP()
        Dim dbs As ADODB.Connection
        Dim rs As ADODB.Recordset

        cmbHP.Items.Clear()
        dbs = GlobalVars.WorkingDatabase
        ' DISTINCT with ORDER BY gives each horsepower once, in ascending order.
        rs = dbs.Execute("SELECT DISTINCT HP FROM EPACTEfficiency ORDER BY HP")
        Do Until rs.EOF
            cmbHP.Items.Add(rs.Fields("HP").Value)
            rs.MoveNext()
        Loop
        rs.Close()

    End Sub
    Private Sub ReloadSpeed()
        Dim dbs As ADODB.Connection
        Dim rs As ADODB.Recordset
        Dim CurSpeed As String
        Dim CurHP As Double

        ' The typed speed is saved before the list is cleared so an HP change does not wipe it.
        CurSpeed = cmbSpeed.Text
        CurHP = Utils.SafeCDbl(cmbHP.Text)

        cmbSpeed.Items.Clear()
        dbs = GlobalVars.WorkingDatabase
        ' The invariant culture keeps a decimal point in the SQL, so 7.5 stays "7.5" and not "7,5"
        ' under a comma-decimal locale.
        rs = dbs.Execute("SELECT DISTINCT RPM FROM EPACTEfficiency WHERE HP=" & CurHP.ToString(System.Globalization.CultureInfo.InvariantCulture) & " ORDER BY RPM")
        Do Until rs.EOF
            cmbSpeed.Items.Add(rs.Fields("RPM").Value)
            rs.MoveNext()
        Loop
        rs.Close()

        cmbSpeed.Text = CurSpeed


    End Sub

    Private Sub cmbHP_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbHP.SelectedIndexChanged
        ' The efficiency is recalculated with the current speed before the speed list is rebuilt
        ' for the new HP.
        SetEpactEff()
        ReloadSpeed()
        GlobalVars.bModified = True
    End Sub

    Private Sub cmbSpeed_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSpeed.SelectedIndexChanged
        SetEpactEff()
        GlobalVars.bModified = True
    End Sub
    Private Sub cmbEnclosureType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEnclosureType.SelectedIndexChanged
        SetEpactEff()
        GlobalVars.bModified = True
    End Sub
    Private Sub SetEpactEff()
        Dim Effcy As Double

        ' The lookup uses HP, enclosure index and speed. A negative result means no match and
        ' blanks the label; otherwise one decimal place is shown, so 91.73 displays as "91.7".
        Effcy = modMotorDetails.GetEpactEff(Utils.SafeCDbl(cmbHP.Text), cmbEnclosureType.SelectedIndex, Utils.SafeCDbl(cmbSpeed.Text), -1, 0)
        If (Effcy >= 0) Then
            lblEPACT.Text = Format(Effcy, "0.0")
        Else
            lblEPACT.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Any type not in the table falls back to the "One Speed" text.
    ''' </summary>
    Private Function ControlTypeToStr(ByVal iFanType As TowerFanControlType) As String
        If ControlTypeStrings.Contains(iFanType) Then
            ControlTypeToStr = ControlTypeStrings.Item(iFanType)
        Else
            ControlTypeToStr = ControlTypeStrings.Item(TowerFanControlType.ONE_SPEED)
        End If
    End Function
    ''' <summary>
    ''' Empty or unrecognised text maps to ONE_SPEED, so an unset combo is saved as 1.
    ''' </summary>
    Private Function ControlStrToType(ByVal sFanType As String) As TowerFanControlType
        If ControlTypeStrings.ContainsValue(sFanType) Then
            ControlStrToType = CType(ControlTypeStrings.ReverseLookup(sFanType), TowerFanControlType)
        Else
            ControlStrToType = TowerFanControlType.ONE_SPEED
        End If
    End Function
End Class
