' Shows and edits the second data-entry page for one site: up to three energy-use rows (supplier,
' usage, peak kW, therms) and up to four meter rows (interval choice, rate schedule, meter number,
' account number), stored in the SiteEnergyUse and Meter tables of WorkingDatabase. DoFormDisplay
' must run first: it stores the IDs and site number, lays out the fields for the default utility,
' then fills the boxes through LoadSiteData. Back, Home, Finish and Save each write the boxes back
' through SaveSiteData before acting, and Back and Finish then reopen frmSiteData1 for a site
' number. Edits only raise the shared bModified flag; nothing reaches the tables until one of
' those buttons fires.
Option Strict Off
Option Explicit On

Imports ADODB
Imports VB = Microsoft.VisualBasic
Friend Class frmSiteData2
	Inherits System.Windows.Forms.Form
	
#Region "Upgrade Support "
	''' <summary>
	''' Single shared instance, created on first read of DefInstance and created again once the held
	''' form has been disposed.
	''' </summary>
	Private Shared m_vb6FormDefInstance As frmSiteData2
	''' <summary>
	''' True only while DefInstance is running the constructor for a new instance.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmSiteData2
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmSiteData2()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmSiteData2)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
	
    Private iProjID As Short ' local copy
    Private iSponID As Short ' local copy
    Private iCustID As Short ' local copy
    ''' <summary>
    ''' Key used in every SiteEnergyUse and Meter query and save on this page.
    ''' </summary>
    Private iSiteID As Short ' local copy
    ''' <summary>
    ''' One-based site number, shown in the header and passed back to frmSiteData1 when leaving.
    ''' </summary>
    Private iCurSiteNum As Short ' the current site number
	
    Private Sub cboEnergySupplierOut_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboEnergySupplierOut.SelectedIndexChanged
        Dim index As Short = cboEnergySupplierOut.GetIndex(eventSender)
        bModified = True
    End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked
		
		' Saving happens before navigating, so Back keeps the edits even though it skips the
		' required-field check that Finish makes.
		Call SaveSiteData()
		
		Call SavePosition(Me, False)
		
		Call GotoPrevPage(Me)
		' Reopens the first page for the same site, not the next one.
		Call frmSiteData1.DefInstance.DoFormDisplay(iCurSiteNum)
		
	End Sub
	
	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
		
		Call HandleHelpButton(Me, "")
		
	End Sub
	
	Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
		
		Call SaveSiteData()
		
		Call SavePosition(Me, False)
		
		Call GotoMainPage(Me)
		
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked
		
		' Failing the required-field check keeps the user here with nothing saved.
		If CheckRequired(Me) = False Then
			Exit Sub
		End If
		
		Call SaveSiteData()
		
		Call SavePosition(Me, False)
		
		Call GotoPrevPage(Me)
		
		' In BELRAVEL hybrid mode, Finish moves on to the next site's first page; otherwise it returns
		' to the same site.
		If iEntryMode = DataEntryMode.MODE_BELRAVEL_HYBRID Then
			Call frmSiteData1.DefInstance.DoFormDisplay(iCurSiteNum + 1)
		Else
			Call frmSiteData1.DefInstance.DoFormDisplay(iCurSiteNum)
		End If
		
		' Cleared after the page switch, so the first page is no longer in express flow once
		' Finish completes.
		frmSiteData1.DefInstance.bDoingExpress = False
		
	End Sub
	
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked
		
		Call SaveSiteData()
		' Only runs after SaveSiteData has written the current boxes into the working database.
		Call CopyFromWorkingDB(Nothing)
		' Reloading shows what was actually stored: a row with text in Supplier but an empty Usage
		' box comes back showing 0 for Usage.
		Call LoadSiteData()
		
	End Sub
	
    Public Sub DoFormDisplay(ByRef iPrID As Short, ByRef iSpID As Short, ByRef iCuID As Short, ByRef iSiID As Short, ByRef iSiteNum As Short, ByRef iNumSites As Short)
        ' Next is never offered from this page; only Back, Home, Finish, Save and Help are wired.
        SpcNavBar1.NextEnabled = False
        ' Stays True while the boxes are cleared and filled below, so the TextChanged events fired
        ' by loading happen inside that window.
        bModifiedInit = True
        iProjID = iPrID
        iSponID = iSpID
        iCustID = iCuID
        iSiteID = iSiID
        iCurSiteNum = iSiteNum
		
        ' For example site 2 of 5 gives the subtitle "Site 2 of 5".
        Call SetFormHeader(Me, "Site Meter Summary", "Site " & CStr(iSiteNum) & " of " & CStr(iNumSites))

        ' Must come before LoadSiteData, since it decides which meter columns are visible.
        Call SetupInputfields()

        Call LoadSiteData()

        bModifiedInit = False

        Me.Visible = True
        Me.Refresh()

        ' In step mode, answering No runs the same path as Finish, including the required-field
        ' check.
        If iEntryMode = DataEntryMode.MODE_STEP Then
            Call ProcessStepByStep(Me)
            If MsgBox("Would you like to continue working on this meter data?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "CALRENEX") = MsgBoxResult.No Then
                Call cmdOK_Click(Me, New System.EventArgs())
            End If
        End If


    End Sub
	
	Private Sub SetupInputfields()

        ' Groups the width and visibility changes so the layout is applied once at EndInit.
        CType(ScaleLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        ' PGE shows the interval-meter choice and narrows the distribution-company boxes from 216
        ' to 160 to make room.
        If iDefaultUtility = Utility.PGE Then
            _lblEnergySupplier_1.Width = 160
            txtDistCo_0.Width = 160
            txtDistCo_1.Width = 160
            txtDistCo_2.Width = 160
            txtDistCo_3.Width = 160
            colInterval.Visible = True
            For i As Short = 0 To 3
                cboEnergySupplierOut(i).Visible = True
            Next i
            lblAcctNumber.Text = "Service Agreement ID"
        Else
            colInterval.Visible = False
            For i As Short = 0 To 3
                cboEnergySupplierOut(i).Visible = False
            Next i
            _lblEnergySupplier_1.Width = 216
            txtDistCo_0.Width = 216
            txtDistCo_1.Width = 216
            txtDistCo_2.Width = 216
            txtDistCo_3.Width = 216
            lblAcctNumber.Text = "Account Number"
        End If

        CType(ScaleLayout1, System.ComponentModel.ISupportInitialize).EndInit()
	End Sub
	
	Private Sub LoadSiteData()
		Dim rs As Recordset
        Dim i As Short
		
        ' Every distribution-company box shows the name of the default utility; the Meter table
        ' stores only its ID.
        Dim strUtility = UtilityIDToName(iDefaultUtility)
		
        'Clear fields
        For i = 0 To 2
            ' Boxes are cleared first so a slot with no stored row stays empty instead of keeping
            ' a previous site's values.
            txtEnergySupplier(i).Text = ""
            txtElectUsage(i).Text = ""
            txtPeakkW(i).Text = ""
            txtTherms(i).Text = ""
        Next
        For i = 0 To 3
            cboEnergySupplierOut(i).SelectedIndex = -1
            txtRateSched(i).Text = ""
            txtMeterNumber(i).Text = ""
            txtAcctNumber(i).Text = ""
        Next
        txtDistCo_0.Text = strUtility
        txtDistCo_1.Text = strUtility
        txtDistCo_2.Text = strUtility
        txtDistCo_3.Text = strUtility

        'Get From SiteEnergyUse
		rs = WorkingDatabase.Execute("SELECT * FROM SiteEnergyUse WHERE SiteID=" & iSiteID)
		Do While Not rs.EOF
			' start at index 0
            i = rs.Fields("ID").Value - 1
            ' Trim removes the trailing space that SaveSiteData appends, so a load and save round
            ' trip leaves the text unchanged.
            txtEnergySupplier(i).Text = Trim(rs.Fields("Supplier").Value)
            txtElectUsage(i).Text = Trim(rs.Fields("Usage").Value)
            txtPeakkW(i).Text = Trim(rs.Fields("Peak").Value)
            txtTherms(i).Text = Trim(rs.Fields("Therms").Value)
			rs.MoveNext()
		Loop 
		rs.Close()

        'Get From Meter
		rs = WorkingDatabase.Execute("SELECT * FROM Meter WHERE SiteID=" & iSiteID)
		Do While Not rs.EOF
			' start at index 0
			i = rs.Fields("ID").Value - 1
            ' A meter row is shown only when at least one of its three text columns holds more
            ' than spaces; otherwise the slot stays blank with no interval choice.
            If Len(Trim(rs.Fields("RateSchedule").Value)) > 0 Or Len(Trim(rs.Fields("UtilityMeterNum").Value)) > 0 Or Len(Trim(rs.Fields("UtilityAcctNum").Value)) > 0 Then
                ' The stored IntervalMeter value is used directly as the list position, matching
                ' how SaveSiteData writes SelectedIndex.
                cboEnergySupplierOut(i).SelectedIndex = SafeCInt(rs.Fields("IntervalMeter"))
                txtRateSched(i).Text = Trim(rs.Fields("RateSchedule").Value)
                txtMeterNumber(i).Text = Trim(rs.Fields("UtilityMeterNum").Value)
                txtAcctNumber(i).Text = Trim(rs.Fields("UtilityAcctNum").Value)
            End If
            rs.MoveNext()
		Loop 
        rs.Close()
		
	End Sub
	
	Private Sub SaveSiteData()
        Dim rs As New ADODB.Recordset
        Dim i As Short

        For i = 0 To 2
            ' Each slot maps to at most one row keyed by ID (slot index plus one) and SiteID,
            ' opened with a dynamic, pessimistically locked cursor so it can be deleted, added or
            ' updated in place.
            rs.Open("SELECT * FROM SiteEnergyUse WHERE ID=" & CStr(i + 1) & " AND SiteID=" & CStr(iSiteID), WorkingDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
            'Delete row if empty
            If Len(Trim(txtEnergySupplier(i).Text)) = 0 And Len(Trim(txtElectUsage(i).Text)) = 0 And Len(Trim(txtPeakkW(i).Text)) = 0 And Len(Trim(txtTherms(i).Text)) = 0 Then
                If Not rs.EOF Then
                    rs.Delete()
                End If
            Else
                'Else copy data into row (but first add row if it is empty)
                If rs.EOF Then
                    ' Only a newly added row starts Usage, Peak and Therms at 0. On an existing
                    ' row, a blank box stores 0, as on a new row.
                    rs.AddNew()
                    rs.Fields("Usage").Value = 0
                    rs.Fields("Peak").Value = 0
                    rs.Fields("Therms").Value = 0
                End If
                ' Key columns are written on both new and existing rows; on an existing row they
                ' already hold these values.
                rs.Fields("ID").Value = i + 1
                rs.Fields("SiteID").Value = iSiteID
                ' A space is appended to each stored text; LoadSiteData trims it back off.
                rs.Fields("Supplier").Value = txtEnergySupplier(i).Text & " "
                ' Non-blank text goes through SafeCDbl; blank text stores 0.
                If Len(Trim(txtElectUsage(i).Text)) > 0 Then
                    rs.Fields("Usage").Value = SafeCDbl(txtElectUsage(i).Text)
                Else
                    rs.Fields("Usage").Value = 0
                End If
                If Len(Trim(txtPeakkW(i).Text)) > 0 Then
                    rs.Fields("Peak").Value = SafeCDbl(txtPeakkW(i).Text)
                Else
                    rs.Fields("Peak").Value = 0
                End If
                If Len(Trim(txtTherms(i).Text)) > 0 Then
                    rs.Fields("Therms").Value = SafeCDbl(txtTherms(i).Text)
                Else
                    rs.Fields("Therms").Value = 0
                End If
                rs.Update()
            End If
            rs.Close()
        Next

        ' Meter slots run 0 to 3, one more than the energy-use slots.
        For i = 0 To 3
            rs.Open("SELECT * FROM Meter WHERE ID=" & CStr(i + 1) & " AND SiteID=" & CStr(iSiteID), WorkingDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
            'Delete row if empty
            If Len(Trim(txtRateSched(i).Text)) = 0 And Len(Trim(txtMeterNumber(i).Text)) = 0 And Len(Trim(txtAcctNumber(i).Text)) = 0 Then
                If Not rs.EOF Then
                    rs.Delete()
                End If
            Else
                'Else copy data into row (but first add row if it is empty)
                If rs.EOF Then
                    rs.AddNew()
                End If
                rs.Fields("ID").Value = i + 1
                rs.Fields("SiteID").Value = iSiteID
                ' Each saved meter row is tagged with the current default utility, whatever it was
                ' tagged with before.
                rs.Fields("UtilityID").Value = iDefaultUtility
                ' An unselected list stores -1.
                rs.Fields("IntervalMeter").Value = cboEnergySupplierOut(i).SelectedIndex
                rs.Fields("RateSchedule").Value = txtRateSched(i).Text & " "
                rs.Fields("UtilityMeterNum").Value = txtMeterNumber(i).Text & " "
                rs.Fields("UtilityAcctNum").Value = txtAcctNumber(i).Text & " "
                rs.Update()
            End If
            rs.Close()
        Next

        ' Runs after both tables are written, so the missing-data flag for this site matches the
        ' fields as just saved.
        If GetMissingFields(Me) <> "" Then
            Call SetMissingData(Me.Name, iSiteID, FormType.FORM_SITE, True)
        Else
            Call SetMissingData(Me.Name, iSiteID, FormType.FORM_SITE, False)
        End If

	End Sub
	
    Private Sub LoadSupplierBox(ByRef cmb As System.Windows.Forms.ComboBox)
		Dim rs As Recordset
		
		' Clearing first lets the box be refilled without duplicating entries.
		cmb.Items.Clear()
		
		' Add a blank at the top
        cmb.Items.Add("")
		
		rs = WorkingDatabase.Execute("SELECT Name FROM Utility ORDER BY ID")
		Do While Not rs.EOF
			cmb.Items.Add(rs.Fields("Name").Value)
			rs.MoveNext()
		Loop 
		
	End Sub

    Private Sub frmSiteData2_Activated(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated

        Call PositionForm(Me, False)

    End Sub
    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        ' Storing the position on every deactivation lets PositionForm restore it the next time
        ' the form is activated.
        Call SavePosition(Me, False)
    End Sub
	
	Private Sub frmSiteData2_Load(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		Call SetFormColors(Me)
		Call PositionForm(Me, False)
		Call SetToolTips(Me)
		
	End Sub
	
	Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
		
		' Windows uses the low four bits of the system-command code internally, so they are masked
		' off before comparing with SC_CLOSE.
		If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32() And &HFFF0) = SC_CLOSE Then
			' Returning without calling the base handler drops the close command, so the window
			' stays open.
			If HandleQueryUnload(Me) = False Then
				Exit Sub
			End If
		End If
		MyBase.WndProc(m)
		
	End Sub
	
	Private Sub txtAcctNumber_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAcctNumber.TextChanged
        Dim index As Short = txtAcctNumber.GetIndex(eventSender)
        bModified = True
    End Sub
	
	Private Sub txtElectUsage_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtElectUsage.TextChanged
        Dim index As Short = txtElectUsage.GetIndex(eventSender)
		bModified = True
	End Sub
	
	Private Sub txtElectUsage_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtElectUsage.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Dim index As Short = txtElectUsage.GetIndex(eventSender)
		' TBDoubleOnly checks the key against the current text; a KeyAscii of 0 afterwards means
		' the key is rejected.
		Call TBDoubleOnly(txtElectUsage(index).Text, KeyAscii)
        ' Marking the event handled stops the rejected character from reaching the box.
        If KeyAscii = 0 Then eventArgs.Handled = True

	End Sub
	
	Private Sub txtEnergySupplier_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEnergySupplier.TextChanged
        Dim index As Short = txtEnergySupplier.GetIndex(eventSender)
		bModified = True
	End Sub
	
	Private Sub txtMeterNumber_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtMeterNumber.TextChanged
        Dim index As Short = txtMeterNumber.GetIndex(eventSender)
        bModified = True
    End Sub
	
	Private Sub txtPeakkW_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPeakkW.TextChanged
        Dim index As Short = txtPeakkW.GetIndex(eventSender)
		bModified = True
	End Sub
	
	Private Sub txtPeakkW_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtPeakkW.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Dim index As Short = txtPeakkW.GetIndex(eventSender)
		Call TBDoubleOnly(txtPeakkW(index).Text, KeyAscii)
        ' Same rejection rule as the usage boxes: a zeroed key is not typed into the peak box.
        If KeyAscii = 0 Then eventArgs.Handled = True
	End Sub
	
	Private Sub txtRateSched_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRateSched.TextChanged
        Dim index As Short = txtRateSched.GetIndex(eventSender)
		bModified = True
	End Sub
	
	Private Sub txtTherms_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTherms.TextChanged
        Dim index As Short = txtTherms.GetIndex(eventSender)
		bModified = True
	End Sub
	
	Private Sub txtTherms_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTherms.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Dim index As Short = txtTherms.GetIndex(eventSender)
		Call TBDoubleOnly(txtTherms(index).Text, KeyAscii)
        ' Same rejection rule applied to the therms boxes.
        If KeyAscii = 0 Then eventArgs.Handled = True
	End Sub
	
End Class
