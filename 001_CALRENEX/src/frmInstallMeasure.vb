' Shows install-verification data for each named measure in the working database and writes it
' back to InstallMeasure. LoadData fills the InstMeas cache and the cmbMeasures list together, so
' a combo index is also an InstMeas index. The selection handler copies the cached entry into the
' labels and check boxes, and the check box and text handlers copy user edits back into the cache
' and set bModified. SaveData upserts every cached entry; Back, Next, Home, Finish and Save call
' it before acting. DoFormDisplay and DoFormDisplayID let other code select a measure by position
' or by ID, and cmdMeasure_Click opens the selected measure's editor form.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Friend Class frmInstallMeasure
	Inherits System.Windows.Forms.Form

#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmInstallMeasure
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Returns one shared instance, building a new form when none exists or the last one was
	''' disposed; m_InitializingDefInstance is True only while that constructor runs. The setter
	''' replaces the instance outright.
	''' </summary>
	Public Shared Property DefInstance() As frmInstallMeasure
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmInstallMeasure()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmInstallMeasure)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region

	''' <summary>
	''' Cached values for one measure. isVerified and isPeakVerified are loaded as 0 or 1, while the
	''' check box handlers store the CheckState number, which is 1 when checked. UnitType 1 means
	''' therm savings; any other value is shown as kWh.
	''' </summary>
	Private Structure TypeInstallMeasure
		Dim ID As Integer
		Dim CalcMethodID As Integer
        Dim Incentive As Double
        Dim isVerified As Short
		Dim SavedKW As Double
		Dim SavedKWh As Double
		Dim SavedTherm As Double
		Dim UnitType As Integer
		Dim Verification As String
		Dim isPeakVerified As Short
		Dim PeakReduction As Double
	End Structure

	''' <summary>
	''' Filled by LoadData in the same order and with the same filter (non-blank Name) as
	''' cmbMeasures.Items, so cmbMeasures.SelectedIndex indexes it directly. It stays Nothing until
	''' the first LoadData finds a named measure.
	''' </summary>
	Private InstMeas() As TypeInstallMeasure

    ''' <summary>
    ''' Returns True only when, for every Measure row in ID order, the matching InstallMeasure row
    ''' has Verified equal to 1, and stops at the first that does not. An empty Measure table gives
    ''' True. Unlike LoadData, it does not skip measures with blank names.
    ''' </summary>
    Function isLoadVerified() As Boolean
        Dim rst As ADODB.Recordset
        Dim rstInstallMeasure As ADODB.Recordset
        Dim iMeasureID As Integer

        isLoadVerified = True
        rst = GlobalVars.WorkingDatabase.Execute("SELECT * FROM Measure ORDER BY ID")

        Do While rst.EOF = False
            iMeasureID = CInt(rst("ID").Value)

            rstInstallMeasure = GlobalVars.WorkingDatabase.Execute("SELECT * FROM InstallMeasure WHERE ID = " & CStr(iMeasureID))

            If SafeCLng(rstInstallMeasure("Verified")) <> 1 Then
                isLoadVerified = False
                Exit Do
            End If
            rstInstallMeasure.Close()
            rst.MoveNext()
        Loop
        ' After a full loop the last InstallMeasure recordset is already closed, and with no
        ' Measure rows it was never opened, so the closing calls run under Resume Next to ignore
        ' those errors.
        On Error Resume Next
        rst.Close()
        rstInstallMeasure.Close()
    End Function

	''' <summary>
	''' Rebuilds the cache and the combo list from Measure, with one entry per row whose trimmed
	''' Name is not blank. Savings and incentive come from Measure, the peak value from
	''' MeasureDemand or MeasureDemandReduction depending on application type, and the verification
	''' fields from InstallMeasure. With no InstallMeasure row, the entry is unverified with empty
	''' text. Selecting index 0 at the end fires cmbMeasures_SelectedIndexChanged, because the
	''' cleared list had index -1.
	''' </summary>
	Sub LoadData()
        Dim rst1 As ADODB.Recordset
        Dim rst2 As ADODB.Recordset
        Dim strTemp As String
        Dim iCounter As Short

        cmbMeasures.Items.Clear()

        iCounter = 0
        rst1 = GlobalVars.WorkingDatabase.Execute("SELECT * FROM Measure ORDER BY ID")
        Do While rst1.EOF = False
            strTemp = RTrim(rst1("Name").Value)

            If strTemp <> "" Then
                iCounter = iCounter + 1
                ' Grows the array by one and keeps earlier entries; iCounter - 1 is the new
                ' entry's index, the same position its name gets in cmbMeasures.
                ReDim Preserve InstMeas(iCounter - 1)
                InstMeas(iCounter - 1).ID = rst1("ID").Value
                InstMeas(iCounter - 1).CalcMethodID = rst1("CalcMethodID").Value
                InstMeas(iCounter - 1).SavedKW = rst1("SavedKW").Value
                InstMeas(iCounter - 1).SavedKWh = rst1("SavedKWh").Value
                InstMeas(iCounter - 1).SavedTherm = rst1("SavedTherm").Value
                InstMeas(iCounter - 1).Incentive = rst1("Incentive").Value
                InstMeas(iCounter - 1).UnitType = DatabaseFuncs.GetType_Renamed(InstMeas(iCounter - 1).ID)

                ' Outside JALNORIA_DR, a missing MeasureDemand row is created with zero values, so
                ' simply loading this form can insert rows. The row must exist before
                ' PeakReduction is read below. Open arguments 2, 2 are a dynamic cursor with
                ' pessimistic locking, which AddNew and Update need.
                If iApplicationType <> GlobalVars.ApplicationType.JALNORIA_DR Then
                    rst2 = New ADODB.Recordset
                    rst2.Open("SELECT * FROM MeasureDemand WHERE ID =" & InstMeas(iCounter - 1).ID, GlobalVars.WorkingDatabase, 2, 2)

                    If rst2.EOF Then
                        rst2.AddNew()
                        rst2("ID").Value = InstMeas(iCounter - 1).ID
                        rst2("PeakReduction").Value = 0
                        rst2("Incentive").Value = 0
                        rst2.Update()
                    End If

                    InstMeas(iCounter - 1).PeakReduction = rst2("PeakReduction").Value
                    rst2.Close()
                Else
                    ' For JALNORIA_DR, only measures with DRType > 0 get a peak value. For the
                    ' others PeakReduction stays at its existing value, 0 for a new entry.
                    rst2 = GlobalVars.WorkingDatabase.Execute("SELECT mdr.PeakReduction FROM MeasureDemandReduction mdr, Measure m " & _
                                                              "WHERE mdr.ID=m.ID AND m.DRType > 0 AND m.ID =" & InstMeas(iCounter - 1).ID)
                    If rst2.EOF = False Then
                        InstMeas(iCounter - 1).PeakReduction = rst2("PeakReduction").Value
                    End If
                    rst2.Close()
                End If

                ' Only the verification fields come from InstallMeasure. Its savings, incentive
                ' and unit columns are replaced by the Measure values on the next SaveData.
                rst2 = GlobalVars.WorkingDatabase.Execute("SELECT * FROM InstallMeasure WHERE ID = " & CStr(InstMeas(iCounter - 1).ID))
                If rst2.EOF = True Then
                    InstMeas(iCounter - 1).isVerified = 0
                    InstMeas(iCounter - 1).Verification = ""
                    InstMeas(iCounter - 1).isPeakVerified = 0
                Else
                    InstMeas(iCounter - 1).isVerified = CShort(rst2("Verified").Value)
                    ' Concatenating with an empty string turns a Null Verification into an empty
                    ' string, so the assignment does not fail.
                    InstMeas(iCounter - 1).Verification = "" & rst2("Verification").Value
                    InstMeas(iCounter - 1).isPeakVerified = CShort(rst2("PeakVerified").Value)
                End If

                ' From project year 2002 on, except for JALNORIA_DR, peak-verified is forced to 1
                ' whatever the database holds. SaveData then writes that 1 back.
                If iProjectYear >= 2002 And iApplicationType <> GlobalVars.ApplicationType.JALNORIA_DR Then
                    InstMeas(iCounter - 1).isPeakVerified = 1
                End If

                rst2.Close()

                cmbMeasures.Items.Add(strTemp)
            End If

            rst1.MoveNext()
        Loop
        rst1.Close()

        ' In hybrid mode Next is left as frmInstallMeasure_Load sets it; otherwise Next is usable
        ' only when at least one measure was listed.
        If GlobalVars.iEntryMode <> GlobalVars.DataEntryMode.MODE_BELRAVEL_HYBRID Then
            Me.SpcNavBar1.NextEnabled = (cmbMeasures.Items.Count > 0)
        End If

        If cmbMeasures.Items.Count > 0 Then
            cmbMeasures.SelectedIndex = 0
        End If

    End Sub

	''' <summary>
	''' Refreshes one cached entry, found by ID: savings and incentive from Measure, and the peak
	''' value from MeasureDemand or, for JALNORIA_DR, from MeasureDemandReduction. Verification
	''' fields and UnitType are left alone, a missing MeasureDemand row is not created, and a query
	''' that returns no row keeps the old values. LoadData() must already have filled InstMeas.
	''' </summary>
	Private Sub LoadData(ByVal iMeasureID As Integer)
        Dim rst2 As ADODB.Recordset
        Dim i As Short

		' Positions run from 1 to the array length, so i - 1 is the zero-based index.
		For i = 1 To InstMeas.GetLength(0)
			If InstMeas(i - 1).ID = iMeasureID Then
				rst2 = GlobalVars.WorkingDatabase.Execute("SELECT * FROM Measure WHERE ID=" & CStr(iMeasureID))

                If Not rst2.EOF Then
                    InstMeas(i - 1).SavedKW = rst2("SavedKW").Value
                    InstMeas(i - 1).SavedKWh = rst2("SavedKWh").Value
                    InstMeas(i - 1).SavedTherm = rst2("SavedTherm").Value
                    InstMeas(i - 1).Incentive = rst2("Incentive").Value
					End If
				rst2.Close()

                If iApplicationType <> GlobalVars.ApplicationType.JALNORIA_DR Then
                    rst2 = GlobalVars.WorkingDatabase.Execute("SELECT * FROM MeasureDemand WHERE ID =" & CStr(iMeasureID))
                    If Not rst2.EOF Then
                        InstMeas(i - 1).PeakReduction = rst2("PeakReduction").Value
					End If
                    rst2.Close()
                Else
                    rst2 = GlobalVars.WorkingDatabase.Execute("SELECT mdr.PeakReduction FROM MeasureDemandReduction mdr, Measure m " & _
                                                              "WHERE mdr.ID=m.ID AND m.DRType > 0 AND m.ID =" & CStr(iMeasureID))
                    If Not rst2.EOF Then
                        InstMeas(i - 1).PeakReduction = rst2("PeakReduction").Value
                    End If
                    rst2.Close()
                End If
                Exit For
            End If
        Next

    End Sub

	''' <summary>
	''' Writes every cached entry to InstallMeasure, adding a row when none exists for that ID and
	''' otherwise overwriting all the listed columns. It does nothing when no measure was ever
	''' cached.
	''' </summary>
	Sub SaveData()
		Dim i As Short
        Dim rst1 As ADODB.Recordset

		If InstMeas Is Nothing Then
			Exit Sub
		End If

		For i = 0 To SafeCInt(UBound(InstMeas))
			rst1 = New ADODB.Recordset
			rst1.Open("SELECT * FROM InstallMeasure WHERE ID = " & CStr(InstMeas(i).ID), GlobalVars.WorkingDatabase, 2, 2)

			If rst1.EOF Then
				rst1.AddNew()
				rst1("ID").Value = InstMeas(i).ID
			End If
			rst1("Incentive").Value = InstMeas(i).Incentive
			rst1("Verified").Value = InstMeas(i).isVerified
			rst1("Verification").Value = "" & InstMeas(i).Verification
			rst1("SavedKW").Value = InstMeas(i).SavedKW
			rst1("SavedKWh").Value = InstMeas(i).SavedKWh
			rst1("SavedTherm").Value = InstMeas(i).SavedTherm
			rst1("UnitType").Value = InstMeas(i).UnitType
			rst1("PeakVerified").Value = InstMeas(i).isPeakVerified
			rst1.Update()
			rst1.Close()
        Next

    End Sub

    ''' <summary>
    ''' Selects the measure at 1-based position iMeasure and refills the controls. When iMeasure is
    ''' past the end, nothing is selected; in hybrid mode the form then saves and returns to
    ''' frmInstallScope. In step mode the user is asked whether to stay, and No moves to the next
    ''' position, or acts like Next from the last one. Example: with 3 measures, iMeasure 3 selects
    ''' index 2, and a No then calls cmdNextPage_Click.
    ''' </summary>
    Public Sub DoFormDisplay(ByRef iMeasure As Short)

        If Me.cmbMeasures.Items.Count <= 0 Then
            Exit Sub
        End If

        If Me.cmbMeasures.Items.Count >= iMeasure Then
            cmbMeasures.SelectedIndex = iMeasure - 1
            ' The handler is called directly because assigning the index that is already selected
            ' raises no SelectedIndexChanged, yet the controls must still be refreshed.
            cmbMeasures_SelectedIndexChanged(Me, New System.EventArgs())
            Me.Refresh()
        Else
            If iEntryMode = GlobalVars.DataEntryMode.MODE_BELRAVEL_HYBRID Then
                SaveData()
                Utils.SavePosition(Me)
                FormStack.GotoPrevPage(Me)

                frmInstallScope.DefInstance.ReturnFromForm("frmInstallMeasure")
            End If
        End If

        If iEntryMode = GlobalVars.DataEntryMode.MODE_STEP Then
            Dim AnswerFromMainDialog As Short
            ' Ask if the user wants to continue the measure data entry
            AnswerFromMainDialog = MsgBox("Would you like to continue working on this measure?", MsgBoxStyle.YesNo, "CALRENEX")

            If AnswerFromMainDialog = VB.MsgBoxResult.No Then
                If iMeasure < Me.cmbMeasures.Items.Count Then
                    ' The parentheses pass a copy of the sum to the ByRef parameter.
                    DoFormDisplay((iMeasure + 1))
                Else
                    ' simulate clicking "Next Page"
                    cmdNextPage_Click(Me, New System.EventArgs())
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the cached entry for iMeasureID, then shows it by position. Hybrid mode passes the
    ''' following position, so the next measure is shown; from the last measure that position is
    ''' past the end, and DoFormDisplay saves and returns. Example: with IDs 5, 8 and 9 listed, ID 8
    ''' is position 2, so hybrid mode shows position 3 (ID 9) and other modes show position 2. An ID
    ''' that is not cached changes nothing.
    ''' </summary>
    Public Sub DoFormDisplayID(ByRef iMeasureID As Short)
        Dim i As Short

        LoadData(CInt(iMeasureID))

        For i = 1 To InstMeas.GetLength(0)
            If InstMeas(i - 1).ID = iMeasureID Then
                If iEntryMode = GlobalVars.DataEntryMode.MODE_BELRAVEL_HYBRID Then
                    DoFormDisplay((i + 1))
                Else
                    DoFormDisplay(i)
                End If
                Exit For
            End If
        Next

    End Sub
    ''' <summary>
    ''' Stores the state only when it differs from the cache, so updates from
    ''' cmbMeasures_SelectedIndexChanged that match the cache leave bModified alone. When the
    ''' selection handler unchecks the box for a UnitType 1 measure, this clears a cached 1 to 0 and
    ''' sets bModified.
    ''' </summary>
    Private Sub chkPeakVerified_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkPeakVerified.CheckStateChanged

        If InstMeas(Me.cmbMeasures.SelectedIndex).isPeakVerified = IIf((Me.chkPeakVerified.CheckState = System.Windows.Forms.CheckState.Checked), 1, 0) Then
            Exit Sub
        End If

        InstMeas(Me.cmbMeasures.SelectedIndex).isPeakVerified = Me.chkPeakVerified.CheckState
        bModified = True

    End Sub

    ''' <summary>
    ''' Same pattern as chkPeakVerified_CheckStateChanged: only a real change reaches the cache and
    ''' sets bModified.
    ''' </summary>
    Private Sub chkVerified_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkVerified.CheckStateChanged

        If InstMeas(Me.cmbMeasures.SelectedIndex).isVerified = IIf((Me.chkVerified.CheckState = System.Windows.Forms.CheckState.Checked), 1, 0) Then
            Exit Sub
        End If

        InstMeas(Me.cmbMeasures.SelectedIndex).isVerified = Me.chkVerified.CheckState
        bModified = True

    End Sub

    ''' <summary>
    ''' Copies the selected cache entry into the controls. UnitType 1 shows therm savings and
    ''' disables peak verification; other units show kWh. Savings are shown with thousands grouping
    ''' and no decimals, and the peak value with three decimals, so 12345.6 shows as 12,346 and 1.5
    ''' as 1.500. Setting the check boxes here raises their CheckStateChanged handlers. In step
    ''' mode, unless frmInstallScope is submitting, the form is shown and ProcessStepByStep runs for
    ''' it.
    ''' </summary>
    Private Sub cmbMeasures_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbMeasures.SelectedIndexChanged

        Dim strSavings As Object

        If InstMeas(Me.cmbMeasures.SelectedIndex).UnitType = 1 Then
            Me.lblSavingsType.Text = "Measure Energy Savings (Therms)"
            strSavings = VB6.Format(InstMeas(Me.cmbMeasures.SelectedIndex).SavedTherm, "###,###,##0")
            Me.chkPeakVerified.Enabled = False
            Me.chkPeakVerified.CheckState = System.Windows.Forms.CheckState.Unchecked
        Else
            Me.lblSavingsType.Text = "Measure Energy Savings (KWh)"
            strSavings = VB6.Format(InstMeas(Me.cmbMeasures.SelectedIndex).SavedKWh, "###,###,##0")
            Me.chkPeakVerified.Enabled = True
            Me.chkPeakVerified.CheckState = IIf(InstMeas(Me.cmbMeasures.SelectedIndex).isPeakVerified <> 0, 1, 0)
        End If

        Me.lblPeakSavings.Text = VB6.Format(InstMeas(Me.cmbMeasures.SelectedIndex).PeakReduction, "###,###,##0.000")
        Me.lblSavings.Text = strSavings

        ' A calculated-savings measure is always forced to verified (1) and the user cannot
        ' uncheck it. The value is written back so SaveData stores it.
        If InstMeas(Me.cmbMeasures.SelectedIndex).CalcMethodID = GlobalVars.CalcMethod.METHOD_CALC_SAVINGS Then
            Me.chkVerified.Enabled = False
            Me.chkVerified.CheckState = System.Windows.Forms.CheckState.Checked
            InstMeas(Me.cmbMeasures.SelectedIndex).isVerified = Me.chkVerified.CheckState
        Else
            Me.chkVerified.Enabled = True
            Me.chkVerified.CheckState = IIf(InstMeas(Me.cmbMeasures.SelectedIndex).isVerified <> 0, 1, 0)
        End If

        Me.txtVerification.Text = InstMeas(Me.cmbMeasures.SelectedIndex).Verification

        If iEntryMode = GlobalVars.DataEntryMode.MODE_STEP And frmInstallScope.DefInstance.isSubmitting = False Then
            If Me.Visible = False Then
                Me.Show()
            End If
            ProcessStepByStep(Me)
        End If

    End Sub

    ''' <summary>
    ''' The Back button saves the edits instead of discarding them, then leaves the same way Next
    ''' does.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
        SaveData()
        SavePosition(Me)
        FormStack.GotoPrevPage(Me)
        frmInstallScope.DefInstance.ReturnFromForm("frmInstallMeasure")
    End Sub

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
        Call HandleHelpButton(Me)
    End Sub

    ''' <summary>
    ''' Saves the cache and the window position before jumping to the main page.
    ''' </summary>
    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
        Call SaveData()
        Call SavePosition(Me)
        Call FormStack.GotoMainPage(Me)
    End Sub

    ''' <summary>
    ''' Opens the editor for the selected measure. A non-general calculation method gets its form
    ''' from FormStack.getMeasureForm; general measures of the five listed types use
    ''' frmMarketTransformation, and all other general measures use frmGeneral1. The cache is saved
    ''' first. The first Project row supplies the project and sponsor IDs, and the measure row
    ''' supplies the site ID. BeginMeasure runs before the editor is shown, and this form is pushed
    ''' and hidden so the editor can return to it.
    ''' </summary>
    Private Sub cmdMeasure_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMeasure.Click
        Dim frm As System.Windows.Forms.Form
        Dim rst As ADODB.Recordset
        Dim CalcMethod As GlobalVars.CalcMethod
        Dim MeasureType As GlobalVars.MeasureType
        Dim SiteID As Short
        Dim SponsorID As Short
        Dim ProjectID As Short

        ' SelectedIndex is -1 when the list is empty or nothing is chosen.
        If Me.cmbMeasures.SelectedIndex < 0 Then
            MsgBox("Please select a measure to edit", MsgBoxStyle.OkOnly, "CALRENEX")
        Else
            SaveData()
            SavePosition(Me)
            frm = Nothing

            MeasureType = DatabaseFuncs.LookupMeasureType(CShort(SafeCInt(InstMeas(Me.cmbMeasures.SelectedIndex).ID)))
            CalcMethod = DatabaseFuncs.LookupMeasureCalcMethod(CShort(SafeCInt(InstMeas(Me.cmbMeasures.SelectedIndex).ID)))

            If CalcMethod <> GlobalVars.CalcMethod.METHOD_GENERAL Then
                frm = FormStack.getMeasureForm(MeasureType, CalcMethod)
            ElseIf MeasureType = GlobalVars.MeasureType.TYPE_COMMERCIAL_LAUNDRY Or _
                   MeasureType = GlobalVars.MeasureType.TYPE_HIGH_EFF_POOL_HEATER Or _
                   MeasureType = GlobalVars.MeasureType.TYPE_ECM_CONDENSOR_FAN Or _
                   MeasureType = GlobalVars.MeasureType.TYPE_INT_BALLAST_CMH_LAMP Or _
                   MeasureType = GlobalVars.MeasureType.TYPE_RETRO_T5_LIGHTING Then
                frm = frmMarketTransformation.DefInstance
            Else
                frm = frmGeneral1.DefInstance
            End If

            If Not frm Is Nothing Then
                rst = GlobalVars.WorkingDatabase.Execute("SELECT * FROM Project")
                ProjectID = SafeCInt(rst("ID"))
                SponsorID = SafeCInt(rst("SponsorID"))
                rst.Close()
                rst = Nothing

                rst = GlobalVars.WorkingDatabase.Execute("SELECT SiteID FROM Measure WHERE ID = " & _
                    CStr(InstMeas(Me.cmbMeasures.SelectedIndex).ID))
                SiteID = SafeCInt(rst("SiteID"))
                rst.Close()
                rst = Nothing

                Call FormStack.BeginMeasure(CShort(SafeCInt(InstMeas(Me.cmbMeasures.SelectedIndex).ID)))

                frm.Show()
                PushForm(Me)
                Me.Visible = False
                CallDoFormDisplay(ProjectID, SponsorID, SiteID, CShort(SafeCInt(InstMeas(Me.cmbMeasures.SelectedIndex).ID)), frm)
            End If
        End If

    End Sub

    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked
        SaveData()
        SavePosition(Me)
        FormStack.GotoPrevPage(Me)
        frmInstallScope.DefInstance.ReturnFromForm("frmInstallMeasure")
    End Sub

	''' <summary>
	''' The Finish button. In hybrid mode it opens the selected measure's editor after saving;
	''' otherwise it leaves the same way Next does.
	''' </summary>
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
		SaveData()
        SavePosition(Me)

        If GlobalVars.iEntryMode = GlobalVars.DataEntryMode.MODE_BELRAVEL_HYBRID Then
            cmdMeasure_Click(cmdMeasure, New System.EventArgs())
        Else
            FormStack.GotoPrevPage(Me)
            frmInstallScope.DefInstance.ReturnFromForm("frmInstallMeasure")
        End If

    End Sub

    ''' <summary>
    ''' SaveData runs first, so the cached edits are in the working database before
    ''' CopyFromWorkingDB is called.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
        Call SaveData()
        CopyFromWorkingDB()
    End Sub

    ''' <summary>
    ''' Restores the saved position each time the form is activated; Form_Deactivate stores it.
    ''' </summary>
    Private Sub frmInstallMeasure_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        Utils.PositionForm(Me)
    End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        Utils.SavePosition(Me)
    End Sub

    ''' <summary>
    ''' The peak row is set up before LoadData, which preselects the first measure and fills the
    ''' controls. Hybrid mode then enables Finish instead of Next, because LoadData does not touch
    ''' Next in that mode.
    ''' </summary>
    Private Sub frmInstallMeasure_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call SetFormColors(Me)
        Utils.SetFormHeader(Me, "Measure Summary Information")
        Call SetToolTips(Me)

        ' The peak row shows only for project year 2001 or for JALNORIA_DR, with a different
        ' caption for each. Otherwise it is hidden.
        If iProjectYear = 2001 Then
            Me.Label3.Visible = True
            Me.Label3.Text = "Peak Reduction Incentive"
            Me.lblPeakSavings.Visible = True
            Me.chkPeakVerified.Visible = True
        ElseIf iApplicationType = GlobalVars.ApplicationType.JALNORIA_DR Then
            Me.Label3.Visible = True
            Me.Label3.Text = "Dispatchable Demand Reduction (kW)"
            Me.lblPeakSavings.Visible = True
            Me.chkPeakVerified.Visible = True
        Else
            Me.Label3.Visible = False
            Me.lblPeakSavings.Visible = False
            Me.chkPeakVerified.Visible = False
        End If

        Utils.PositionForm(Me)
        LoadData()

        If iEntryMode = GlobalVars.DataEntryMode.MODE_BELRAVEL_HYBRID Then
            SpcNavBar1.NextEnabled = False
            SpcNavBar1.FinishEnabled = True
        End If

    End Sub

    ''' <summary>
    ''' Catches the window's system Close command, sent by the title-bar button, the system menu or
    ''' Alt+F4. Windows reserves the low four bits of wParam, so they are masked off. When
    ''' HandleQueryUnload returns False the message is dropped and the form stays open; every other
    ''' message goes to the base handler.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Const WM_SYSCOMMAND As Integer = &H112
        Const SC_CLOSE As Integer = &HF060

        If m.Msg = WM_SYSCOMMAND AndAlso _
       (m.WParam.ToInt32 And &HFFF0) = SC_CLOSE Then
            If Not HandleQueryUnload(Me) Then
                Return
            End If
        End If

        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' Parses the savings label back into the cached field for the current unit: therms for
    ''' UnitType 1, kWh otherwise. With comma grouping, CDbl reads text such as 12,346 as 12346.
    ''' </summary>
    Private Sub lblSavings_Change()

        If InstMeas(Me.cmbMeasures.SelectedIndex).UnitType = 1 Then
            InstMeas(Me.cmbMeasures.SelectedIndex).SavedTherm = CDbl(Me.lblSavings.Text)
        Else
            InstMeas(Me.cmbMeasures.SelectedIndex).SavedKWh = CDbl(Me.lblSavings.Text)
        End If

    End Sub
    ''' <summary>
    ''' Compares before storing, so filling the box from the cache in
    ''' cmbMeasures_SelectedIndexChanged does not set bModified; only text that differs from the
    ''' cache is kept.
    ''' </summary>
    Private Sub txtVerification_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtVerification.TextChanged

        If (InstMeas(Me.cmbMeasures.SelectedIndex).Verification = Me.txtVerification.Text) Then
            Exit Sub
        End If

        InstMeas(Me.cmbMeasures.SelectedIndex).Verification = Me.txtVerification.Text
        bModified = True

    End Sub

End Class
