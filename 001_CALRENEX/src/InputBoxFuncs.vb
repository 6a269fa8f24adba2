Option Strict Off
Option Explicit On
''' <summary>
''' Each prompt function reuses the form's single DefInstance. It overwrites every field, shows the
''' form, reads iResult, copies the value out only on OK, then closes the form. Every function
''' returns 1 for OK and 2 for Cancel, and on Cancel the caller's output variable keeps its old
''' value.
''' </summary>
Module InputBoxFuncs

	'*****************************************************
	'*  Function to display the text input dialog prompt
	'*  Inputs:
	' sPrompt   - the prompt to display at the top of the form
	' sDefault  - the default text inside the input box
	' frmOwner  - the owner form of the pop-up prompt
	' sHelpRef  - the help reference to display for help dialog
	' iMaxLength- optional parameter, the maximum length of the input text
	'*  Outputs:
	' sResult   - the value returned from the dialog box
	' Return Value:
	' iResult   - result from dialog: 1=>OK, 2=>Cancel
	'*****************************************************
	Public Function GetTextInput(ByRef sPrompt As String, ByRef sDefault As String, ByRef frmOwner As System.Windows.Forms.Form, ByRef sHelpRef As String, ByRef sResult As String, Optional ByRef iMaxLength As Short = 0) As Short
		' Load the prompt
		frmTextInputPrompt.DefInstance.Visible = False
		frmTextInputPrompt.DefInstance.lblPrompt.Text = sPrompt
		frmTextInputPrompt.DefInstance.txtUserInput.Text = sDefault
		' A MaxLength of 0, the default when iMaxLength is omitted, leaves the TextBox without a
		' practical length limit.
		frmTextInputPrompt.DefInstance.txtUserInput.MaxLength = iMaxLength
		frmTextInputPrompt.DefInstance.sHelpRef = Utils.AddManualDirectory(sHelpRef, 0)

		' The blank test is on the raw sHelpRef, not on the path built above. A blank value gives
		' a modal ShowDialog; anything else gives the modeless owner-parented display with the
		' wait loop below.
		If sHelpRef.Trim.Length = 0 Then
			frmTextInputPrompt.DefInstance.ShowDialog()
		Else
			' Use this with the multi-doc interface form
			Call Microsoft.VisualBasic.Compatibility.VB6.Support.ShowForm(frmTextInputPrompt.DefInstance, 0, frmOwner)
			' Show the form (modeless)
			Do While frmTextInputPrompt.DefInstance.Visible
				' The loop ends only when the prompt form sets Visible to False itself. Until then
				' DoEvents lets the form's buttons and the rest of the application run. The form
				' must hide rather than close, because iResult and the input control are read
				' after the loop and the form is closed here.
				System.Windows.Forms.Application.DoEvents()
			Loop
		End If
		' Put the input into the result box
		If frmTextInputPrompt.DefInstance.iResult = 1 Then
			' Only OK writes sResult. On Cancel, the caller's variable is left as passed in.
			sResult = frmTextInputPrompt.DefInstance.txtUserInput.Text
		End If
		' Note the return value
		GetTextInput = frmTextInputPrompt.DefInstance.iResult
		' Close the form
		frmTextInputPrompt.DefInstance.Close()
	End Function

	'*****************************************************
	'*  Function to display the date input dialog prompt
	'*  Inputs:
	' sPrompt   - the prompt to display at the top of the form
	' sDefault  - the default date inside the input box
	' frmOwner  - the owner form of the pop-up prompt
	' sHelpRef  - the help reference to display for help dialog
	'*  Outputs:
	' sResult   - the value returned from the dialog box
	' Return Value:
	' iResult   - result from dialog: 1=>OK, 2=>Cancel
	'*****************************************************
	Public Function GetDateInput(ByRef sPrompt As String, ByRef sDefault As Date, ByRef frmOwner As System.Windows.Forms.Form, ByRef sHelpRef As String, ByRef sResult As Date) As Short
		' Load the prompt
		frmDateInputPrompt.DefInstance.Visible = False
		frmDateInputPrompt.DefInstance.lblPrompt.Text = sPrompt
        ' The DateTimePicker throws if sDefault lies outside its MinDate to MaxDate range, so an
        ' unset Date cannot be passed as the default.
        frmDateInputPrompt.DefInstance.DateTimePicker1.Value = sDefault
        frmDateInputPrompt.DefInstance.sHelpRef = Utils.AddManualDirectory(sHelpRef, 0)

		If sHelpRef.Trim.Length = 0 Then
            frmDateInputPrompt.DefInstance.ShowDialog()
		Else
			' Use this with the multi-doc interface form
            Call Microsoft.VisualBasic.Compatibility.VB6.Support.ShowForm(frmDateInputPrompt.DefInstance, 0, frmOwner)
			' Show the form (modeless)
            Do While frmDateInputPrompt.DefInstance.Visible
				System.Windows.Forms.Application.DoEvents()
			Loop
		End If
		' Put the input into the result box
		If frmDateInputPrompt.DefInstance.iResult = 1 Then
            sResult = frmDateInputPrompt.DefInstance.DateTimePicker1.Value
		End If
		' Note the return value
        GetDateInput = frmDateInputPrompt.DefInstance.iResult
		' Close the form
        frmDateInputPrompt.DefInstance.Close()
	End Function

	'*****************************************************
	'*  Function to display the multi-line text input dialog prompt
	'*  Inputs:
	' sPrompt   - the prompt to display at the top of the form
	' sDefault  - the default text inside the input box
	' frmOwner  - the owner form of the pop-up prompt
	' sHelpRef  - the help reference to display for help dialog
	' iMaxLength- optional parameter, the maximum length of the input text
	'*  Outputs:
	' sResult   - the value returned from the dialog box
	' Return Value:
	' iResult   - result from dialog: 1=>OK, 2=>Cancel
	'*****************************************************
	Public Function GetMultiTextInput(ByRef sPrompt As String, ByRef sDefault As String, ByRef frmOwner As System.Windows.Forms.Form, ByRef sHelpRef As String, ByRef sResult As String, Optional ByRef iMaxLength As Short = 0) As Short
		' Load the prompt
		frmMultiTextInputPrompt.DefInstance.Visible = False
		frmMultiTextInputPrompt.DefInstance.lblPrompt.Text = sPrompt
		frmMultiTextInputPrompt.DefInstance.txtUserInput.Text = sDefault
		frmMultiTextInputPrompt.DefInstance.txtUserInput.MaxLength = iMaxLength
        frmMultiTextInputPrompt.DefInstance.sHelpRef = Utils.AddManualDirectory(sHelpRef, 0)

		If sHelpRef.Trim.Length = 0 Then
			frmMultiTextInputPrompt.DefInstance.ShowDialog()
		Else
			' Use this with the multi-doc interface form
			Call Microsoft.VisualBasic.Compatibility.VB6.Support.ShowForm(frmMultiTextInputPrompt.DefInstance, 0, frmOwner)
			' Show the form (modeless)
			Do While frmMultiTextInputPrompt.DefInstance.Visible
				System.Windows.Forms.Application.DoEvents()
			Loop
		End If
		' Put the input into the result box
		If frmMultiTextInputPrompt.DefInstance.iResult = 1 Then
			sResult = frmMultiTextInputPrompt.DefInstance.txtUserInput.Text
		End If
		' Note the return value
		GetMultiTextInput = frmMultiTextInputPrompt.DefInstance.iResult
		' Close the form
		frmMultiTextInputPrompt.DefInstance.Close()
	End Function

	'*****************************************************
	'*  Function to display the combo box input dialog prompt
	'*  Inputs:
	' sPrompt   - the prompt to display at the top of the form
	' sDefault  - the default text inside the input box
	' sItems    - string array of the available combo items
	' frmOwner  - the owner form of the pop-up prompt
	' sHelpRef  - the help reference to display for help dialog
	'*  Outputs:
	' sResult   - the value returned from the dialog box
	' Return Value:
	' iResult   - result from dialog: 1=>OK, 2=>Cancel
	'*****************************************************
	Public Function GetComboInput(ByRef sPrompt As String, ByRef sDefault As String, ByRef sItems() As String, ByRef frmOwner As System.Windows.Forms.Form, ByRef sHelpRef As String, ByRef sResult As String) As Short
        ' i and iDefaultIdx are Short, so lists of more than 32767 items overflow.
        Dim i, iDefaultIdx As Short
        Dim sCurItem As String
		' Load the prompt
		frmComboInputPrompt.DefInstance.Visible = False
		frmComboInputPrompt.DefInstance.lblPrompt.Text = sPrompt
        frmComboInputPrompt.DefInstance.sHelpRef = Utils.AddManualDirectory(sHelpRef, 0)

		' Load the combo box contents
        frmComboInputPrompt.DefInstance.cmbUserInput.Items.Clear()
        i = 0
        iDefaultIdx = 0
        For Each sCurItem In sItems
            frmComboInputPrompt.DefInstance.cmbUserInput.Items.Add(sCurItem)
            ' With duplicate entries the last match wins. With no match, the first item stays
            ' selected.
            If sCurItem = sDefault Then iDefaultIdx = i
            i = i + 1
        Next sCurItem
        ' Setting SelectedIndex to 0 on an empty list throws, so sItems must hold at least one
        ' item.
        frmComboInputPrompt.DefInstance.cmbUserInput.SelectedIndex = iDefaultIdx

        ResizeDropdown(frmComboInputPrompt.DefInstance.cmbUserInput)

        ' If there's no help reference, don't show a help button on the dialog
        If sHelpRef.Trim.Length = 0 Then
            ' This branch passes frmOwner to ShowDialog, so the modal prompt is owned by the
            ' calling form.
            frmComboInputPrompt.DefInstance.ShowDialog(frmOwner)
        Else
            ' Use this with the multi-doc interface form
            Call Microsoft.VisualBasic.Compatibility.VB6.Support.ShowForm(frmComboInputPrompt.DefInstance, 0, frmOwner)
            ' Show the form (modeless)
            Do While frmComboInputPrompt.DefInstance.Visible
                System.Windows.Forms.Application.DoEvents()
            Loop
		End If
		' Put the input into the result box
		If frmComboInputPrompt.DefInstance.iResult = 1 Then
            ' The result is the combo's displayed text, not its index. DoComboStep maps it back to
            ' an index by text.
            sResult = frmComboInputPrompt.DefInstance.cmbUserInput.Text
		End If
		' Note the return value
		GetComboInput = frmComboInputPrompt.DefInstance.iResult
		' Close the form
		frmComboInputPrompt.DefInstance.Close()
	End Function


	'*****************************************************
	'*  Function to display the combo box input dialog prompt with items from the database
	'*  Inputs:
	' sPrompt   - the prompt to display at the top of the form
	' sDefault  - the default text inside the input box
	' sItems    - recordset of the available combo items
	' frmOwner  - the owner form of the pop-up prompt
	' sHelpRef  - the help reference to display for help dialog
	'*  Outputs:
    ' sResult   - the value returned from the dialog box
    ' Return Value:
    ' iResult   - result from dialog: 1=>OK, 2=>Cancel
    '*****************************************************
    Public Function GetComboInputDB(ByRef sPrompt As String, ByRef sDefault As String, ByRef sItems As ADODB.Recordset, ByRef frmOwner As System.Windows.Forms.Form, ByRef sHelpRef As String, ByRef sResult As String) As Short
        Dim i, iDefaultIdx As Short
        Dim sCurItem As String
        ' Load the prompt
        frmComboInputPrompt.DefInstance.Visible = False
        frmComboInputPrompt.DefInstance.lblPrompt.Text = sPrompt
        frmComboInputPrompt.DefInstance.sHelpRef = Utils.AddManualDirectory(sHelpRef, 0)

        ' Load the combo box contents
        frmComboInputPrompt.DefInstance.cmbUserInput.Items.Clear()
        i = 0
        iDefaultIdx = 0
        ' MoveFirst rewinds the recordset, so one that has already been read can be passed again.
        ' It is left at EOF afterwards.
        sItems.MoveFirst()
        Do Until sItems.EOF
            ' Only the first column is read, and it is assigned straight to a String, so it must
            ' not hold Null.
            sCurItem = sItems.Fields(0).Value
            frmComboInputPrompt.DefInstance.cmbUserInput.Items.Add(sCurItem)
            If sCurItem = sDefault Then iDefaultIdx = i
            i = i + 1
            sItems.MoveNext()
        Loop
        frmComboInputPrompt.DefInstance.cmbUserInput.SelectedIndex = iDefaultIdx

        ResizeDropdown(frmComboInputPrompt.DefInstance.cmbUserInput)

        ' If there's no help reference, don't show a help button on the dialog
        If sHelpRef.Trim.Length = 0 Then
            frmComboInputPrompt.DefInstance.ShowDialog()
        Else
            ' Use this with the multi-doc interface form
            Call Microsoft.VisualBasic.Compatibility.VB6.Support.ShowForm(frmComboInputPrompt.DefInstance, 0, frmOwner)
            ' Show the form (modeless)
            Do While frmComboInputPrompt.DefInstance.Visible
                System.Windows.Forms.Application.DoEvents()
            Loop
        End If
        ' Put the input into the result box
        If frmComboInputPrompt.DefInstance.iResult = 1 Then
            sResult = frmComboInputPrompt.DefInstance.cmbUserInput.Text
        End If
        ' Note the return value
        GetComboInputDB = frmComboInputPrompt.DefInstance.iResult
        ' Close the form
        frmComboInputPrompt.DefInstance.Close()
    End Function

    '*****************************************************
    '*  Function to display the combo box input dialog prompt with items from the database
    '*  Inputs:
    ' sPrompt   - the prompt to display at the top of the form
    ' sDefault  - the default text inside the input box
    ' sItems    - recordset of the available combo items
    ' frmOwner  - the owner form of the pop-up prompt
    ' sHelpRef  - the help reference to display for help dialog
    '*  Outputs:
    ' sResult   - the value returned from the dialog box
    ' Return Value:
    ' iResult   - result from dialog: 1=>OK, 2=>Cancel
    '*****************************************************
    Public Function GetComboDropdownInputDB(ByRef sPrompt As String, ByRef sDefault As String, ByRef sItems As ADODB.Recordset, ByRef frmOwner As System.Windows.Forms.Form, ByRef sHelpRef As String, ByRef sResult As String) As Short
        Dim i, iDefaultIdx As Short
        Dim sCurItemValue As String
        ' Load the prompt
        frmComboDropdownPrompt.DefInstance.Visible = False
        frmComboDropdownPrompt.DefInstance.lblPrompt.Text = sPrompt
        ' This form keeps its help path in sManHelpRef, not sHelpRef.
        frmComboDropdownPrompt.DefInstance.sManHelpRef = Utils.AddManualDirectory(sHelpRef, 0)

        ' Load the combo box contents
        frmComboDropdownPrompt.DefInstance.cmbUserInput.Items.Clear()
        i = 0
        iDefaultIdx = 0
        sItems.MoveFirst()
        Do Until sItems.EOF
            sCurItemValue = Utils.SafeCStr(sItems.Fields(0))
            ' Blank values are left out of the list.
            If sCurItemValue > "" Then
                frmComboDropdownPrompt.DefInstance.cmbUserInput.Items.Add(sCurItemValue)
            End If
            If sCurItemValue = sDefault Then iDefaultIdx = i
            i = i + 1
            sItems.MoveNext()
        Loop
        ' The list always opens with nothing selected, whatever sDefault holds, so the user has to
        ' pick an entry.
        frmComboDropdownPrompt.DefInstance.cmbUserInput.SelectedIndex = -1

        ResizeDropdown(frmComboDropdownPrompt.DefInstance.cmbUserInput)

        ' If there's no help reference, don't show a help button on the dialog
        If sHelpRef.Trim.Length = 0 Then
            frmComboDropdownPrompt.DefInstance.ShowDialog()
        Else
            ' Use this with the multi-doc interface form
            Call Microsoft.VisualBasic.Compatibility.VB6.Support.ShowForm(frmComboDropdownPrompt.DefInstance, 0, frmOwner)
            ' Show the form (modeless)
            Do While frmComboDropdownPrompt.DefInstance.Visible
                System.Windows.Forms.Application.DoEvents()
            Loop
        End If
        ' Put the input into the result box
        If frmComboDropdownPrompt.DefInstance.iResultItem = 1 Then
            sResult = frmComboDropdownPrompt.DefInstance.cmbUserInput.Text
        End If
        ' Note the return value
        GetComboDropdownInputDB = frmComboDropdownPrompt.DefInstance.iResultItem
        ' Close the form
        frmComboDropdownPrompt.DefInstance.Close()
    End Function

	'*****************************************************
	'*  Function to display the checkbox input dialog prompt
	'*  Inputs:
    ' sPrompt   - the prompt to display at the top of the form
    ' sCaption  - the prompt to display next to the checkbox
	' bDefault  - the default state of the checkbox
	' frmOwner  - the owner form of the pop-up prompt
	' sHelpRef  - the help reference to display for help dialog
	'*  Outputs:
	' bResult   - the value returned from the dialog box
	' Return Value:
	' iResult   - result from dialog: 1=>OK, 2=>Cancel
	'*****************************************************
    Public Function GetCheckInput(ByRef sPrompt As String, ByRef sCaption As String, ByRef bDefault As Boolean, ByRef frmOwner As System.Windows.Forms.Form, ByRef sHelpRef As String, ByRef bResult As Boolean) As Short
		' Load the prompt
		frmCheckInputPrompt.DefInstance.Visible = False
        frmCheckInputPrompt.DefInstance.lblPrompt.Text = sPrompt
        frmCheckInputPrompt.DefInstance.chkUserInput.Text = sCaption
		' IIf yields 1 or 0, which convert to CheckState.Checked and CheckState.Unchecked.
		frmCheckInputPrompt.DefInstance.chkUserInput.CheckState = IIf(bDefault, 1, 0)
        frmCheckInputPrompt.DefInstance.sHelpRef = Utils.AddManualDirectory(sHelpRef, 0)

		If sHelpRef.Trim.Length = 0 Then
			frmCheckInputPrompt.DefInstance.ShowDialog()
		Else
			' Use this with the multi-doc interface form
			Call Microsoft.VisualBasic.Compatibility.VB6.Support.ShowForm(frmCheckInputPrompt.DefInstance, 0, frmOwner)
			' Show the form (modeless)
			Do While frmCheckInputPrompt.DefInstance.Visible
				System.Windows.Forms.Application.DoEvents()
			Loop
		End If
		' Put the input into the result box
		If frmCheckInputPrompt.DefInstance.iResult = 1 Then
            ' An Indeterminate check box reads back as False.
            bResult = (frmCheckInputPrompt.DefInstance.chkUserInput.CheckState = Windows.Forms.CheckState.Checked)
		End If
		' Note the return value
		GetCheckInput = frmCheckInputPrompt.DefInstance.iResult
		' Close the form
		frmCheckInputPrompt.DefInstance.Close()
	End Function

	'*****************************************************
	'*  Function to display the MaskEdBox input dialog prompt
	'*  (Currently uses the TextInput prompt form - 7 Jan 05)
	'*  Inputs:
	' sPrompt   - the prompt to display at the top of the form
	' sDefault  - the default text inside the input box
	' frmOwner  - the owner form of the pop-up prompt
	' sHelpRef  - the help reference to display for help dialog
	' iMaxLength- optional parameter, the maximum length of the input text
	'*  Outputs:
	' sResult   - the value returned from the dialog box
	' Return Value:
	' iResult   - result from dialog: 1=>OK, 2=>Cancel
	'*****************************************************
	Public Function GetMaskEdBoxInput(ByRef sPrompt As String, ByRef sDefault As String, ByRef frmOwner As System.Windows.Forms.Form, ByRef sHelpRef As String, ByRef sResult As String, Optional ByRef iMaxLength As Short = 0) As Short
		' Load the prompt
		frmTextInputPrompt.DefInstance.Visible = False
		' The masked-entry prompt reuses the plain text prompt form, so no input mask applies
		' while the user types. The mask comes into play only when the result is written back to
		' the MaskedTextBox.
		frmTextInputPrompt.DefInstance.lblPrompt.Text = sPrompt
		frmTextInputPrompt.DefInstance.txtUserInput.Text = sDefault
        frmTextInputPrompt.DefInstance.txtUserInput.MaxLength = iMaxLength
        frmTextInputPrompt.DefInstance.sHelpRef = Utils.AddManualDirectory(sHelpRef, 0)

		If sHelpRef.Trim.Length = 0 Then
			frmTextInputPrompt.DefInstance.ShowDialog()
		Else
			' Use this with the multi-doc interface form
			Call Microsoft.VisualBasic.Compatibility.VB6.Support.ShowForm(frmTextInputPrompt.DefInstance, 0, frmOwner)
			' Show the form (modeless)
			Do While frmTextInputPrompt.DefInstance.Visible
				System.Windows.Forms.Application.DoEvents()
			Loop
		End If
		' Put the input into the result box
		If frmTextInputPrompt.DefInstance.iResult = 1 Then
			sResult = frmTextInputPrompt.DefInstance.txtUserInput.Text
		End If
		' Note the return value
		GetMaskEdBoxInput = frmTextInputPrompt.DefInstance.iResult
		' Close the form
		frmTextInputPrompt.DefInstance.Close()
    End Function

    '*****************************************************
    '*  Function to display the option input dialog prompt
    '*  Inputs:
    ' sPrompt - the prompt to display at the top of the form
    ' sOpt1Caption - caption for option button 1
    ' sOpt2Caption - caption for option button 2
    ' bOpt1IsSel- the initial selected option
    ' frmOwner - the owner form of the pop-up prompt
    ' sHelpRef - the help reference to display for help dialog
    ' iResult - existing result from dialog: 1=>OK, 2=>Cancel, 0=> No input
    '*  Outputs:
    '  iResult - result from dialog: 1=>OK, 2=>Cancel
    ' Return Value:
    '   most - 1 = result is in iResult
    '   less - 2 = result was not input so original values was maintained
    '*****************************************************
    Public Function getOptionInput(ByRef sPrompt As String, ByRef sOpt1Caption As String, ByRef sOpt2Caption As String, ByRef bOpt1IsSel As Boolean, ByRef frmOwner As System.Windows.Forms.Form, ByRef sHelpRef As String, ByRef iResult As Short) As Short
        Dim sOptions() As String
        Dim stmp(1) As String
        ' Element 0 is option 1 and element 1 is option 2, in the order passed on to the option
        ' prompt.
        stmp(0) = sOpt1Caption
        stmp(1) = sOpt2Caption

        sOptions = stmp
        getOptionInput = getMultiOptionInput(sPrompt, sOptions, bOpt1IsSel, frmOwner, sHelpRef, iResult)
    End Function

    '*****************************************************
    '*  Function to display the option input dialog prompt
    '*  Inputs:
    ' sPrompt - the prompt to display at the top of the form
    ' sOptCaptionList - list of captions for option buttons
    ' bOpt1IsSel- the initial selected option
    ' iResult - existing result from dialog: 1=>OK, 2=>Cancel, 0=> No input
    ' frmOwner - the owner form of the pop-up prompt
    ' sHelpRef - the help reference to display for help dialog
    '*  Outputs:
    ' iResult - result from dialog (if not already set), 1 = OK, 2 = Cancel
    ' Return Value:
    '   most - 1 = result is in iResult
    '   less - 2 = result was not input so original values was maintained
    '*****************************************************
    Public Function getMultiOptionInput(ByRef sPrompt As String, ByRef sOptCaptionList() As String, ByRef bOpt1IsSel As Boolean, ByRef frmOwner As System.Windows.Forms.Form, ByRef sHelpRef As String, ByRef iResult As Short) As Short

        ' Load the prompt
        frmOptionInputPrompt.DefInstance.Visible = False
        frmOptionInputPrompt.DefInstance.lblPrompt.Text = sPrompt
        'call up the form to set up the buttons and show the correct one
        frmOptionInputPrompt.DefInstance.setCommandOptions(sOptCaptionList, bOpt1IsSel)
        frmOptionInputPrompt.DefInstance.sHelpRef = Utils.AddManualDirectory(sHelpRef, 0)

        If sHelpRef.Trim.Length = 0 Then
            frmOptionInputPrompt.DefInstance.ShowDialog()
        Else
            ' Use this with the multi-doc interface form
            Call Microsoft.VisualBasic.Compatibility.VB6.Support.ShowForm(frmOptionInputPrompt.DefInstance, 0, frmOwner)
            ' Show the form (modeless)
            Do While frmOptionInputPrompt.DefInstance.Visible
                System.Windows.Forms.Application.DoEvents()
            Loop
        End If
        ' Put the input into the result box
        If frmOptionInputPrompt.DefInstance.iResult = 1 Then
            ' iResult is set from getResult only on OK; on Cancel it keeps the value passed in.
            ' The return value carries the OK or Cancel status.
            iResult = frmOptionInputPrompt.DefInstance.getResult()
        End If
        ' Note the return value
        getMultiOptionInput = frmOptionInputPrompt.DefInstance.iResult
        ' Close the form
        frmOptionInputPrompt.DefInstance.Close()
    End Function


    Public Function getMultOptionTextInput(ByRef sPrompt As String, ByRef sOpt1Caption As String, ByRef sOpt2Caption As String, ByRef bOpt1IsSel As Boolean, ByRef frmOwner As System.Windows.Forms.Form, ByRef sHelpRef As String, ByRef iResult As Short, ByRef sMeasName As String, ByRef sProjName As String) As Short

        ' Load the prompt
        frmMultOptionTextPrompt.DefInstance.Visible = False
        frmMultOptionTextPrompt.DefInstance.lblPrompt.Text = sPrompt
        frmMultOptionTextPrompt.DefInstance.optUserInput1.Text = sOpt1Caption
        frmMultOptionTextPrompt.DefInstance.optUserInput2.Text = sOpt2Caption
        ' Option 2 is checked first so that it stays selected when bOpt1IsSel is False.
        frmMultOptionTextPrompt.DefInstance.optUserInput2.Checked = True
        frmMultOptionTextPrompt.DefInstance.optUserInput1.Checked = bOpt1IsSel
        frmMultOptionTextPrompt.DefInstance.txtMeasureName.Text = Trim(sMeasName)
        frmMultOptionTextPrompt.DefInstance.sHelpRef = Utils.AddManualDirectory(sHelpRef, 0)

        If sHelpRef.Trim.Length = 0 Then
            frmMultOptionTextPrompt.DefInstance.ShowDialog()
        Else
            ' Use this with the multi-doc interface form
            Call Microsoft.VisualBasic.Compatibility.VB6.Support.ShowForm(frmMultOptionTextPrompt.DefInstance, 0, frmOwner)
            ' Show the form (modeless)
            Do While frmMultOptionTextPrompt.DefInstance.Visible
                System.Windows.Forms.Application.DoEvents()
            Loop
        End If
        ' Put the input into the result box
        If frmMultOptionTextPrompt.DefInstance.iResult = 1 Then
            ' Here iResult means which option was chosen, 1 or 2, not OK or Cancel.
            iResult = IIf(frmMultOptionTextPrompt.DefInstance.optUserInput1.Checked, 1, 2)
        End If
        ' This runs after Cancel too, with iResult as passed in, so the name boxes are read back
        ' in either case. Option 1 leaves sProjName unchanged; option 2 takes both names from the
        ' form.
        If iResult = 1 Then
            'If load from template, just note the new measure name
            sMeasName = frmMultOptionTextPrompt.DefInstance.txtMeasureName.Text
            'ProjName and ProjDescription should not change when exemplar sheet opened
        Else
            sMeasName = frmMultOptionTextPrompt.DefInstance.txtMeasureName.Text
            sProjName = frmMultOptionTextPrompt.DefInstance.txtProjectName.Text
            If sProjName = "" Then sProjName = "Unnamed"
        End If
        ' Blank names are stored as "Unnamed". The project name is defaulted only on the option 2
        ' path.
        If sMeasName = "" Then sMeasName = "Unnamed"

        ' Note the return value
        getMultOptionTextInput = frmMultOptionTextPrompt.DefInstance.iResult
        ' Close the form
        frmMultOptionTextPrompt.DefInstance.Close()
    End Function

	'*****************************************************
	'*  Function to display the flexGrid input dialog prompt
	'*  After first calling this function, we then call the 
	'*  GetMultiStepFlexGrid function to get the results.
	'*  Inputs:
	' sPrompt   - the prompt to display at the top of the form
	' sDataCol0 - the data for column 0
	' sDataCol1 - the data for column1
	' frmOwner  - the owner form of the pop-up prompt
	' sHelpRef  - the help reference to display for help dialog
	'*  Outputs:
	' iResult   - Not used.
	' Return Value:
	' iResult   - result from dialog: 1=>OK, 2=>Cancel
	'*****************************************************
	Public Function ShowFlexGridSummary(ByRef sPrompt As String, ByRef sDataCol0() As String, ByRef sDataCol1() As String, ByRef frmOwner As System.Windows.Forms.Form, ByRef sHelpRef As String, ByRef iResult As Short, ByRef sMeasName As String, ByRef sProjName As String) As Short
        Dim i As Short
		' Load the prompt
		frmFlexGridPrompt.DefInstance.Visible = False
		frmFlexGridPrompt.DefInstance.lblPrompt.Text = sPrompt
		frmFlexGridPrompt.DefInstance.sHelpRef = sHelpRef

		'Load the data into the grid
        frmFlexGridPrompt.DefInstance.gridSummary.Rows = (UBound(sDataCol0) + 1)
        For i = 0 To UBound(sDataCol0)
            frmFlexGridPrompt.DefInstance.gridSummary.set_TextMatrix(i, 0, sDataCol0(i))
            frmFlexGridPrompt.DefInstance.gridSummary.set_TextMatrix(i, 1, sDataCol1(i))
        Next i
		' Use this with the multi-doc interface form
		Call Microsoft.VisualBasic.Compatibility.VB6.Support.ShowForm(frmFlexGridPrompt.DefInstance, 0, frmOwner)
		' Show the form (modeless)
		Do While frmFlexGridPrompt.DefInstance.Visible
			System.Windows.Forms.Application.DoEvents()
		Loop
		' Put the input into the result box
		If frmFlexGridPrompt.DefInstance.iResult = 1 Then
		End If
		' Note the return value
		ShowFlexGridSummary = frmFlexGridPrompt.DefInstance.iResult
		' Close the form
		frmFlexGridPrompt.DefInstance.Close()
	End Function


	'****************************************************
	'*  Procedure to process a single step in
	'*  the step-by-step input process reading an input
	'*  from a combobox.
	'*  Inputs:
	'*  f1 - the form to operate on
	'*  sName   -   the name of the control
	'*  sPrompt -   the prompt to display
	'*  sHelp   -   the help reference
	'****************************************************
	Public Function DoComboStep(ByRef f1 As System.Windows.Forms.Form, ByRef sName As String, ByRef sPrompt As String, ByRef sHelp As String) As Short

        ' On Error Resume Next skips any failing statement. If the failure comes before a prompt,
        ' iStat stays 0, which the caller treats as not cancelled, so the sequence moves on.
        On Error Resume Next
        Dim sCurSel, sPromptTemp, sResult As String
		Dim sItems() As String
		Dim ctCombo As System.Windows.Forms.ComboBox
        Dim ctComboArray As Microsoft.VisualBasic.Compatibility.VB6.BaseControlArray
        ' iStat starts at 0. When every combo has zero or one item, no prompt is shown and 0 is
        ' returned.
        Dim i, j, iStat As Short

		If Utils.IsControlArray(f1, sName) Then
            ctComboArray = Utils2.GetControlArrayByName(f1, sName)
            ' The bounds come from the control array, so j may start above 0. The same j also
            ' feeds the prompt placeholders.
            For j = ctComboArray.LBound To ctComboArray.UBound
                ctCombo = CType(Utils2.GetControlFromArray(ctComboArray, j), System.Windows.Forms.ComboBox)
                ' Empty and single-item combos are set directly without a prompt.
                If ctCombo.Items.Count = 0 Then
                    'If there's nothing to choose from, set to no selection
                    ctCombo.SelectedIndex = -1
                ElseIf ctCombo.Items.Count = 1 Then
                    'If there's just one item then always set to that item
                    ctCombo.SelectedIndex = 0
                Else
                    ' Prepare the choice
                    sCurSel = Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemString(ctCombo, ctCombo.SelectedIndex)
                    sPromptTemp = ReplaceMultiIndex(sPrompt, j)
                    ' Insert the array of choices
                    ReDim sItems(ctCombo.Items.Count - 1)
                    For i = 0 To ctCombo.Items.Count - 1
                        sItems(i) = Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemString(ctCombo, i)
                    Next i
                    ' Call the ListAndChoose process
                    iStat = GetComboInput(sPromptTemp, sCurSel, sItems, f1, sHelp, sResult)
                    ' Handle the result
                    If iStat = 1 Then
                        ' The answer is matched back by text to the first item with equal text.
                        ' With no match, the selection stays as it was.
                        For i = 0 To ctCombo.Items.Count - 1
                            If Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemString(ctCombo, i) = sResult Then
                                ctCombo.SelectedIndex = i
                                Exit For
                            End If
                        Next i
                    Else
                        ' Cancel on one element stops the rest of the array and returns 2.
                        Exit For ' Quit the for loop
                    End If
                End If
            Next j
        Else
            ctCombo = CType(Utils2.GetControlByName(f1, sName), System.Windows.Forms.ComboBox)
            If ctCombo.Items.Count = 0 Then
                'If there's nothing to choose from, set to no selection
                ctCombo.SelectedIndex = -1
            Else
                ' Insert the array of choices
                ReDim sItems(ctCombo.Items.Count - 1)
                ' Unlike the array branch, a single combo prompts even when it has just one item.
                For i = 0 To ctCombo.Items.Count - 1
                    sItems(i) = ctCombo.Items(i).ToString
                Next i
                sCurSel = Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemString(ctCombo, ctCombo.SelectedIndex)
                ' The prompt goes out as stored, so index placeholders in it are not replaced for
                ' a single control.
                iStat = GetComboInput(sPrompt, sCurSel, sItems, f1, sHelp, sResult)
                If iStat = 1 Then
                    For i = 0 To ctCombo.Items.Count - 1
                        If ctCombo.Items(i).ToString = sResult Then
                            ctCombo.SelectedIndex = i
                            Exit For
                        End If
                    Next i
                End If
            End If
        End If
        DoComboStep = iStat
    End Function

    '****************************************************
    '*  Procedure to process a single step in
    '*  the step-by-step input process reading an input
    '*  from an Option button.
    '****************************************************
    Public Function DoOptionStep(ByRef f1 As System.Windows.Forms.Form, ByRef sName As String, ByRef sPrompt As String, ByRef sHelp As String) As Short
        'NOTE - This function is very confusing because it connects pairs of buttons
        ' which go to the Boolean input prompt. The names of the buttons must follow
        ' convention in the database, with the first button in alphabetical order 
        ' first in the name, e.g. Commercial/Industrial, Center/Outside.
        ' Option pairs are issued in pairs from the database. This means the 
        ' menu programming has to first get the value from the option button which
        ' is selected, then transpose the true/false giving and false for the second 
        ' option, then pass to the input dialog which can handle pairs. This change 
        ' makes the input dialog work more like a check box (tick/cross) than an option
        ' (first one/second one).
        Dim sLabel1, sLabel2 As String
        Dim bOpt1 As Boolean
        Dim iStat, iResults As Short
        ' Get starting value and names of buttons
        Dim optThisOpt As System.Windows.Forms.RadioButton = CType(Utils2.GetControlByName(f1, sName), System.Windows.Forms.RadioButton)
        sLabel1 = optThisOpt.Text
        bOpt1 = optThisOpt.Checked
        If sLabel1 = "Commercial" Then sLabel2 = "Industrial"

        'get the result: 1 picks this button's option (the first), 2 the other
        iStat = getOptionInput(sPrompt, sLabel1, sLabel2, bOpt1, f1, sHelp, iResults)

        If iStat = 1 Then optThisOpt.Checked = (iResults = 1)
        'And return status
        DoOptionStep = iStat
    End Function

	'****************************************************
	'*  Procedure to process a single step in
	'*  the step-by-step input process reading an input
	'*  from a single text input box.
	'****************************************************
	Public Function DoTextStep(ByRef f1 As System.Windows.Forms.Form, ByRef sName As String, ByRef sPrompt As String, ByRef sHelp As String) As Short
        ' Errors are skipped. If the control lookup fails, no prompt runs and the return value
        ' stays 0, which does not stop the sequence.
        On Error Resume Next
		Dim sLabel, sResult, sPromptTemp As String
		Dim i As Short
		Dim ctText As System.Windows.Forms.TextBox
        Dim ctTextArray As Microsoft.VisualBasic.Compatibility.VB6.BaseControlArray

		If Utils.IsControlArray(f1, sName) Then
            ctTextArray = Utils2.GetControlArrayByName(f1, sName)
            For i = ctTextArray.LBound To ctTextArray.UBound()
                ctText = CType(Utils2.GetControlFromArray(ctTextArray, i), System.Windows.Forms.TextBox)
                sLabel = ctText.Text
                sPromptTemp = ReplaceMultiIndex(sPrompt, i)
                ' MaxLength must fit a Short: at most 32767, which is the TextBox default.
                DoTextStep = GetTextInput(sPromptTemp, sLabel, f1, sHelp, sResult, CShort(ctText.MaxLength))
                If DoTextStep = 1 Then
                    ctText.Text = sResult
                Else
                    ' Cancel on one element stops the rest of the array, and the function returns
                    ' 2.
                    Exit For
                End If
            Next i
        Else
            ctText = CType(Utils2.GetControlByName(f1, sName), System.Windows.Forms.TextBox)
            sLabel = ctText.Text
            ' MaxLength narrows implicitly to Short here, with the same 32767 limit.
            DoTextStep = GetTextInput(sPrompt, sLabel, f1, sHelp, sResult, ctText.MaxLength)
            If DoTextStep = 1 Then ctText.Text = sResult
        End If
    End Function

	'****************************************************
	'*  Procedure to process a single step in
	'*  the step-by-step input process reading an input
	'*  from a multi-line text input box.
	'****************************************************
	Public Function DoMultiTextStep(ByRef f1 As System.Windows.Forms.Form, ByRef sName As String, ByRef sPrompt As String, ByRef sHelp As String) As Short
        On Error Resume Next
		Dim sLabel, sResult, sPromptTemp As String
		Dim i As Short
		Dim ctText As System.Windows.Forms.TextBox
        Dim ctTextArray As Microsoft.VisualBasic.Compatibility.VB6.BaseControlArray

		If Utils.IsControlArray(f1, sName) Then
            ctTextArray = Utils2.GetControlArrayByName(f1, sName)
            For i = ctTextArray.LBound To ctTextArray.UBound()
                ctText = CType(Utils2.GetControlFromArray(ctTextArray, i), System.Windows.Forms.TextBox)
                sLabel = ctText.Text
                sPromptTemp = ReplaceMultiIndex(sPrompt, i)
                ' The same Short limit on MaxLength applies as for single-line text.
                DoMultiTextStep = GetMultiTextInput(sPromptTemp, sLabel, f1, sHelp, sResult, CShort(ctText.MaxLength))
                If DoMultiTextStep = 1 Then
                    ctText.Text = sResult
                Else
                    Exit For
                End If
            Next i
        Else
            ctText = CType(Utils2.GetControlByName(f1, sName), System.Windows.Forms.TextBox)
            sLabel = ctText.Text
            DoMultiTextStep = GetMultiTextInput(sPrompt, sLabel, f1, sHelp, sResult, ctText.MaxLength)
            If DoMultiTextStep = 1 Then ctText.Text = sResult
        End If
    End Function

	'****************************************************
	'*  Procedure to process a single step in
	'*  the step-by-step input process reading an input
	'*  from a checkbox.
	'****************************************************
	Public Function DoCheckStep(ByRef f1 As System.Windows.Forms.Form, ByRef sName As String, ByRef sPrompt As String, ByRef sHelp As String) As Short
        On Error Resume Next
		Dim sPromptTemp, sCaption As String
		Dim bCurSel, bResult As Boolean
		Dim i As Short
		Dim ctCheck As System.Windows.Forms.CheckBox
        Dim ctCheckArray As Microsoft.VisualBasic.Compatibility.VB6.BaseControlArray

		If Utils.IsControlArray(f1, sName) Then
            ctCheckArray = Utils2.GetControlArrayByName(f1, sName)
            For i = ctCheckArray.LBound To ctCheckArray.UBound()
                ctCheck = CType(Utils2.GetControlFromArray(ctCheckArray, i), System.Windows.Forms.CheckBox)
                ' Indeterminate is treated as unchecked.
                bCurSel = ctCheck.CheckState = System.Windows.Forms.CheckState.Checked
                sPromptTemp = ReplaceMultiIndex(sPrompt, i)
                sCaption = ctCheck.Text
                DoCheckStep = GetCheckInput(sPromptTemp, sCaption, bCurSel, f1, sHelp, bResult)
                If DoCheckStep = 1 Then
                    ' A confirmed answer always leaves the box Checked or Unchecked, never
                    ' Indeterminate.
                    ctCheck.CheckState = IIf(bResult, 1, 0)
                Else
                    Exit For
                End If
            Next i
        Else
            ctCheck = CType(Utils2.GetControlByName(f1, sName), System.Windows.Forms.CheckBox)
            sCaption = ctCheck.Text
            bCurSel = ctCheck.CheckState = System.Windows.Forms.CheckState.Checked
            DoCheckStep = GetCheckInput(sPrompt, sCaption, bCurSel, f1, sHelp, bResult)
            If DoCheckStep = 1 Then ctCheck.CheckState = IIf(bResult, 1, 0)
        End If
    End Function

    '****************************************************
    '*  Procedure to process a single step in
    '*  the step-by-step input process reading an input
    '*  from a MaskEdBox input box.
    '****************************************************
    Public Function DoMaskEdBoxStep(ByRef f1 As System.Windows.Forms.Form, ByRef sName As String, ByRef sPrompt As String, ByRef sHelp As String) As Short
        On Error Resume Next
        Dim sLabel, sResult, sPromptTemp As String
        Dim i As Short
        Dim ctMaskedEdBox As System.Windows.Forms.MaskedTextBox
        Dim ctMaskedEdBoxArray As Microsoft.VisualBasic.Compatibility.VB6.BaseControlArray

        If Utils.IsControlArray(f1, sName) Then
            ctMaskedEdBoxArray = Utils2.GetControlArrayByName(f1, sName)
            For i = ctMaskedEdBoxArray.LBound To ctMaskedEdBoxArray.UBound()
                ctMaskedEdBox = CType(Utils2.GetControlFromArray(ctMaskedEdBoxArray, i), System.Windows.Forms.MaskedTextBox)
                sLabel = ctMaskedEdBox.Text
                sPromptTemp = ReplaceMultiIndex(sPrompt, i)
                ' The same Short limit applies to MaxLength. The prompt is the plain text form, so
                ' the mask is applied only when the result is written to Text below.
                DoMaskEdBoxStep = GetMaskEdBoxInput(sPromptTemp, sLabel, f1, sHelp, sResult, CShort(ctMaskedEdBox.MaxLength))
                If DoMaskEdBoxStep = 1 Then
                    ctMaskedEdBox.Text = sResult
                Else
                    Exit For
                End If
            Next i
        Else
            ctMaskedEdBox = CType(Utils2.GetControlByName(f1, sName), System.Windows.Forms.MaskedTextBox)
            sLabel = ctMaskedEdBox.Text
            DoMaskEdBoxStep = GetMaskEdBoxInput(sPrompt, sLabel, f1, sHelp, sResult, ctMaskedEdBox.MaxLength)
            If DoMaskEdBoxStep = 1 Then ctMaskedEdBox.Text = sResult
        End If
    End Function

	'*****************************************************
	'*  Function to contain the step by step input process
	'*  for SPC menu entry.
	'*  Inputs:
	'*    f1 - the form to process
	'*****************************************************
	Public Function ProcessStepByStep(ByRef f1 As System.Windows.Forms.Form) As Short
        Dim bIsVisible As Boolean
		Dim ctl As System.Windows.Forms.Control
		Dim ctArray As Microsoft.VisualBasic.Compatibility.VB6.BaseControlArray
		Dim fldType As GlobalVars.FormFieldType
		Dim strTemp, formName, ctrlName, promptText, manualRef As String
		Dim i As Short
		Dim rst As New ADODB.Recordset
		Dim cmd As New ADODB.Command

		' 1 means the sequence ran to the end, or no rows matched. Only a cancelled step sets 2.
		ProcessStepByStep = 1

		' Read the field data from the database.
        formName = "SELECT s.* FROM StepByStep s, Forms f WHERE s.FormID = f.ID AND "
        formName = formName & "f.Name = ? ORDER BY s.ID"
		cmd.ActiveConnection = GlobalVars.WorkingDatabase
		cmd.CommandText = formName
		cmd.Parameters.Append(cmd.CreateParameter("FormName", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, f1.Name))
		rst.Open(cmd)

		' Step through the records
		Do While Not rst.EOF

			' Get the field type
			fldType = CType(rst.Fields("FieldType").Value, CALRENEX.GlobalVars.FormFieldType)
			' Name and Prompt are assigned straight to String, so neither column may be Null.
			ctrlName = rst.Fields("Name").Value
			promptText = rst.Fields("Prompt").Value
			' Every step uses GlobalVars.sManualDir as its help reference. When it is nonblank,
			' all prompts take the modeless path.
			manualRef = GlobalVars.sManualDir

			' Place the cursor on the appropriate field
			If Utils.IsControlArray(f1, ctrlName) Then
                ctArray = Utils2.GetControlArrayByName(f1, ctrlName)
                ' For a control array, only the element at LBound decides visibility and receives
                ' focus.
                ctl = Utils2.GetControlFromArray(ctArray, ctArray.LBound)
				' A field is skipped when its direct container is hidden, when it is disabled or
				' hidden, or when its Tag is "ReadOnly".
				bIsVisible = (ctl.Parent.Visible And ctl.Enabled And ctl.Visible) And (ctl.Tag <> "ReadOnly")
			Else
                ' There is no error handler in this function, so a control name from the table
                ' that is not on f1 raises an error here.
                ctl = Utils2.GetControlByName(f1, ctrlName)
				bIsVisible = (ctl.Parent.Visible And ctl.Enabled And ctl.Visible) And (ctl.Tag <> "ReadOnly")
			End If

			' Do this if the parent form is visible
			If (bIsVisible) Then
				' Show the field to be processed
				ctl.Focus()
				' Now call the appropriate processing function
				' according to the field type.
				Select Case fldType
					' FieldType values not listed below get no prompt, but focus still moves past
					' them.
					Case GlobalVars.FormFieldType.FIELD_COMBO
                        If DoComboStep(f1, ctrlName, promptText, manualRef) = 2 Then
                            'If cancelled, get out of the whole thing
                            ProcessStepByStep = 2
                            ' Jumping to EndSubroutine skips the remaining rows and still closes
                            ' the recordset.
                            GoTo EndSubroutine
                        End If

                    Case GlobalVars.FormFieldType.FIELD_OPTION
                        If DoOptionStep(f1, ctrlName, promptText, manualRef) = 2 Then
                            'If cancelled, get out of the whole thing
                            ProcessStepByStep = 2
                            GoTo EndSubroutine
                        End If
				Case GlobalVars.FormFieldType.FIELD_TEXT
                        If DoTextStep(f1, ctrlName, promptText, manualRef) = 2 Then
                            'If cancelled, get out of the whole thing
                            ProcessStepByStep = 2
                            GoTo EndSubroutine
                        End If

					Case GlobalVars.FormFieldType.FIELD_CHECK
                        If DoCheckStep(f1, ctrlName, promptText, manualRef) = 2 Then
                            'If cancelled, get out of the whole thing
                            ProcessStepByStep = 2
                            GoTo EndSubroutine
                        End If

					Case GlobalVars.FormFieldType.FIELD_MULTI_TEXT
                        If DoMultiTextStep(f1, ctrlName, promptText, manualRef) = 2 Then
                            'If cancelled, get out of the whole thing
                            ProcessStepByStep = 2
                            GoTo EndSubroutine
                        End If

                    Case GlobalVars.FormFieldType.FIELD_MASK
                        If DoMaskEdBoxStep(f1, ctrlName, promptText, manualRef) = 2 Then
                            'If cancelled, get out of the whole thing
                            ProcessStepByStep = 2
                            GoTo EndSubroutine
                        End If

                End Select
				' Set focus to the next field.
				Application.DoEvents()
				Try
					' GetNextControl returns Nothing past the last control in tab order. The
					' exception from Focus is caught so the loop carries on.
					f1.GetNextControl(ctl, True).Focus()
                Catch ex As System.Exception
                    f1.GetNextControl(ctl, True)
				End Try
			End If
			' Move to the next field
			rst.MoveNext()
		Loop

' This is reached both on cancel and after the last row, so the recordset is closed on both paths.
EndSubroutine:
		rst.Close()

	End Function


    '*****************************************************
    '*  Function ReplaceMultiIndex
    '*      Replaces constant data fields with the appropriate index value.
    '*  Inputs:
    '*      BasePrompt - The supplied as the prompt in the database.
    '*      idx        - The array index.
    '*  Outputs:
    '*  Returns:
    '*      The substituted prompt.
    '*****************************************************
    Public Function ReplaceMultiIndex(ByRef BasePrompt As String, ByRef Idx As Short) As String
        Dim s As String

        ' Copy the base prompt string.
        s = Replace(BasePrompt, "<INDEX>", Idx + 1)
        s = Replace(s, "<INDEX1>", Idx - 1)
        ' For Idx 0 the day number is 2, for Idx 5 it is 7, and for Idx 6 it wraps to 1.
        s = Replace(s, "<WEEKDAY>", Utils.DayName((Idx + 1) Mod 7 + 1))
        ' <Existing|Proposed> and <MONTH> use Idx as given, not Idx + 1.
        s = Replace(s, "<Existing|Proposed>", Utils.ExistOrProposed(Idx))
        s = Replace(s, "<MONTH>", Utils.DMonthName(Idx))
        ' Idx 0 gives 15%, Idx 1 gives 20%, and Idx 3 gives 30%.
        s = Replace(s, "<OP_OPT>", ((Idx + 3) * 5) & "%")

        ReplaceMultiIndex = s

    End Function

    ''' <summary>
    ''' This widens the drop-down list to fit its longest item, measured in the combo's font, and
    ''' never makes it narrower than the combo itself.
    ''' </summary>
    Private Sub ResizeDropdown(ByRef ctrl As System.Windows.Forms.ComboBox)
        Dim g As System.Drawing.Graphics = ctrl.CreateGraphics()
        Dim longestLength As Long = ctrl.Size.Width()
        Dim i As Integer
        For i = 0 To ctrl.Items.Count - 1
            longestLength = Math.Max(longestLength, g.MeasureString(CStr(ctrl.Items(i)), ctrl.Font).Width)
        Next
        ' The measured Single width is rounded to a whole number. A 120-wide combo whose longest
        ' item measures 180.4 gets a drop-down width of 180.
        ctrl.DropDownWidth = longestLength
        g.Dispose()
    End Sub

End Module
