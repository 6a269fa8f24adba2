Option Strict Off
Option Explicit On

Imports ADODB

Partial Friend Class frmMotorDetails
	Inherits System.Windows.Forms.Form

	Private Sub txtPhaseb_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtPhaseb.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' The extra parentheses pass a copy of the text, so the helper cannot write back to the
		' box; a KeyAscii of 0 marks the key as rejected.
		TBDoubleOnly((txtPhaseb.Text), KeyAscii)
		If KeyAscii = 0 Then
			' Marking the event handled stops the rejected character from reaching the text box.
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub txtPhasebc_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPhasebc.TextChanged
		' If user enters data, then motor is unrewound assume balanced voltages

		bModified = True
		' An empty box stores 0, which the load calculation receives like any other reading.
		If txtPhasebc.Text <> vbNullString Then
			MeasureDef.fVoltsBC = SafeCDbl(txtPhasebc.Text)
		Else
			MeasureDef.fVoltsBC = 0
		End If

		If Not bLoading Then
			CalExistMotorLoad()
		End If
	End Sub

	Private Sub txtPhasebc_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtPhasebc.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		TBDoubleOnly((txtPhasebc.Text), KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub txtPhasec_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPhasec.TextChanged
		bModified = True
		If txtPhasec.Text <> vbNullString Then
			MeasureDef.fAmpsC = SafeCDbl(txtPhasec.Text)
		Else
			MeasureDef.fAmpsC = 0
		End If
		If Not bLoading Then
			CalExistMotorLoad()
		End If
	End Sub

	Private Sub txtPhasec_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtPhasec.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		TBDoubleOnly((txtPhasec.Text), KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub txtPhaseca_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPhaseca.TextChanged
		' If user enters data, then motor is unrewound assume balanced voltages

		bModified = True
		If txtPhaseca.Text <> vbNullString Then
			MeasureDef.fVoltsCA = SafeCDbl(txtPhaseca.Text)
		Else
			MeasureDef.fVoltsCA = 0
		End If

		If Not bLoading Then
			CalExistMotorLoad()
		End If
	End Sub

	Private Sub txtPhaseca_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtPhaseca.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		TBDoubleOnly((txtPhaseca.Text), KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub txtPwFactor_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPwFactor.TextChanged
		bModified = True
		If txtPwFactor.Text <> vbNullString Then
			MotorDef.fFLPwFactor = SafeCDbl((txtPwFactor.Text))
		Else
			MotorDef.fFLPwFactor = 0
		End If
		If Not bLoading Then
			CalExistMotorLoad()
		End If
	End Sub

	Private Sub txtPwFactor_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtPwFactor.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		TBDoubleOnly((txtPwFactor.Text), KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub txtSerFactor_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSerFactor.TextChanged
		bModified = True
		If txtSerFactor.Text <> vbNullString Then
			MotorDef.fSerfactor = SafeCDbl(txtSerFactor.Text)
		Else
			MotorDef.fSerfactor = 0
		End If
		If Not bLoading Then
			CalExistMotorLoad()
		End If
	End Sub

	Private Sub txtSerFactor_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtSerFactor.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		TBDoubleOnly((txtSerFactor.Text), KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub txtSerial_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSerial.TextChanged
		bModified = True
		MotorDef.strSerialNum = NonEmptyString((txtSerial.Text))
	End Sub

	Private Sub txtTime_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTime.TextChanged
		bModified = True
		MeasureDef.strTime = NonEmptyString((txtTime.Text))
	End Sub

	Public Sub LoadData()
		'This form should only load motor data that has been added to the database once to
		'insure that we correctly store new motor efficiencies.	 If the information
		'is in the database we should load it here.
		bLoading = True
		'Change to add check for NEW_INSTALL/Actual Motor
		' If New Install then don't fill text box so users will be forced to enter
		' existing load when use has the click on view data entry form
		iInstallType = LookupMeasureInstallType(iCurMeasureID)
		' The editable BHP box appears only for a proposed motor on a new or increased-load
		' install; otherwise the computed BHP is shown in the label.
		If (iInstallType = InstallType.NEW_INSTALL Or iInstallType = InstallType.RETROFIT_INCREASED_LOAD) AndAlso iCurDetailID <> iExistingDetailID Then
			txtBHP.Visible = True
			lblBHP.Visible = False
		Else
			txtBHP.Visible = False
			lblBHP.Visible = True
		End If

		LoadMotorInfo(ExistMotorDef, iExistingDetailID)

		'we have data in the tables for this motor so let's us it
		LoadMotorInfo(MotorDef, iCurDetailID)

		'pre-fill existing motor data with epact min efficiency since motor is likely be rewound
		If (iProjectYear > 2003) And bEarlyRetirement And (iCurDetailID = iExistingDetailID) Then
			'must cast to short otherwise overload of GetEpactEff is not matching
			MotorDef.strLetterCode = "N/A"  'must set this for pre-2003
			MotorDef.fEffcy = GetEpactEff(MotorDef.fHPSize, MotorDef.iEnclosure, MotorDef.fRPM, CShort(EarlyRetQ.YearBuilt), MotorDef.iNEMAClass)
		End If

		' The stored value must be a valid item index, or setting SelectedIndex throws
		' ArgumentOutOfRangeException; the same holds for the NEMA class, enclosure and
		' normal-load combos.
		cboRewound.SelectedIndex = MotorDef.iRewound

		SelMatchingItem(cboHPsize, CStr(SafeCDbl(MotorDef.fHPSize)))
		' With no matching item, the first entry is selected.
		If cboHPsize.SelectedIndex < 0 Then cboHPsize.SelectedIndex = 0

		' change RPM to N0 instead of N2
		txtFLRPM.Text = NonZeroString(String.Format("{0:N0}", MotorDef.fRPM))
		' Same read-back as the power factor: a service factor of 1.155 is held as 1.16 after
		' loading.
		txtSerFactor.Text = NonZeroString(String.Format("{0:N2}", MotorDef.fSerfactor))

		SelMatchingItem(cboVolts, CStr(SafeCDbl(MotorDef.fVolts)))
		If cboVolts.SelectedIndex < 0 Then cboVolts.SelectedIndex = 0

		txtFlamps.Text = NonZeroString(String.Format("{0:N1}", MotorDef.fAmps)) 'changing to N1
		' The TextChanged handler reads the formatted text back into MotorDef, so the stored value
		' becomes the rounded display value; a power factor of 0.87 is shown as 0.87 and
		' MotorDef.fFLPwFactor then holds 0.87.
		txtPwFactor.Text = NonZeroString(String.Format("{0:N2}", MotorDef.fFLPwFactor))
		' change format to N1 from N2
		txtFLEffcy.Text = NonZeroString(String.Format("{0:N1}", MotorDef.fEffcy))

		SelMatchingItem(cboLeterCode, SafeCStr(MotorDef.strLetterCode))
		If cboLeterCode.SelectedIndex < 0 Then cboLeterCode.SelectedIndex = 0
		txtManufacturer.Text = Trim(SafeCStr(MotorDef.strManufacturer))
		txtModel.Text = Trim(SafeCStr(MotorDef.strModelNum))
		txtSerial.Text = Trim(SafeCStr(MotorDef.strSerialNum))
		cboNemaClass.SelectedIndex = SafeCInt(MotorDef.iNEMAClass)
		cboEnclosure.SelectedIndex = SafeCInt(MotorDef.iEnclosure)

		txtFrame.Text = Trim(SafeCStr(MotorDef.strFrame))

		LoadMotorMeasureInfo(MeasureDef, iCurMeasurementID)

		txtDate.Text = Trim(SafeCStr(MeasureDef.strDate))

		txtTime.Text = Trim(SafeCStr(MeasureDef.strTime))

		cboNormalLoad.SelectedIndex = SafeCInt(MeasureDef.iNormalLoad)

		txtkW.Text = NonZeroString(String.Format("{0:N1}", MeasureDef.fKW))
		txtPFactor.Text = NonZeroString(String.Format("{0:N1}", MeasureDef.fPwFactor))
		' Voltages and amps are not passed through NonZeroString, so a zero reading shows as 0.
		txtPhaseab.Text = String.Format("{0:N0}", MeasureDef.fVoltsAB)
		txtPhasebc.Text = String.Format("{0:N0}", MeasureDef.fVoltsBC)
		txtPhaseca.Text = String.Format("{0:N0}", MeasureDef.fVoltsCA)

		txtPhasea.Text = String.Format("{0:N1}", MeasureDef.fAmpsA)
		txtPhaseb.Text = String.Format("{0:N1}", MeasureDef.fAmpsB)
		txtPhasec.Text = String.Format("{0:N1}", MeasureDef.fAmpsC)

		' Load late so we have defined motor rewinding
		LoadMotorResultInfo(MotorRes, iCurDetailID)

		' Setting txtBHP.Text fires txtBHP_TextChanged, which has no bLoading guard, so a
		' recalculation can run here while bLoading is still True.
		txtBHP.Text = CStr(MotorRes.fBHP)

		bLoading = False

		' A single recalculation once every field is filled, replacing the ones suppressed during
		' loading.
		CalExistMotorLoad()

	End Sub

	Public Sub SaveData()


		SaveMotorInfo(MotorDef, iCurDetailID)
		SaveMotorMeasureInfo(MeasureDef, iCurMeasurementID)
		SaveMotorResultInfo(MotorRes, iCurDetailID)

		' The missing-data entry is keyed by form name plus "Ex" when the measurement panel is
		' visible and "Pr" when it is not, and is set or cleared on every save.
		If GetMissingFields(Me) <> vbNullString Then
			If Me.fraMeasurement.Visible Then
				SetMissingData(Me.Name & "Ex", iCurMeasureID, FormType.FORM_MEASURE, True)
			Else
				SetMissingData(Me.Name & "Pr", iCurMeasureID, FormType.FORM_MEASURE, True)
			End If
		Else
			If Me.fraMeasurement.Visible Then
				SetMissingData(Me.Name & "Ex", iCurMeasureID, FormType.FORM_MEASURE, False)
			Else
				SetMissingData(Me.Name & "Pr", iCurMeasureID, FormType.FORM_MEASURE, False)
			End If
		End If

	End Sub

	Public Sub UpdateMotorDetails(ByRef iID As Short)
		Dim SQL As String
		Dim ADO As Recordset

		'Update the MotorDetails table.
		SQL = "SELECT * FROM MotorDetails WHERE ID=" & CStr(iID)
		ADO = New Recordset
		ADO.Open(SQL, WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)

		' No row for this ID yet, so one is added with the same ID, making this an
		' insert-or-update.
		If ADO.EOF Then
			ADO.AddNew()
			ADO("ID").Value = iID
		End If

		With ADO
			' Rewound is taken from the combo index rather than from MotorDef.
			.Fields("Rewound").Value = cboRewound.SelectedIndex
			.Fields("HP").Value = MotorDef.fHPSize
			.Fields("RPM").Value = MotorDef.fRPM
			.Fields("ServiceFactor").Value = MotorDef.fSerfactor
			.Fields("Volts").Value = MotorDef.fVolts
			.Fields("Amps").Value = MotorDef.fAmps
			.Fields("PowerFactor").Value = MotorDef.fFLPwFactor
			.Fields("Efficiency").Value = MotorDef.fEffcy
			.Fields("EffLetterCode").Value = MotorDef.strLetterCode
			' LoadData trims these text fields, so the appended space never reaches the text
			' boxes.
			.Fields("Manufacturer").Value = MotorDef.strManufacturer & " "
			.Fields("ModelNum").Value = MotorDef.strModelNum & " "
			.Fields("SerialNum").Value = MotorDef.strSerialNum & " "
			.Fields("NEMAClass").Value = MotorDef.iNEMAClass
			.Fields("Enclosure").Value = MotorDef.iEnclosure
			.Fields("Frame").Value = MotorDef.strFrame & " "
			.Fields("Load").Value = MotorRes.fLoad
			.Fields("BHP").Value = MotorRes.fBHP
			.Fields("KW").Value = MotorRes.fKW
			.Update()
		End With
		ADO.Close()
	End Sub

	Public Sub UpdateMotorFieldMeasurement(ByRef iID As Short)
		Dim SQL As String
		Dim ADO As Recordset

		'Update the MotorFieldMeasurement table.
		SQL = "SELECT * FROM MotorFieldMeasurement WHERE ID=" & CStr(iID)
		ADO = New Recordset
		ADO.Open(SQL, WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
		If ADO.EOF Then
			ADO.AddNew()
			ADO("ID").Value = iID
		End If

		With ADO
			' This write repeats the ID assignment made for a new row and is harmless for an
			' existing one.
			.Fields("ID").Value = iID
			.Fields("CurDate").Value = MeasureDef.strDate & " "
			.Fields("CurTime").Value = MeasureDef.strTime & " "
			.Fields("NormalLoad").Value = cboNormalLoad.SelectedIndex
			.Fields("KW").Value = MeasureDef.fKW
			.Fields("PowerFactor").Value = MeasureDef.fPwFactor
			.Fields("VoltsAB").Value = MeasureDef.fVoltsAB
			.Fields("VoltsBC").Value = MeasureDef.fVoltsBC
			.Fields("VoltsCA").Value = MeasureDef.fVoltsCA
			.Fields("AmpsA").Value = MeasureDef.fAmpsA
			.Fields("AmpsB").Value = MeasureDef.fAmpsB
			.Fields("AmpsC").Value = MeasureDef.fAmpsC
			.Update()
		End With
		ADO.Close()
	End Sub

	Public Sub CalExistMotorLoad()

		'Is the measurement marked as an early retirement measure?
		Dim strDB As String = "EarlyRetirement"
		Dim strTable As String = "Measure"
		Dim strField As String = "ID=" & CStr(iCurMeasureID)
		' The first argument is the field read and the third the criteria, so the variable names
		' do not match their roles here; any nonzero value counts as early retirement.
		Dim bEarlyRet As Boolean = Not (LookupIntegerField(strDB, strTable, strField, 0, Nothing) = 0)

		'Determine year built, if available
		Dim iYearBuilt As Short
		If iProjectYear >= 2005 And bEarlyRet Then
			strField = "YearBuilt"
			strTable = "Measure"
			' The names are reused with swapped roles: this reads YearBuilt from Measure for the
			' current measure ID.
			strDB = "ID=" & CStr(iCurMeasureID)
			iYearBuilt = LookupIntegerField(strField, strTable, strDB, 0, Nothing)
		Else
			'not early retirement so no year built
			iYearBuilt = -1
		End If

		If (iCurDetailID = iExistingDetailID) Then
			' From 2006 on, an early-retirement measure that is not a motor type passes the
			' project year in place of the year built.
			If iProjectYear > 2005 AndAlso EarlyRetQ.Type <> MeasureType.TYPE_MOTOR Then
				' The existing motor is compared with itself, with rewinding taken into account.
				CalMotorLoad(MotorDef, MotorDef, MeasureDef, True, MotorRes, iCurMeasureID, iProjectYear)
			Else
				CalMotorLoad(MotorDef, MotorDef, MeasureDef, True, MotorRes, iCurMeasureID, iYearBuilt)
			End If

		ElseIf (iInstallType = InstallType.NEW_INSTALL Or iInstallType = InstallType.RETROFIT_INCREASED_LOAD) Then
			'BHP is now calc'ed based on losses model if calculated load < 70%
			'BHP has to be a user entered field in this case
			CalMotorLoad3(MotorDef, MotorDef, False, iCurDetailID, MotorRes, iInstallType, iCurMeasureID, iYearBuilt)

		Else
			'the motor rewind calculation is not used for new equipment and rewind cannot be select as an option for new install so set to false
			CalMotorLoad(MotorDef, ExistMotorDef, MeasureDef, False, MotorRes, iCurMeasureID, iYearBuilt)
		End If

		' P1 multiplies by 100, so a load of 0.755 shows as 75.5 %.
		lblLoad.Text = String.Format("{0:P1}", MotorRes.fLoad)
		'Display to N1
		lblBHP.Text = String.Format("{0:N1}", MotorRes.fBHP)
		'Display to N1
		lblkW.Text = String.Format("{0:N1}", MotorRes.fKW)


	End Sub

	Public Function bCheckMotorCoefficients() As Boolean

		' Returns False without prompting when RPM or HP is not positive or no enclosure is set.
		If (MotorDef.fRPM > 0 And MotorDef.fHPSize > 0) And MotorDef.iEnclosure >= 0 Then
			Dim fAdjRPM As Single = AdjustableRPM(MotorDef.fRPM)
			' The lookup matches on the adjusted RPM, not the nameplate RPM.
			Dim sSQL As String = "SELECT * FROM MotorCoefficients WHERE (HP = " & CStr(MotorDef.fHPSize) & ") AND (RPM = " & CStr(fAdjRPM) & ") AND (Enclosure = " & CStr(MotorDef.iEnclosure) & ")"
			Dim DataRS As Recordset = WorkingDatabase.Execute(sSQL)
			If DataRS.EOF Then
				Dim iAns As Short
				Dim sMess As String = "The combination of motor HP size, Full Load RPM, and Enclosure type are not available in Motor Efficiency data table. "
				iAns = MsgBox(sMess & vbCrLf & "Do you wish to continue?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "CALRENEX")
				If iAns = MsgBoxResult.No Then
					bCheckMotorCoefficients = False
				Else
					bCheckMotorCoefficients = True
				End If
			Else
				bCheckMotorCoefficients = True
			End If
			DataRS.Close()
		Else
			bCheckMotorCoefficients = False
		End If

	End Function

	Private Sub txtBHP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBHP.TextChanged
		bModified = True
		' Any non-empty text passes this test; clearing the box keeps the last BHP value and skips
		' the recalculation.
		If txtBHP.Text > vbNullString Then
			MotorRes.fBHP = CSng(SafeCDbl(txtBHP.Text))
			CalExistMotorLoad()
		End If
	End Sub

	Private Sub txtBHP_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBHP.KeyPress
		Dim KeyAscii As Short = Asc(e.KeyChar)
		TBDoubleOnly((txtBHP.Text), KeyAscii)
		If KeyAscii = 0 Then
			e.Handled = True
		End If
	End Sub
End Class
