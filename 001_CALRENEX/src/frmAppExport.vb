' Exports the current project's application submittal in one of four ways, picked by option
' buttons: save to a database file, e-mail it, preview it, or e-mail it to the project's utility.
' cmdOK_Click acts on whichever option is checked. The e-mail and utility paths call SaveToDB,
' which copies a template database and fills it from the working database, and then SaveToHTML,
' which writes an .htm report in the same folder. These two helpers store their output paths in
' form fields, and cmdOK_Click joins those paths into the attachment list for the e-mail form.
' Preview and utility submission first write totals into the Project record through
' UpdateSubmittalData, and the caller must set iProjID before showing the form.
Option Strict Off
Option Explicit On

Imports ADODB
Imports Microsoft.VisualBasic.Compatibility.VB6
Public Class frmAppExport
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Project being exported. It is used for file names, lookups and the Project record update.
    ''' </summary>
    Public iProjID As Short
    ''' <summary>
    ''' Parent passed to ShowSubmittal by the preview and utility paths.
    ''' </summary>
    Public fParentForm As System.Windows.Forms.Form
    ''' <summary>
    ''' Output paths recorded by SaveToDB and SaveToHTML. SaveToDB sets its path only on success,
    ''' while SaveToHTML sets its path even if report generation failed.
    ''' </summary>
    Dim sMDBFile, sHTMLFile As String

    ''' <summary>
    ''' Registers this form as the shared default instance, either while that instance is being
    ''' built or when this form's class declares the program entry point. A failing reflection
    ''' lookup is ignored.
    ''' </summary>
    Sub New()

        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The path and address boxes start disabled. The CheckedChanged handlers below enable them
        ' when their option is chosen.
        txtSaveToFile.Enabled = False
        cmdBrowse.Enabled = False
        txtEmail.Enabled = False

    End Sub
    ''' <summary>
    ''' Leaves no submittal option checked, so pressing OK without choosing one shows the prompt at
    ''' the end of cmdOK_Click.
    ''' </summary>
    Private Sub frmAppExport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        SetFormColors(Me)

        PositionForm(Me, True)

        optEmailMDB.Checked = False
        ' Both extension groups default to .mdx. The "select an extension" checks in cmdOK_Click
        ' only fire if neither button in a group is checked.
        optEmailMDX.Checked = True
        optUtilityMDB.Checked = False
        optUtilityMDX.Checked = True

        ' The extension buttons stay disabled until their parent option enables them.
        optEmailMDB.Enabled = False
        optEmailMDX.Enabled = False
        optUtilityMDB.Enabled = False
        optUtilityMDX.Enabled = False

        optSaveToFile.Checked = False
        optEmail.Checked = False
        optPreview.Checked = False
        optSubmitToUtility.Checked = False

        txtSaveToFile.Text = ""
        txtEmail.Text = ""


    End Sub

    Private Sub frmAppExport_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed

        ' Pairs with PositionForm in Load so the window reopens where it was left.
        SavePosition(Me, True)

    End Sub
    Private Sub optSaveToFile_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSaveToFile.CheckedChanged
        cmdBrowse.Enabled = optSaveToFile.Checked
        txtSaveToFile.Enabled = optSaveToFile.Checked
        ' Focus is moved on both checking and unchecking the option.
        txtSaveToFile.Focus()
    End Sub

    Private Sub optEmail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optEmail.CheckedChanged
        txtEmail.Enabled = optEmail.Checked
        txtEmail.Focus()
        ' The e-mail extension choice is only editable while the e-mail option is chosen.
        optEmailMDB.Enabled = optEmail.Checked
        optEmailMDX.Enabled = optEmail.Checked
    End Sub
    Private Sub optSubmitToUtility_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSubmitToUtility.CheckedChanged

        optUtilityMDB.Enabled = optSubmitToUtility.Checked
        optUtilityMDX.Enabled = optSubmitToUtility.Checked

    End Sub
    Private Sub cmdBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click

        Dim sFile As String

        ' Proposes "<trimmed project name>-<level name>.mdb". For example, project " Plant A " at
        ' a level named "X" gives "Plant A-X.mdb".
        sFile = Trim(LookupProjectName(iProjID)) & "-" & SubmitLevelName(iSubmitLevel) & ".mdb"

        sFile = getSubmittalFile(sFile)

        ' An empty result from getSubmittalFile leaves the current text unchanged.
        If sFile <> "" Then
            txtSaveToFile.Text = sFile
        End If

    End Sub
    Private Sub txtEmail_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEmail.KeyPress

        ' Pressing Enter in the address box acts as if OK were clicked.
        If e.KeyChar = Chr(13) Or e.KeyChar = vbCrLf Or e.KeyChar = Chr(10) Then

            cmdOK.PerformClick()
        End If
    End Sub
    Private Sub txtSaveToFile_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSaveToFile.KeyPress
        ' Pressing Enter in the path box acts as if OK were clicked.
        If e.KeyChar = Chr(13) Or e.KeyChar = vbCrLf Or e.KeyChar = Chr(10) Then

            cmdOK.PerformClick()
        End If
    End Sub
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        Dim sTo, sFile, sFilename, sUtilityEmail, sProgramName As String


        ' The subject line depends on the default incentive program. The one program type named
        ' here gets an empty subject, and every other type gets the fixed prefix followed by the
        ' program's Name.
        sProgramName = LookupStringField("Type", "IncentiveProgram", "ID=" & iDefaultIncentiveProgram, "", Nothing)

        If sProgramName = "Statewide Customized Offering" Then
            sFilename = ""
        Else
            sFilename = "Application for Energy Efficiency Partnership - " & LookupStringField("Name", "IncentiveProgram", "ID=" & iDefaultIncentiveProgram, "", Nothing)
        End If


        If optSaveToFile.Checked = True Then

            ' Save-to-file writes only the database. No report is written and no totals are
            ' stamped.
            sFile = Trim(txtSaveToFile.Text)

            If sFile = "" Then

                MsgBox("You need to specify a file to save. Press the Browse button first.", MsgBoxStyle.Exclamation, "CALRENEX")

            Else
                SaveToDB(sFile)
                Me.Close()

            End If
        ElseIf optEmail.Checked = True Then

            sTo = Trim(txtEmail.Text)
            If sTo = "" Then
                MsgBox("You need to specify an E-Mail to send the Application.", MsgBoxStyle.Exclamation, "CALRENEX")


            ElseIf optEmailMDB.Checked = False And optEmailMDX.Checked = False Then

                MsgBox("You need to select and extension for the database file.", MsgBoxStyle.Exclamation, "CALRENEX")

            Else

                ' The e-mail file goes in sDocDir with the chosen extension, for example sDocDir &
                ' "Plant A-X.mdx".
                sFile = sDocDir & Trim(LookupProjectName(iProjID)) & "-" & SubmitLevelName(iSubmitLevel)
                If optEmailMDB.Checked = True Then
                    sFile = sFile & ".mdb"
                Else
                    sFile = sFile & ".mdx"
                End If

                ' SaveToDB sets sMDBFile and SaveToHTML sets sHTMLFile. Both must run before the
                ' attachment list is built.
                ' A failed copy or open has been reported; the dialog stays open for another try.
                If Not SaveToDB(sFile) Then Exit Sub
                SaveToHTML(sFile)
                ' Attachments are separated by semicolons: the database, the report, and the logo
                ' from the application folder.
                frmAppEmail.DefInstance.txtAttachment.Text = sMDBFile & ";" & sHTMLFile & ";" & GetPath() & "\CCTLogo.gif"
                frmAppEmail.DefInstance.txtTo.Text = sTo
                ' Here the recipient can still be edited, unlike the utility path, which locks it.
                frmAppEmail.DefInstance.txtTo.Enabled = True
                frmAppEmail.DefInstance.txtSubject.Text = sFilename
                frmAppEmail.DefInstance.ShowDialog()

                Me.Close()
            End If

        ElseIf optPreview.Checked = True Then

            Me.UpdateSubmittalData(iProjID)

            ' Called with no connection, unlike SaveToDB, which passes an open one.
            CopyFromWorkingDB(Nothing)


            ' The preview name ends in .html, which differs from the .htm name that SaveToHTML
            ' produces.
            sFile = sDocDir & Trim(LookupProjectName(iProjID)) & "-" & SubmitLevelName(iSubmitLevel) & ".html"
            ShowSubmittal(fParentForm, sFile, iProjID, ApplicationState.APP_NEW)

            ' Hides this form and pumps messages until the viewer is hidden, so this form closes
            ' only after the preview ends.
            Me.Visible = False
            Do While frmSubmitViewer.DefInstance.Visible = True
                System.Windows.Forms.Application.DoEvents()
            Loop
            Me.Close()


        ElseIf optSubmitToUtility.Checked = True Then


            If optUtilityMDB.Checked = False And optUtilityMDX.Checked = False Then

                MsgBox("You need to select and extension for the database file.", MsgBoxStyle.Exclamation, "CALRENEX")


            Else

                ' perform the submit to utility option

                ' lookup the utility's email address
                sUtilityEmail = LookupStringField("Email", "Utility", "ID=" & ProjectID2UtilityID(iProjID), "", Nothing)

                ' If the violation check fails, the form closes without stamping totals or writing
                ' any file.
                If Not bCheckSubmittalViolations(iProjID, CShort(iSubmitLevel)) Then
                    Me.Close()
                Else
                    Me.UpdateSubmittalData(iProjID)

                    ' The utility file always gets .mdx. The MDB/MDX choice is only checked for a
                    ' selection.
                    sFile = sDocDir & Trim(LookupProjectName(iProjID)) & "-" & SubmitLevelName(iSubmitLevel) & ".mdx"

                    If Not SaveToDB(sFile) Then Exit Sub
                    SaveToHTML(sFile)

                    ' The recipient is fixed to the utility's stored address.
                    frmAppEmail.DefInstance.txtTo.Enabled = False
                    frmAppEmail.DefInstance.txtTo.Text = sUtilityEmail
                    frmAppEmail.DefInstance.txtSubject.Text = sFilename

                    frmAppEmail.DefInstance.txtAttachment.Text = sMDBFile & ";" & sHTMLFile & ";" & GetPath() & "\CCTLogo.gif"

                    frmAppEmail.DefInstance.ShowDialog()

                    ' bCancelled is read from the e-mail form's default instance after this form
                    ' closes. The reminder and the report view appear only when the e-mail was not
                    ' cancelled.
                    Me.Close()

                    If Not frmAppEmail.DefInstance.bCancelled Then


                        MsgBox("You should print and sign a hard copy.  Submit the original and 2 copies to your Statewide Customized Offering Utility Administrator (refer to Table 1-9 of the 2005 SPC Procedures Manual for mailing address).", MsgBoxStyle.OkOnly, "CALRENEX")
                        ShowSubmittal(fParentForm, sHTMLFile, iProjID, ApplicationState.APP_NEW)
                    End If
                End If

            End If

        Else
            MsgBox("Select an application submittal option first.", MsgBoxStyle.Exclamation, "CALRENEX")
        End If


    End Sub


    ''' <summary>
    ''' Returns True after the template is copied, opened and filled. It returns False after showing
    ''' a message, and in that case sMDBFile is left unchanged.
    ''' </summary>
    Private Function SaveToDB(ByVal sFile As String) As Boolean

        Dim cn As Connection

        cn = New Connection

        Err.Clear()
        ' The file starts as a copy of the DEFAULT_SUBMITTAL_FILE template in sDBDir and replaces
        ' any existing file at sFile. A missing template or a locked target is reported below.
        On Error Resume Next
        FileCopy(sDBDir & DEFAULT_SUBMITTAL_FILE, sFile)
        ' Clear the error bit in case the file didn't exist
        If Err.Number > 0 Then
            MsgBox(Err.Description, MsgBoxStyle.OkOnly, "CALRENEX")
            Err.Clear()

            SaveToDB = False

            Exit Function
        End If
        ' Restores normal error handling, so later failures in this method raise instead of
        ' passing silently.
        On Error GoTo 0

        ' Resets the copied file's attributes so that OpenDatabase can write to it.
        SetAttr(sFile, FileAttribute.Normal)
        If OpenDatabase(cn, sFile) = False Then

            MsgBox("An error has occurred while attempting to create the application submittal file. Please try again.", MsgBoxStyle.Exclamation, "CALRENEX")
            SaveToDB = False
            Exit Function

        End If

        ' Fills the new file from the working database through the open connection, then closes
        ' that connection.
        CopyFromWorkingDB(cn)

        cn.Close()
        cn = Nothing

        sMDBFile = sFile
        SaveToDB = True

    End Function
    ''' <summary>
    ''' All errors are suppressed here. The result is never assigned, so it is always False, and
    ''' callers ignore it.
    ''' </summary>
    Private Function SaveToHTML(ByVal sFile As String) As Boolean

        On Error Resume Next

        Dim sPath As String


        Able(Me, False)

        sPath = sFile
        ' Trims characters until the path ends in a backslash, so "C:\Docs\P-X.mdx" becomes
        ' "C:\Docs\". sFile must contain a backslash.
        Do While Strings.Right(sPath, 1) <> "\"
            sPath = Strings.Left(sPath, Len(sPath) - 1)
        Loop


        ' Puts a copy of the logo in the same folder as the report.
        FileCopy(GetPath() & "\CCTLogo.gif", sPath & "CCTLogo.gif")

        System.Windows.Forms.Application.DoEvents()
        ' Swaps a .mdb or .mdx extension (in any case) for .htm, or appends .htm otherwise. For
        ' example, "P-X.MDX" becomes "P-X.htm" and "P-X.dat" becomes "P-X.dat.htm".
        If LCase(Strings.Right(sFile, 4)) = ".mdb" Or LCase(Strings.Right(sFile, 4)) = ".mdx" Then
            sFile = Strings.Left(sFile, Len(sFile) - 4) & ".htm"
        Else
            sFile = sFile & ".htm"
        End If


        'UPGRADE_WARNING: Dir has a new behavior. Click for more: 'ms-help://MS.VSCC.v98/dv_commoner/local/redirect.htm?keyword="9B7D5ADD-D8FE-4819-A36C-6DEC3998A169"'
        If Dir(sFile) Then
            ' Removes any earlier report before it is generated again.
            Kill(sFile)
        End If

        GenerateReport(sFile, iProjID, ApplicationState.APP_NEW)
        ' Generation errors are discarded, and sHTMLFile is still set.
        If Err.Number > 0 Then
            Err.Clear()
        End If

        System.Windows.Forms.Application.DoEvents()
        sHTMLFile = sFile
        bModified = True

    End Function
    ''' <summary>
    ''' Does nothing for levels other than application and installation. For those two levels it
    ''' sums the measures linked to the project through ProjectMeasure and writes today's date and
    ''' the totals into the matching columns of the Project row.
    ''' </summary>
    Private Sub UpdateSubmittalData(ByRef iProjectID As Short)

        Dim sDate As String
        Dim oProj As Recordset
        Dim oRS As Recordset
        Dim sSQL As String
        Dim dSavedKW, dSavedKWh, dSavedTherm, dIncentive As Double


        If iSubmitLevel = SubmittalLevel.SUBMIT_APP Then


            ' Mark the current Project as an application. This will make it appear on the correct
            ' status report.
            sDate = DateString

            sSQL = "SELECT SUM(m.SavedKW) as SumKW, SUM(m.SavedKWh) as SumKWh, SUM(m.SavedTherm) as SumTherm, SUM(m.Incentive) as SumIncentive"
            sSQL = sSQL & " FROM Measure m, ProjectMeasure pm WHERE pm.ProjectID=" & iProjectID
            sSQL = sSQL & " AND m.ID=pm.MeasureID"
            oRS = WorkingDatabase.Execute(sSQL)

            ' The defaults of zero are kept if the sum query returns no row.
            If Not oRS.EOF Then
                'UPGRADE_WARNING: Couldn't resolve default property of object oRS("SumKW"). Click for more: 'ms-help://MS.VSCC.v98/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                dSavedKW = SafeCDbl(oRS("SumKW"))
                'UPGRADE_WARNING: Couldn't resolve default property of object oRS("SumKWh"). Click for more: 'ms-help://MS.VSCC.v98/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                dSavedKWh = SafeCDbl(oRS("SumKWh"))
                'UPGRADE_WARNING: Couldn't resolve default property of object oRS("SumTherm"). Click for more: 'ms-help://MS.VSCC.v98/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                dSavedTherm = SafeCDbl(oRS("SumTherm"))
                'UPGRADE_WARNING: Couldn't resolve default property of object oRS("SumIncentive"). Click for more: 'ms-help://MS.VSCC.v98/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                dIncentive = SafeCDbl(oRS("SumIncentive"))
            End If
            oRS.Close()


            ' Incentives from MeasureDemand rows linked to the project are added to the measure
            ' incentive. For example, 1000 + 250 stores 1250 in AppIncentive.
            sSQL = "SELECT SUM(md.Incentive) as SumIncentive"
            sSQL = sSQL & " FROM MeasureDemand md, ProjectMeasure pm WHERE pm.ProjectID=" & iProjectID
            sSQL = sSQL & " AND md.ID=pm.MeasureID"
            oRS = WorkingDatabase.Execute(sSQL)

            If Not oRS.EOF Then
                'UPGRADE_WARNING: Couldn't resolve default property of object oRS("SumIncentive"). Click for more: 'ms-help://MS.VSCC.v98/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                dIncentive = dIncentive + SafeCDbl(oRS("SumIncentive"))
            End If
            oRS.Close()


            sSQL = "SELECT * FROM Project WHERE ID=" & iProjectID
            oProj = New Recordset
            ' A dynamic cursor with optimistic locking lets the field assignments below be written
            ' back by Update.
            oProj.Open(sSQL, WorkingDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            If Not oProj.EOF Then
                oProj.Fields("AppSubmitDate").Value = sDate
                oProj.Fields("AppSavedKW").Value = dSavedKW
                oProj.Fields("AppSavedKWh").Value = dSavedKWh
                oProj.Fields("AppSavedTherm").Value = dSavedTherm
                oProj.Fields("AppIncentive").Value = dIncentive

                oProj.Update()

            End If
            oProj.Close()


        ElseIf iSubmitLevel = SubmittalLevel.SUBMIT_INSTALL Then


            sDate = DateString

            ' Totals for installation report
            sSQL = "SELECT SUM(m.SavedKW) as SumKW, SUM(m.SavedKWh) as SumKWh, SUM(m.SavedTherm) as SumTherm, SUM(m.Incentive) as SumIncentive"
            ' At installation level, totals come from InstallMeasure, and no demand incentive is
            ' added.
            sSQL = sSQL & " FROM InstallMeasure m, ProjectMeasure pm WHERE pm.ProjectID=" & iProjectID
            sSQL = sSQL & " AND m.ID=pm.MeasureID"
            oRS = WorkingDatabase.Execute(sSQL)

            If Not oRS.EOF Then
                'kw, kwh, therms
                dSavedKW = SafeCDbl(oRS("SumKW"))
                dSavedKWh = SafeCDbl(oRS("SumKWh"))
                dSavedTherm = SafeCDbl(oRS("SumTherm"))
                dIncentive = SafeCDbl(oRS("SumIncentive"))
            End If
            oRS.Close()

            sSQL = "SELECT * FROM Project WHERE ID=" & iProjectID
            oProj = New Recordset
            oProj.Open(sSQL, WorkingDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            If Not oProj.EOF Then
                oProj.Fields("InstallSubmitDate").Value = sDate
                oProj.Fields("InstallSavedKW").Value = dSavedKW
                oProj.Fields("InstallSavedKWh").Value = dSavedKWh
                oProj.Fields("InstallSavedTherm").Value = dSavedTherm
                oProj.Fields("InstallIncentive").Value = dIncentive

                oProj.Update()

            End If
            oProj.Close()

        End If

    End Sub

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click
        ' Opens help with an empty topic.
        HandleHelpButton(Me, "")
    End Sub
End Class
