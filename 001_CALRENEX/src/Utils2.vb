' Helpers for Windows Forms screens. They find controls by a case-insensitive name with a
' depth-first search through nested containers, fetch tooltips and control arrays from a form's
' public members by reflection, and late-bind calls to a form's public DoFormDisplay or
' DoInputSteps method. The module also validates numeric ranges with a message box and focus
' return, widens combo box drop-downs, and reads the desktop colour depth through GDI.
' SetFormColors uses GetControlByName for its fixed header labels, then walks the child controls,
' calling itself for panels, user controls and group boxes.
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.Reflection

Module Utils2

    ''' <summary>
    ''' Index values passed to GetDeviceCaps in GetColorDepth to ask for the number of colour planes
    ''' and the bits per pixel.
    ''' </summary>
    Private Const PLANES As Integer = 14
    Private Const BITSPIXEL As Integer = 12

    Private Declare Function GetDeviceCaps Lib "gdi32" (ByVal hdc As Integer, ByVal nIndex As Integer) As Integer
    Private Declare Function GetDC Lib "user32" (ByVal hWnd As Integer) As Integer
    Private Declare Function ReleaseDC Lib "user32" (ByVal hWnd As Integer, ByVal hdc As Integer) As Integer

    ''' <summary>
    ''' If no control matches, GetControlByName returns Nothing and setting Text raises a
    ''' NullReferenceException.
    ''' </summary>
    Public Sub SetLabelCaption(ByVal f1 As System.Windows.Forms.Form, ByVal sLabelName As String, ByVal sNewCaption As String)
        Dim lbl As System.Windows.Forms.Control
        lbl = GetControlByName(f1, sLabelName)
        lbl.Text = sNewCaption
    End Sub

    ' ----------------------------------------
    ' -- Loop through the form's controls and find
    ' -- matching control name and return control object.
    ' -- sName = the name of the control
    ' ----------------------------------------
    Public Function GetControlByName(ByVal frm1 As System.Windows.Forms.Form, ByVal sName As String) As System.Windows.Forms.Control
        Dim ctl1 As System.Windows.Forms.Control
        Dim ctl2nd As System.Windows.Forms.Control
        Dim iRes As Long
        Dim iControls As Long
        Dim Result As System.Windows.Forms.Control
        ' loop through all the controls
        ' recursive call GetAControl if the found control has
        ' child control(s)
        For Each ctl1 In frm1.Controls

            ' String.Compare with ignoreCase True, so a search for "LBLTITLE" matches a control
            ' named lblTitle; the first match in depth-first order wins.
            iRes = String.Compare(ctl1.Name, sName, True)
            If iRes = 0 Then

                Result = ctl1
                Exit For

            End If
            ' A child's own subtree is searched before its later siblings; if the recursion
            ' returns Nothing, the scan continues with the next sibling.
            iControls = ctl1.Controls.Count
            If iControls > 0 Then

                ctl2nd = GetContainedControlByName(ctl1, sName)

                If Not ctl2nd Is Nothing Then
                    Result = ctl2nd
                    Exit For

                End If
            End If
        Next ctl1
        ' Result is never assigned when nothing matches, so the function returns Nothing.
        Return Result
    End Function

    ''' <summary>
    ''' Same search as GetControlByName but rooted at a control. For form &gt; Panel1 &gt; GroupBox2
    ''' &gt; txtA, GetControlByName checks Panel1, this call checks GroupBox2, and a nested call
    ''' finds txtA.
    ''' </summary>
    Private Function GetContainedControlByName(ByVal ctl1 As System.Windows.Forms.Control, ByVal sName As String) As System.Windows.Forms.Control
        Dim ctl2 As System.Windows.Forms.Control
        Dim ctl2nd As System.Windows.Forms.Control
        Dim iRes As Long
        Dim iControls As Long
        Dim Result As System.Windows.Forms.Control
        ' loop through all the controls
        ' recursive call GetAControl if the found control has
        ' child control(s)
        For Each ctl2 In ctl1.Controls

            iRes = String.Compare(ctl2.Name, sName, True)
            If iRes = 0 Then

                Result = ctl2

                Exit For

            End If

            iControls = ctl2.Controls.Count
            If iControls > 0 Then

                ctl2nd = GetContainedControlByName(ctl2, sName)

                If Not ctl2nd Is Nothing Then
                    Result = ctl2nd


                    Exit For

                End If
            End If
        Next ctl2
        Return Result
    End Function

    Public Function GetToolTipByName(ByVal f1 As System.Windows.Forms.Form, ByVal sName As String) As System.Windows.Forms.ToolTip
        Dim Prop As System.Reflection.PropertyInfo
        Dim Fld As System.Reflection.FieldInfo
        Dim Result As System.Windows.Forms.ToolTip
        Result = Nothing

        'Fields
        For Each Fld In f1.GetType.GetFields()

            If Fld.FieldType.Equals(GetType(System.Windows.Forms.ToolTip)) Then
                If String.Compare(Fld.Name, sName, True) = 0 Then
                    ' A matching field that holds Nothing leaves Result as Nothing, so the
                    ' property search below still runs.
                    Result = CType(Fld.GetValue(f1), System.Windows.Forms.ToolTip)
                    Exit For
                End If
            End If
        Next

        'properties

        If Result Is Nothing Then
            ' Properties are searched only when no field produced a tooltip, so a field wins over
            ' a property of the same name.
            For Each Prop In f1.GetType.GetProperties()
                If Prop.PropertyType.Equals(GetType(System.Windows.Forms.ToolTip)) Then
                    If String.Compare(Prop.Name, sName, True) = 0 Then
                        Result = CType(Prop.GetValue(f1, Nothing), System.Windows.Forms.ToolTip)
                        Exit For
                    End If
                End If
            Next
        End If

        Return Result
    End Function


    Public Function GetControlArrayByName(ByVal f1 As System.Windows.Forms.Form, ByVal sName As String) As Microsoft.VisualBasic.Compatibility.VB6.BaseControlArray
        Dim ctlArray As Microsoft.VisualBasic.Compatibility.VB6.BaseControlArray = Nothing
        Dim formType As Type = f1.GetType

        If (Not formType Is Nothing) Then
            ' GetProperty(sName) is case-sensitive and finds public members only; a missing
            ' property yields Nothing.
            Dim ctlArrayProp As PropertyInfo = formType.GetProperty(sName)

            If (Not ctlArrayProp Is Nothing) Then
                ' A value that is not a BaseControlArray raises an InvalidCastException.
                ctlArray = CType(ctlArrayProp.GetValue(f1, Nothing), Microsoft.VisualBasic.Compatibility.VB6.BaseControlArray)
            End If
        End If

        Return ctlArray
    End Function

    Public Function GetControlFromArray(ByVal ca As Microsoft.VisualBasic.Compatibility.VB6.BaseControlArray, ByVal idx As Short) As System.Windows.Forms.Control
        Dim baseControlArrayType As Type = ca.GetType()
        ' Reads the Item getter of the array's runtime type and invokes it with idx as the only
        ' index argument; a result that is not a Control raises an InvalidCastException.
        Dim snip As MethodInfo = baseControlArrayType.GetProperty("Item").GetGetMethod()
        Return CType(snip.Invoke(ca, New Object() {idx}), System.Windows.Forms.Control)
    End Function


    Public Sub CallDoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short, ByVal frm As System.Windows.Forms.Form)
        Dim objFrmType As Type
        ' The ByRef values are copied into a new array, so changes DoFormDisplay makes to its
        ' arguments do not reach the caller's variables.
        Dim argArray() As Object = New Object() {iProjID, iSponID, iSiteID, iMeasID}

        objFrmType = frm.GetType
        ' The form must have a public instance DoFormDisplay accepting these four arguments;
        ' otherwise InvokeMember throws a MissingMethodException.
        objFrmType.InvokeMember("DoFormDisplay", BindingFlags.InvokeMethod Or _
            BindingFlags.Public Or BindingFlags.Instance, Nothing, frm, argArray)

    End Sub

    Public Sub CallDoInputSteps(ByRef frm As System.Windows.Forms.Form)
        ' A Nothing argument array makes InvokeMember call the parameterless DoInputSteps.
        Dim argArray() As Object = Nothing
        Dim frmType As Type = frm.GetType

        frmType.InvokeMember("DoInputSteps", BindingFlags.InvokeMethod Or _
            BindingFlags.Public Or BindingFlags.Instance, Nothing, frm, argArray)
    End Sub

    ' Purpose : Validates a value against a range of values
    Public Function ValidateRange(ByVal Value As Double, ByVal LowerLimit As Double, ByVal UpperLimit As Double, _
                                  ByVal AllowZero As Boolean, ByVal RangeMessage As String, Optional ByRef FocusControl As System.Windows.Forms.Control = Nothing) As Boolean

        ' Allow for zero special case

        If AllowZero Then
            ' With limits 1 to 10, a Value of 0 passes here but fails in the Else branch, and 12
            ' fails in both branches.
            If Value <> 0 And (Value < LowerLimit Or Value > UpperLimit) Then
                ' Show range message
                MsgBox(RangeMessage, , "CALRENEX")
                ' Focus moves only after the modal message box is dismissed.
                If Not FocusControl Is Nothing Then FocusControl.Focus()
                Return False
            End If
        Else
            If (Value < LowerLimit Or Value > UpperLimit) Then
                ' Show range message
                MsgBox(RangeMessage, , "CALRENEX")
                If Not FocusControl Is Nothing Then FocusControl.Focus()
                Return False
            End If
        End If

        ' All valid

        Return True
    End Function

    Public Sub AdjustDropDownWidth(ByRef ctrl As ComboBox)
        Dim graphic As Graphics = ctrl.CreateGraphics
        Dim i As Integer
        ' Starting from the box's own width keeps the drop-down at least as wide as the control.
        Dim maxWidth As Long = ctrl.Size.Width
        For i = 0 To ctrl.Items.Count - 1
            ' Each item is converted with CStr and measured in the combo's font. For a 100-pixel
            ' box whose longest item measures 140.6, CLng rounds to 141 and the drop-down becomes
            ' 166.
            maxWidth = CLng(Math.Max(CSng(maxWidth), graphic.MeasureString(CStr(ctrl.Items(i)), ctrl.Font).Width))
        Next i
        ctrl.DropDownWidth = CInt(maxWidth + 25)
        ' Clears any text highlighted in the edit portion.
        ctrl.SelectionLength = 0
        graphic.Dispose()
    End Sub

    Public Function GetColorDepth() As Short
        Dim iIDC As Integer
        Dim iPlanes As Short
        Dim iBitsPerPixel As Short
        Dim iColorDepth As Short

        Try
            ' Get the Device Context for the desktop
            iIDC = GetDC(0)
            ' Get the color planes and bits per pixel in the desktop’s display
            iPlanes = CShort(GetDeviceCaps(iIDC, PLANES))
            iBitsPerPixel = CShort(GetDeviceCaps(iIDC, BITSPIXEL))
            ' Release the Device Context(DC) for use by other apps
            ReleaseDC(0, iIDC)
        Catch ex As Exception
            ' Fallback used when a call fails: 1 plane × 8 bits gives a depth of 8.
            iPlanes = 1
            iBitsPerPixel = 8
        End Try
        ' A typical display with 1 plane and 32 bits per pixel gives 32.
        iColorDepth = CShort(iPlanes * iBitsPerPixel)
        Return iColorDepth
    End Function

    Public Sub SetFormColors(ByRef Frm As System.Windows.Forms.Control)
        ' ARGB integers compared with Color.ToArgb. Labels already coloured BISQUE, and text boxes
        ' coloured BISQUE or GRAY, get the result background instead of the normal one.
        Const BISQUE As Integer = -2039584
        Const GRAY As Integer = -8355712
        Dim ctrl As System.Windows.Forms.Control
        Dim lNumericBack As Integer

        ' With this in effect, a missing named control leaves ctrl as Nothing and the failing
        ' assignment is skipped. In recursive calls Frm is a container rather than a Form, so the
        ' casts fail and only the colouring of Frm itself and the child loop apply.
        On Error Resume Next
        ' In recursive calls this line colours the nested container itself before its children.
        Frm.BackColor = FormBackColor(iDefaultUtility)

        ctrl = GetControlByName(CType(Frm, Form), "lblSubmitLevel")

        ctrl.BackColor = HeaderFooterBackColor(iDefaultUtility)

        ctrl = GetControlByName(CType(Frm, Form), "lblFormTitle")
        ctrl.BackColor = HeaderFooterBackColor(iDefaultUtility)

        ctrl = GetControlByName(CType(Frm, Form), "lblSheetID")
        ctrl.BackColor = HeaderFooterBackColor(iDefaultUtility)
        ctrl = GetControlByName(CType(Frm, Form), "lblProjName")
        ctrl.BackColor = HeaderFooterBackColor(iDefaultUtility)
        ctrl = GetControlByName(CType(Frm, Form), "lblProjSponsor")
        ctrl.BackColor = HeaderFooterBackColor(iDefaultUtility)



        Dim i As Short
        ' Option buttons named _optMethod_0 through _optMethod_2 get the label colours.
        For i = 0 To 2

            ctrl = GetControlByName(CType(Frm, Form), "_optMethod_" & CStr(i))
            ctrl.BackColor = LabelBackColor(iDefaultUtility)
            ctrl.ForeColor = LabelForeColor(iDefaultUtility)

        Next i


        ' Only direct children are visited here; nesting is handled by the recursive call for
        ' panels, user controls and group boxes. The ElseIf order decides which branch a control
        ' takes.
        For Each ctrl In Frm.Controls
            If TypeOf ctrl Is Label Then
                lNumericBack = ctrl.BackColor.ToArgb
                If lNumericBack = BISQUE Then
                    ctrl.BackColor = LabelResultBackColor(iDefaultUtility)
                    ctrl.ForeColor = ctrl.ForeColor
                Else
                    ctrl.BackColor = LabelBackColor(iDefaultUtility)
                    ctrl.ForeColor = LabelForeColor(iDefaultUtility)
                End If

            ElseIf TypeOf ctrl Is TextBox Then
                lNumericBack = ctrl.BackColor.ToArgb
                If lNumericBack = BISQUE Or lNumericBack = GRAY Then
                    ctrl.BackColor = LabelResultBackColor(iDefaultUtility)
                End If
            ElseIf TypeOf ctrl Is Button Then
                ctrl.BackColor = SystemColors.Control
                ctrl.ForeColor = SystemColors.ControlText
            ElseIf TypeOf ctrl Is RadioButton Then
                ctrl.BackColor = LabelBackColor(iDefaultUtility)
                ctrl.ForeColor = LabelForeColor(iDefaultUtility)
            ElseIf TypeOf ctrl Is CheckBox Then
                ctrl.BackColor = LabelBackColor(iDefaultUtility)
                ctrl.ForeColor = LabelForeColor(iDefaultUtility)
            ElseIf TypeOf ctrl Is Panel Or TypeOf ctrl Is UserControl Or TypeOf ctrl Is EngageAPI.DataControls.EngageGroupBox Then
                ' The recursive call sets this container's BackColor and its children's colours;
                ' only its ForeColor is set here.
                SetFormColors(ctrl)
                ctrl.ForeColor = LabelForeColor(iDefaultUtility)
            ElseIf TypeOf ctrl Is DataGridView Then
                ctrl.BackColor = FormBackColor(iDefaultUtility)
                CType(ctrl, DataGridView).BackgroundColor = FormBackColor(iDefaultUtility)
                CType(ctrl, DataGridView).ColumnHeadersDefaultCellStyle.BackColor = FormBackColor(iDefaultUtility)
                CType(ctrl, DataGridView).ColumnHeadersDefaultCellStyle.ForeColor = LabelForeColor(iDefaultUtility)
                CType(ctrl, DataGridView).RowsDefaultCellStyle.ForeColor = SystemColors.ControlText
                CType(ctrl, DataGridView).RowsDefaultCellStyle.SelectionForeColor = SystemColors.ControlText
            ElseIf ctrl.Controls.Count > 0 Then
                ' fraHeader and the three footer frames get the header/footer colour; Frame1 gets
                ' the form background.
                If ctrl.Name = "fraHeader" Or ctrl.Name = "fraFooter1" Or ctrl.Name = "fraFooter2" Or ctrl.Name = "fraFooter3" Then
                    ctrl.BackColor = HeaderFooterBackColor(iDefaultUtility)
                ElseIf ctrl.Name = "Frame1" Then 'OriginalCCT Frame that the logo is on
                    ctrl.BackColor = FormBackColor(iDefaultUtility)
                Else
                    If TypeOf ctrl Is RadioButton Then
                        ctrl.BackColor = LabelBackColor(iDefaultUtility)
                        ctrl.ForeColor = LabelForeColor(iDefaultUtility)
                    Else
                        ctrl.BackColor = FormBackColor(iDefaultUtility)
                    End If

                End If

            End If
        Next ctrl


    End Sub

    ' Return the first instance of one control on the form
    Public Function GetControlByType(ByVal frm1 As System.Windows.Forms.Form, ByVal sName As String) As System.Windows.Forms.Control
        Dim ctl1 As System.Windows.Forms.Control
        Dim Result As System.Windows.Forms.Control

        ' loop through all the controls
        For Each ctl1 In frm1.Controls


            ' Returns the first direct child that is a Label, in Controls collection order,
            ' without descending into containers; Nothing when there is none.
            If TypeOf ctl1 Is System.Windows.Forms.Label Then

                Result = ctl1


                Exit For

            End If

        Next

        Return Result
    End Function


End Module
