' Collects the shared helpers the forms call for lookups, combo lists, text and unit conversions,
' input filtering, downloads and window handling. Most of them read global settings (project year,
' default utility, program type, incentive program) and query the shared WorkingDatabase, or
' FinalDatabase in one case. SetDefaultProjectYear picks those databases and the blank submittal
' name for a year, so it has to run before any helper that queries them. Many builders come in
' pairs with a reverse mapping, such as CalcMethodID2Name with CalcMethodName2ID or
' EndUseTypeIDToStr with EndUseTypeStrToID, and the text one writes is what the other parses back.
' Placement of windows is shared through SavePosition and PositionForm, and the manual and
' submittal viewers open over the calling form.
Option Strict Off
Option Explicit On

Imports Microsoft.Win32
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Module Utils
	''' <summary>
	''' Declared with a ByRef Byte so MakeNewGUID can pass one element of its byte array as the
	''' start of the 16-byte buffer the call fills.
	''' </summary>
	Public Declare Function CoCreateGuid Lib "ole32" (ByRef pguid As Byte) As Integer

	Public Const RPC_S_UUID_NO_ADDRESS As Short = 1739
	Public Const RPC_S_UUID_LOCAL_ONLY As Short = 1824
	Public Const S_OK As Short = 0


	''' <summary>
	''' Index handed to SetWindowLong in SetWindowAbove. Writing a window handle at this index makes
	''' that window the owner of the front form, and an owned window stays above its owner.
	''' </summary>
	Private Const GWL_HWNDPARENT As Short = (-8)

	''' <summary>
	''' This is the ANSI entry point with Integer handles. Callers pass Handle.ToInt32, so every
	''' window handle here travels as a 32-bit value.
	''' </summary>
	Private Declare Function SetWindowLong Lib "user32"  Alias "SetWindowLongA"(ByVal hwnd As Integer, ByVal nIndex As Integer, ByVal dwNewLong As Integer) As Integer
	''' <summary>
	''' GetDiskFreeSpaceA fills the four ByRef counts for a root path and returns nonzero on
	''' success. getDiskSpaceRemaining treats a zero return as failure and leaves its own result at
	''' 0.
	''' </summary>
	Private Declare Function apiDiskFreeSpace Lib "kernel32"  Alias "GetDiskFreeSpaceA"(ByVal lpRootPathName As String, ByRef lpSectorsPerCluster As Integer, ByRef lpBytesPerSector As Integer, ByRef lpNumberOfFreeClusters As Integer, ByRef lpTotalNumberOfClusters As Integer) As Integer
	''' <summary>
	''' Compared directly with the value getDiskSpaceRemaining returns, in the same units, before
	''' getSubmittalFile accepts a destination.
	''' </summary>
	Private Const c_REQ_DISK_SPACE As Integer = 1200
	' Boiler size classes (Btu/h)
	Private Const c_BTUPHR_BOILER_GT_300K As Double = 300000
	Private Const c_BTUPHR_BOILER_GT_2p5M As Double = 2500000


	''' <summary>
	''' Each value picks one of the four caps in SafeMaxDateTime. The alias names only repeat the
	''' four base values: TYPE_HOUR, DTINT, DATETIME_HOURSDAY and HOURS_INPUT all equal HOURPERYEAR
	''' and are checked against 8760.
	''' </summary>
	Public Enum DateTimeType
		HOURPERDAY = 1
		DAYPERWEEK = 2
		WEEKPERYEAR = 3
		HOURPERYEAR = 4
		HOURS_A_DAY = HOURPERDAY
		HOURS_PER_DAY = HOURPERDAY
		DAYS_A_WEEK = DAYPERWEEK
		DAYS_PER_WEEK = DAYPERWEEK
		WEEKS_A_YEAR = WEEKPERYEAR
		WEEKS_PER_YEAR = WEEKPERYEAR
		HoursPerYear = HOURPERYEAR
		TYPE_HOUR = HOURPERYEAR
		DTINT = HOURPERYEAR
		DATETIME_HOURSDAY = HOURPERYEAR
		HOURS_INPUT = HOURPERYEAR
	End Enum

    ''' <summary>
    ''' Computes the free clusters divided by 1024, times sectors per cluster, times bytes per
    ''' sector, which is the free bytes divided by 1024. Example: 2048 free clusters of 8 sectors at
    ''' 512 bytes gives 2048/1024 × 8 × 512 = 8192. When the API call fails, nothing is assigned and
    ''' 0 is returned, which getSubmittalFile reads as too little space.
    ''' </summary>
    Public Function getDiskSpaceRemaining(ByVal sDriveChar As String) As Double
        Dim sDrive As String
        Dim lpTotalNumberOfClusters, lpSectorsPerCluster, lpBytesPerSector, lpNumberOfFreeClusters As Integer
        Dim spaceMB, spaceKB As Double

        ' The single drive letter becomes a root path such as "C:\", the form GetDiskFreeSpaceA
        ' expects.
        sDrive = sDriveChar & ":\"

        If apiDiskFreeSpace(sDrive, lpSectorsPerCluster, lpBytesPerSector, lpNumberOfFreeClusters, lpTotalNumberOfClusters) Then
            spaceKB = lpNumberOfFreeClusters / 1024
            spaceMB = lpSectorsPerCluster * lpBytesPerSector * spaceKB
        End If

        Return spaceMB
    End Function

	''' <summary>
	''' Shows the save dialog seeded with sDefaultFN and returns the chosen path once its drive has
	''' at least c_REQ_DISK_SPACE free. Cancelling exits with no value assigned, and any runtime
	''' error jumps to Except with the same result, so the caller receives Nothing in both cases.
	''' Callers must therefore test for an empty result before generating anything.
	''' </summary>
	Public Function getSubmittalFile(ByRef sDefaultFN As String) As String
		On Error GoTo Except
		
		Dim iDiskSpace As Double
		Dim sDefaultFile As String

		' The dialog is the one owned by the start screen's default instance. The title, filter
		' and file name set here stay on that shared dialog after the call.
		With frmStartScreen.DefInstance.SaveFileDialog1
			.Title = "Generate Submittal..."
            .Filter = "Custom Calculation Tool Database (*.mdb; *.mdx)|*.mdb;*.mdx|All Files (*.*)|*.*"
			.FileName = sDefaultFN

			Do
				If .ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Function
				' Only the first character of the chosen path is taken as the drive letter, so the
				' space check assumes the path begins with a drive letter.
				iDiskSpace = getDiskSpaceRemaining(Left(.FileName, 1))
				If iDiskSpace >= c_REQ_DISK_SPACE Then
					Exit Do
				Else
                    ' Reports the shortfall as the threshold minus the measured space, divided by
                    ' 1024; with 1000 measured, the message shows 200/1024, about 0.195. The loop
                    ' then reopens the dialog so the user can choose another place or free space.
                    MsgBox("Your disk requires an additional " & VB6.Format((c_REQ_DISK_SPACE - iDiskSpace) / 1024) & "k to generate a submittal.  Either insert a new disk, select a new destination, or erase files.", MsgBoxStyle.Information, "CALRENEX")
				End If
			Loop
			
			getSubmittalFile = .FileName
		End With
		
Except: 
    End Function
	
    ''' <summary>
    ''' Maps the approach to two wordings split at 2004: before it "Calculated" and "Measured", from
    ''' it "M&amp;V not required" and "M&amp;V required". Any other value, including
    ''' APPROACH_UNKNOWN, reads "Unknown". ApproachName2ID accepts both wordings, so a label written
    ''' under either year still converts back.
    ''' </summary>
    Public Function ApproachID2Name(ByRef iApproach As GlobalVars.Approach) As String
        If GlobalVars.iProjectYear < 2004 Then
            If iApproach = GlobalVars.Approach.APPROACH_CALCULATED Then
                ApproachID2Name = "Calculated"
            ElseIf iApproach = GlobalVars.Approach.APPROACH_MEASURED Then
                ApproachID2Name = "Measured"
            Else
                ApproachID2Name = "Unknown"
            End If
        Else
            If iApproach = GlobalVars.Approach.APPROACH_CALCULATED Then
                ApproachID2Name = "M&V not required"
            ElseIf iApproach = GlobalVars.Approach.APPROACH_MEASURED Then
                ApproachID2Name = "M&V required"
            Else
                ApproachID2Name = "Unknown"
            End If
        End If
    End Function
	
    ''' <summary>
    ''' Reverse of ApproachID2Name. It accepts both eras' wordings plus the long statewide label for
    ''' the calculated approach. Matching is plain text equality, so any other text, including an
    ''' empty string or different spacing, yields APPROACH_UNKNOWN.
    ''' </summary>
    Public Function ApproachName2ID(ByRef sApproach As String) As GlobalVars.Approach
        If sApproach = "Calculated (Statewide Customized Offering)" Or sApproach = "Calculated" Or sApproach = "M&V not required" Then
            ApproachName2ID = GlobalVars.Approach.APPROACH_CALCULATED
        ElseIf sApproach = "Measured" Or sApproach = "M&V required" Then
            ApproachName2ID = GlobalVars.Approach.APPROACH_MEASURED
        Else
            ApproachName2ID = GlobalVars.Approach.APPROACH_UNKNOWN
        End If
    End Function
	
    ''' <summary>
    ''' Two labels for the approach choice, calculated first and measured second. The wording uses
    ''' the same 2004 split as ApproachID2Name, so each entry maps back through ApproachName2ID.
    ''' CopyArray hands the caller its own copy.
    ''' </summary>
    Public Function ApproachStrArr() As String()
        Dim arrApproach(1) As String
        If GlobalVars.iProjectYear < 2004 Then
            arrApproach(0) = "Calculated"
            arrApproach(1) = "Measured"
        Else
            arrApproach(0) = "M&V not required"
            arrApproach(1) = "M&V required"
        End If

        ApproachStrArr = VB6.CopyArray(arrApproach)
    End Function

    ''' <summary>
    ''' Twelve program labels in display order: nine SPC years from 2001 to 2009, two CCT years and
    ''' a final CALRENEX entry. The array literal is built afresh on each call.
    ''' </summary>
    Public Function ProgramYearStrArr() As String()
        Dim arrYear() As String = {"SPC 2001", "SPC 2002", "SPC 2003", "SPC 2004", _
                                   "SPC 2005", "SPC 2006", "SPC 2007", "SPC 2008", "SPC 2009", _
                                   "CCT 2010", "CCT 2011", "CALRENEX"}
        ProgramYearStrArr = arrYear

    End Function

	''' <summary>
	''' Gives text such as "Project Year 2005". SetDefaultProjectYear stores it in
	''' sCurrentDatabaseFile, which SetFormHeader puts into each form's title bar.
	''' </summary>
	Public Function ProjectYear2Str(ByVal iYear As Short) As String
		ProjectYear2Str = "Project Year " & CStr(iYear)
	End Function

	''' <summary>
	''' Sets the global blank-submittal name and points both database globals at the year. 2001 uses
	''' "Blank.MDB", while any other year puts the year into the name, e.g. 2005 gives
	''' "Blank2005.MDB". It has to run before helpers that query WorkingDatabase or FinalDatabase
	''' for that year's data.
	''' </summary>
	Public Sub SetDefaultProjectYear(ByVal iYear As Short)
		If iYear = 2001 Then
			DEFAULT_SUBMITTAL_FILE = "Blank.MDB"
			SetFinalDataBasebyYear(iYear)
			SetWorkingDataBasebyYear(iYear)
			sCurrentDatabaseFile = ProjectYear2Str(iYear)
		Else
			DEFAULT_SUBMITTAL_FILE = "Blank" & CStr(iYear) & ".MDB"
			SetFinalDataBasebyYear(iYear)
			SetWorkingDataBasebyYear(iYear)
			sCurrentDatabaseFile = ProjectYear2Str(iYear)
		End If
	End Sub

	''' <summary>
	''' Any year outside 2001 to 2011, including 0 and years after 2012, falls to Working2012. An
	''' unrecognised year therefore uses the newest working database instead of raising an error.
	''' </summary>
	Public Sub SetWorkingDataBasebyYear(ByVal iYear As Short)
		Select Case iYear
			Case 2001
				WorkingDatabase = Working2001
			Case 2002
				WorkingDatabase = Working2002
			Case 2003
				WorkingDatabase = Working2003
			Case 2004
				WorkingDatabase = Working2004
			Case 2005
				WorkingDatabase = Working2005
			Case 2006
				WorkingDatabase = Working2006
			Case 2007
				WorkingDatabase = Working2007
			Case 2008
				WorkingDatabase = Working2008
			Case 2009
				WorkingDatabase = Working2009
			Case 2010
				WorkingDatabase = Working2010
			Case 2011
				WorkingDatabase = Working2011
            Case Else
                WorkingDatabase = Working2012
        End Select
	End Sub

	''' <summary>
	''' Uses the same year rule as SetWorkingDataBasebyYear for the final database. Both are called
	''' together in SetDefaultProjectYear so the two globals refer to the same year.
	''' </summary>
	Public Sub SetFinalDataBasebyYear(ByVal iYear As Short)
		Select Case iYear
			Case 2001
				FinalDatabase = Final2001
			Case 2002
				FinalDatabase = Final2002
			Case 2003
				FinalDatabase = Final2003
			Case 2004
				FinalDatabase = Final2004
			Case 2005
				FinalDatabase = Final2005
			Case 2006
				FinalDatabase = Final2006
			Case 2007
				FinalDatabase = Final2007
			Case 2008
				FinalDatabase = Final2008
			Case 2009
				FinalDatabase = Final2009
			Case 2010
				FinalDatabase = Final2010
			Case 2011
				FinalDatabase = Final2011
            Case Else
                FinalDatabase = Final2012
        End Select
	End Sub

	Private HelpFiles As String = "Customized 3.0 Software Instructions.pdf"
    ''' <summary>
    ''' Each row pairs a section label shown in the manual list with a path below the manual
    ''' directory. ManualSectionToStrArr lists column 0 in row order and getManualSection finds
    ''' column 1 by label, so each label must be unique within its table.
    ''' </summary>
    Private Manual_12_PGE(,) As Object = New Object(,) {{"S1. Policy", "UnifiedManual\Customized 1.0 Policy.pdf"}, _
                                               {"S2. Energy Savings", "UnifiedManual\Customized 2.0 Energy Savings.pdf"}, _
                                               {"S3. Demand Response", "UnifiedManual\Customized 3.0 Demand Response - PG&E.pdf"}, _
                                               {"A. Sample Agreement", "UnifiedManual\App A Sample Agreement.pdf"}, _
                                               {"B. Table of Standard Fixture Wattages", "UnifiedManual\App B Standard Fixture Watts.pdf"}, _
                                               {"C. Minimum Equipment Efficiency Standards", "UnifiedManual\App C Min Equipment Efficiency.pdf"}, _
                                               {"D. Building Descriptions", "UnifiedManual\App D Building Descriptions.pdf"}, _
                                               {"E. Approved LED Lighting", "UnifiedManual\App E Approved LED Lighting.pdf"}, _
                                               {"F. LED Lamps and Qualification Process", "UnifiedManual\App F LED Lamps and Qualification Process.pdf"}, _
                                               {"Summary of Offering Rules", "UnifiedManual\Customized Summary of Program Rules.pdf"}, _
                                               {"2012 Application Forms", "PGE\2012 PGE app forms.pdf"}}

    ''' <summary>
    ''' BELRAVEL table: the same sections as the PG&amp;E table, except for its own demand response
    ''' file and no application forms row.
    ''' </summary>
    Private Manual_12_BELRAVEL(,) As Object = New Object(,) {{"S1. Policy", "UnifiedManual\Customized 1.0 Policy.pdf"}, _
                                   {"S2. Energy Savings", "UnifiedManual\Customized 2.0 Energy Savings.pdf"}, _
                                   {"S3. Demand Response", "UnifiedManual\Customized 3.0 Demand Response - BELRAVEL.pdf"}, _
                                   {"A. Sample Agreement", "UnifiedManual\App A Sample Agreement.pdf"}, _
                                   {"B. Table of Standard Fixture Wattages", "UnifiedManual\App B Standard Fixture Watts.pdf"}, _
                                   {"C. Minimum Equipment Efficiency Standards", "UnifiedManual\App C Min Equipment Efficiency.pdf"}, _
                                   {"D. Building Descriptions", "UnifiedManual\App D Building Descriptions.pdf"}, _
                                   {"E. Approved LED Lighting", "UnifiedManual\App E Approved LED Lighting.pdf"}, _
                                   {"F. LED Lamps and Qualification Process", "UnifiedManual\App F LED Lamps and Qualification Process.pdf"}, _
                                   {"Summary of Offering Rules", "UnifiedManual\Customized Summary of Program Rules.pdf"}}

    ''' <summary>
    ''' SDGE table: it has no demand response section and ends with three utility-specific form
    ''' rows.
    ''' </summary>
    Private Manual_12_SDGE(,) As Object = New Object(,) {{"S1. Policy", "UnifiedManual\Customized 1.0 Policy.pdf"}, _
                                   {"S2. Energy Savings", "UnifiedManual\Customized 2.0 Energy Savings.pdf"}, _
                                   {"A. Sample Agreement", "UnifiedManual\App A Sample Agreement.pdf"}, _
                                   {"B. Table of Standard Fixture Wattages", "UnifiedManual\App B Standard Fixture Watts.pdf"}, _
                                   {"C. Minimum Equipment Efficiency Standards", "UnifiedManual\App C Min Equipment Efficiency.pdf"}, _
                                   {"D. Building Descriptions", "UnifiedManual\App D Building Descriptions.pdf"}, _
                                   {"E. Approved LED Lighting", "UnifiedManual\App E Approved LED Lighting.pdf"}, _
                                   {"F. LED Lamps and Qualification Process", "UnifiedManual\App F LED Lamps and Qualification Process.pdf"}, _
                                   {"Summary of Offering Rules", "UnifiedManual\Customized Summary of Program Rules.pdf"}, _
                                   {"2012 EEBI Application", "SDGE\2012 SDGE EEBI app forms.pdf"}, _
                                   {"2012 Installation Report", "SDGE\2012 SDGE IR app forms.pdf"}, _
                                   {"2012 Operating Report", "SDGE\2012 SDGE OR app forms.pdf"}}

    ''' <summary>
    ''' Sections reached through the help buttons. getHelpManualSection uses this table whatever the
    ''' default utility is.
    ''' </summary>
    Private Manual_12_HELP(,) As Object = New Object(,) {{"S3. Software Instructions", "UnifiedManual\Customized 3.0 Software Instructions.pdf"}, _
                                                  {"First-Time Users Guide", "UnifiedManual\1st Time User Guide.pdf"}}

    ''' <summary>
    ''' Pairs each cooling tower fan type with its display text. It sits above TowerFanTypeStrings
    ''' because module fields initialise in declaration order, and the table must already exist when
    ''' the lookup is built from it.
    ''' </summary>
    Private ctft(,) As Object = New Object(,) {{GlobalVars.CoolingTowerFanType.NONE, "None"}, _
                                               {GlobalVars.CoolingTowerFanType.AXIAL, "Axial"}, _
                                               {GlobalVars.CoolingTowerFanType.PROPELLER, "Propeller"}, _
                                               {GlobalVars.CoolingTowerFanType.CENTRIFUGAL, "Centrifugal"}, _
                                               {GlobalVars.CoolingTowerFanType.SQUIRREL_CAGE, "Squirrel Cage"}}
    ''' <summary>
    ''' Two-way lookup built once from ctft. TowerFanTypeToStr reads text by type, and
    ''' TowerFanStrToType uses ReverseLookup to go from text to type.
    ''' </summary>
    Private TowerFanTypeStrings As BidirHashtable = New BidirHashtable(ctft)

    ''' <summary>
    ''' Returns the section labels for the manual list. A year of 0 falls back to the project year,
    ''' or to 2012 when no project year is set. Only 2012 has sections, so any other year yields the
    ''' single placeholder entry. Example: PG&amp;E in 2012 gives the eleven labels of Manual_12_PGE
    ''' in table order.
    ''' </summary>
    Public Function ManualSectionToStrArr(Optional ByVal iTempYear As Short = 0) As String()
        Dim arrSection As New ArrayList
        Dim i As Integer

        If iTempYear = 0 Then
            If GlobalVars.iProjectYear > 0 Then
                iTempYear = GlobalVars.iProjectYear
            Else
                iTempYear = 2012
            End If
        End If

        If iTempYear = 2012 Then
            ' There is no Case Else, so a default utility other than these four yields an empty
            ' array rather than the placeholder.
            Select Case iDefaultUtility
                Case GlobalVars.Utility.PGE
                    For i = 0 To Manual_12_PGE.GetUpperBound(0)
                        arrSection.Add(Manual_12_PGE(i, 0))
                    Next i
                Case GlobalVars.Utility.BELRAVEL
                    For i = 0 To Manual_12_BELRAVEL.GetUpperBound(0)
                        arrSection.Add(Manual_12_BELRAVEL(i, 0))
                    Next i
                Case GlobalVars.Utility.SDGE
                    For i = 0 To Manual_12_SDGE.GetUpperBound(0)
                        arrSection.Add(Manual_12_SDGE(i, 0))
                    Next i
                Case GlobalVars.Utility.UNKNOWN
                    arrSection.Add("<Currently no manual available>")
            End Select
        Else
            arrSection.Add("<Currently no manual available>")
        End If

        ManualSectionToStrArr = arrSection.ToArray(GetType(String))
    End Function

    ''' <summary>
    ''' Opens one manual section in the help viewer by looking up the label in the default utility's
    ''' 2012 table. An unknown label, utility or year shows a message instead. iTempYear is ByRef,
    ''' so a caller's variable that held 0 comes back holding the resolved year.
    ''' </summary>
    Public Sub getManualSection(ByRef sSection As String, ByRef Frm As System.Windows.Forms.Form, _
                                Optional ByRef iTempYear As Short = 0, Optional ByRef iPage As Short = 1)
        Dim PathName As String
        Dim HelpRef As BidirHashtable = Nothing

        PathName = String.Empty
        If iTempYear = 0 Then
            If GlobalVars.iProjectYear > 0 Then
                iTempYear = GlobalVars.iProjectYear
            Else
                iTempYear = 2012
            End If
        End If

        If iTempYear = 2012 Then
            Select Case iDefaultUtility
                Case GlobalVars.Utility.PGE
                    HelpRef = New BidirHashtable(Manual_12_PGE)
                Case GlobalVars.Utility.BELRAVEL
                    HelpRef = New BidirHashtable(Manual_12_BELRAVEL)
                Case GlobalVars.Utility.SDGE
                    HelpRef = New BidirHashtable(Manual_12_SDGE)
            End Select

            ' No table is built for UNKNOWN or other utilities, which leaves HelpRef Nothing and
            ' the path empty. If the lookup yields Nothing for a missing label, VB string
            ' comparison treats it as equal to String.Empty in the test below.
            If Not HelpRef Is Nothing Then PathName = HelpRef(sSection)
        End If

        If PathName = String.Empty Then
            MsgBox("This manual section is not yet available", MsgBoxStyle.Information, "CALRENEX")
            Exit Sub
        End If

        ' The calling form's placement is saved before the viewer appears, so the shared placement
        ' is current. SetWindowAbove then makes the calling form the viewer's owner, keeping the
        ' viewer in front of it.
        Call SavePosition(Frm, False)
        Call frmHelpViewer.DefInstance.LoadFile(AddManualDirectory(PathName, iTempYear))
        Call frmHelpViewer.DefInstance.ShowPage(iPage)
        Call frmHelpViewer.DefInstance.Show()
        Call SetWindowAbove(Frm, frmHelpViewer.DefInstance)
    End Sub

    ''' <summary>
    ''' Same flow as getManualSection, but the label is always looked up in Manual_12_HELP whatever
    ''' the utility. Only the year 2012 resolves to a file.
    ''' </summary>
    Public Sub getHelpManualSection(ByRef sSection As String, ByRef Frm As System.Windows.Forms.Form, Optional ByRef iTempYear As Short = 0, Optional ByRef iPage As Short = 1)
        Dim PathName As String
        Dim HelpRef As BidirHashtable = Nothing

        PathName = String.Empty
        If iTempYear = 0 Then
            If GlobalVars.iProjectYear > 0 Then
                iTempYear = GlobalVars.iProjectYear
            Else
                iTempYear = 2012
            End If
        End If

        If iTempYear = 2012 Then
            HelpRef = New BidirHashtable(Manual_12_HELP)

            If Not HelpRef Is Nothing Then PathName = HelpRef(sSection)
        End If

        If PathName = String.Empty Then
            MsgBox("This manual section is not yet available", MsgBoxStyle.Information, "CALRENEX")
            Exit Sub
        End If

        Call SavePosition(Frm, False)
        Call frmHelpViewer.DefInstance.LoadFile(AddManualDirectory(PathName, iTempYear))
        Call frmHelpViewer.DefInstance.ShowPage(iPage)
        Call frmHelpViewer.DefInstance.Show()
        Call SetWindowAbove(Frm, frmHelpViewer.DefInstance)
    End Sub

    ''' <summary>
    ''' Reads FullName from each Utility row in ID order into a three-slot array. A fourth row would
    ''' raise an index error, and fewer rows leave trailing Nothing entries. The caller receives a
    ''' copy.
    ''' </summary>
    Public Function UtilityToStrArr() As String()
        Dim arrConsumer(2) As String
        With WorkingDatabase.Execute("SELECT FullName FROM Utility ORDER BY ID")
            Dim i As Short = 0
            Do Until .EOF
                arrConsumer(i) = .Fields("FullName").Value
                .MoveNext()
                i = i + 1
            Loop
        End With

        UtilityToStrArr = VB6.CopyArray(arrConsumer)
    End Function

    ''' <summary>
    ''' Same pattern with two slots, holding the program types of one utility ordered by ID. More
    ''' than two matching rows would exceed the array.
    ''' </summary>
    Public Function ProgramTypeToStrArr(ByRef iUtilityID As Short) As String()
        Dim arrConsumer(1) As String
        With WorkingDatabase.Execute("SELECT FullName FROM ProgramType WHERE UtilityID=" & CStr(iUtilityID) & " ORDER BY ID")
            Dim i As Short = 0
            Do Until .EOF
                arrConsumer(i) = .Fields("FullName").Value
                .MoveNext()
                i = i + 1
            Loop
        End With

        ProgramTypeToStrArr = VB6.CopyArray(arrConsumer)
    End Function

    ''' <summary>
    ''' Adds GlobalVars.sManualDir in front unless the reference both contains a backslash and
    ''' starts with "Manual". Example: "UnifiedManual\App A Sample Agreement.pdf" starts with
    ''' "Unified" and so gets the prefix, while "Manual\x.pdf" is returned unchanged.
    ''' </summary>
    Public Function AddManualDirectory(ByRef sHelpRef As String, Optional ByRef iTempYear As Short = 0) As String
        If InStr(sHelpRef, "\") > 0 And sHelpRef.StartsWith("Manual") Then
            AddManualDirectory = sHelpRef
        Else
            AddManualDirectory = GlobalVars.sManualDir & sHelpRef
        End If
    End Function
	
	'Save this as the code for this function in case we decide to update
	'to be complient for multiple form update on a particular measure.
	Public Function CalcMeasureToStrArr() As String()
        ' Joins Measure through ProjectMeasure to Project and keeps the measures of the project ID
        ' written into the query text, in measure ID order.
        Dim sql As String = "SELECT m.Name, m.MeasureTypeID FROM Measure m, ProjectMeasure pm, Project p " & _
                            "WHERE m.ID = pm.MeasureID and pm.ProjectID = p.ID and p.ID = " & 0 & " ORDER BY m.ID"
        Dim rs As ADODB.Recordset

		Dim arrMeasure() As String
		Dim i As Short
		Dim sMeasure As String
		
		' Reads FinalDatabase, unlike most helpers here, which query WorkingDatabase.
		rs = FinalDatabase.Execute(sql)
		i = 0
		sMeasure = ""
		Do Until rs.EOF
			' The array is resized to i+1 slots on every row. A skipped row decrements i, so the
			' next row reuses the same slot. Example: rows "Pump", "Measure", "Fan" fill slot 0
			' with "Pump - " plus its type text and slot 1 with "Fan - " plus its type text.
			ReDim Preserve arrMeasure(i)
			If Not (Trim(rs.Fields.Item("Name").Value) = "Measure") And Not (Trim(rs.Fields.Item("Name").Value) = "") Then
				sMeasure = rs.Fields.Item("Name").Value & " - " & MeasureTypeIDToStr(rs.Fields("MeasureTypeID").Value)
				arrMeasure(i) = sMeasure
			Else
				i = i - 1
			End If
			i = i + 1
			rs.MoveNext()
		Loop
		rs.Close()
        CalcMeasureToStrArr = VB6.CopyArray(arrMeasure)
	End Function

    ''' <summary>
    ''' Lists measure-type names for a calc method and application type. Reference Tables offers a
    ''' fixed six types. Customized Calculation Tools offers a list that depends on the year band:
    ''' before 2003, 2003, 2004, and 2005 on. Any other calc method, or an application type not
    ''' named below, returns an empty array.
    ''' </summary>
    Public Function MeasureNamesToStrArr(ByVal CalcMethod As GlobalVars.CalcMethod, _
                                         ByVal Util As GlobalVars.Utility, _
                                         ByVal AppType As GlobalVars.ApplicationType, _
                                         Optional ByRef bIncludeOther As Boolean = True) As String()


        Dim arrCalcMeasure As New ArrayList

        Select Case CalcMethod
            Case GlobalVars.CalcMethod.METHOD_CALC_SAVINGS
                arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_LIGHTING))
                arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_RETRO_T5_LIGHTING))
                arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_LIGHTING_CONTROL))
                arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_HVAC))
                arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_INJ_MOLD))
                arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_GENERAL))
            Case GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS
                ' Only these three application types get the year-banded lists.
                ' BELRAVEL_PEAK_LIGHTING gets its single type further down.
                If (AppType = GlobalVars.ApplicationType.NORMAL_SPC) Or _
                            (AppType = GlobalVars.ApplicationType.ENERGY_CALCULATOR) Or _
                            (AppType = GlobalVars.ApplicationType.PGE_DR) Then
                    ' The bands are tested from the earliest, so the first true test wins.
                    ' Example: 2002 takes the first list, 2003 the second (which adds cool roof),
                    ' and 2004 the third.
                    If GlobalVars.iProjectYear < 2003 Then
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_LIGHTING))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_RETRO_T5_LIGHTING))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_LIGHTING_CONTROL))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_PVSD))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_HVAC))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_INJ_MOLD))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_CHILLER_VSD))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_MOTOR))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_AIR_COMP))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_BOILER))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_VSD))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_GENERAL))
                    ElseIf GlobalVars.iProjectYear < 2004 Then
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_LIGHTING))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_RETRO_T5_LIGHTING))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_LIGHTING_CONTROL))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_PVSD))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_COOLROOF))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_HVAC))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_INJ_MOLD))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_CHILLER_VSD))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_MOTOR))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_AIR_COMP))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_BOILER))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_VSD))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_GENERAL))
                    ElseIf GlobalVars.iProjectYear < 2005 Then
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_LIGHTING))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_RETRO_T5_LIGHTING))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_LIGHTING_CONTROL))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_PVSD))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_WET_CLEANING))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_HVAC))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_DEMAND_CONTROL_VENT))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_GARAGE_CO_SENSOR))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_BOILER))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_AIR_COMP))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_INJ_MOLD))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_PULSE_COOLING))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_MOTOR))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_DRIP_IRRIGATION))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_CHILLER_VSD))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_PUMP_OFF_CONTROL))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_WASTEWATER_RETRO))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_THERMAL_OXIDIZER))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_VSD))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_PROCESS_CHILLER))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_ECONO_CYCLE))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_DAIRY_PUMP))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_REFRIGERATED_TANK))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_GENERAL))
                    Else
                        ' From 2005 on, BELRAVEL's peak lighting type and the PG&E DR type go at the
                        ' top of the list when they apply.
                        If Util = GlobalVars.Utility.BELRAVEL Then
                            'only in BELRAVEL
                            arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_BELRAVEL_PEAK_LIGHTING))

                        End If

                        If (AppType = GlobalVars.ApplicationType.PGE_DR) Then
                            arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_PGE_DR))
                        End If


                        ' The optional BELRAVEL and PG&E DR entries come before lighting, so a
                        ' given type's position in the list shifts by up to two between utilities
                        ' and application types. Match entries by name, not by index.
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_LIGHTING))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_RETRO_T5_LIGHTING))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_LIGHTING_CONTROL))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_REFRIGERATED_TANK))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_COOLROOF))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_PVSD))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_RAPID_CLOSE_DOORS))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_WET_CLEANING))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_HVAC))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_DEMAND_CONTROL_VENT))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_GARAGE_CO_SENSOR))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_BOILER))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_AIR_COMP))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_INJ_MOLD))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_PULSE_COOLING))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_MOTOR))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_DRIP_IRRIGATION))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_STEAM_TRAP))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_COOLING_TOWER_VSD))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_CHILLER_VSD))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_PUMP_OFF_CONTROL))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_WASTEWATER_RETRO))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_THERMAL_OXIDIZER))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_VSD))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_PROCESS_CHILLER))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_ECONO_CYCLE))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_DAIRY_PUMP))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_LOW_SHGC_WINDOWS))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_PUMPING_SYSTEM))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_ECM_CONDENSOR_FAN))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_COMMERCIAL_LAUNDRY))
                        arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_GENERAL))
                    End If
                ElseIf AppType = GlobalVars.ApplicationType.BELRAVEL_PEAK_LIGHTING Then
                    arrCalcMeasure.Add(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_BELRAVEL_PEAK_LIGHTING))
                End If
        End Select

        MeasureNamesToStrArr = arrCalcMeasure.ToArray(GetType(String))
    End Function

	''' <summary>
	''' Two method names in a fixed order: Customized Calculation Tools first, then Reference
	''' Tables.
	''' </summary>
	Public Function getCalcMethodsToStrArr() As String()
        Dim arrCalcMethod(1) As String
		arrCalcMethod(0) = CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
		arrCalcMethod(1) = CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_CALC_SAVINGS)
		
		getCalcMethodsToStrArr = VB6.CopyArray(arrCalcMethod)
	End Function

    ''' <summary>
    ''' Refills the combo with the calc methods allowed for a measure type, then reselects the text
    ''' shown before, or the first item if that text is no longer offered. There are three year
    ''' bands: 2001, 2004 on, and 2002 to 2003. Nothing is assigned to the function's result, so it
    ''' returns Nothing.
    ''' </summary>
    Public Function getCalcMethods(ByRef ctrl As System.Windows.Forms.ComboBox, _
                                   ByRef MeasType As Short, ByRef AllowPrescribed As Boolean, _
                                   ByRef ForcePrescribed As Boolean, _
                                   Optional ByRef bIncludeCustom As Boolean = True)

        ' The current text is captured before Clear so the same method can be reselected once the
        ' list is rebuilt.
        Dim sCurMeth As String = ctrl.Text
        ctrl.Items.Clear()
        ' In 2001 the types with two options list Reference Tables first. General gets nothing
        ' here and ends up with only the custom entry added below.
        If GlobalVars.iProjectYear = 2001 Then
            'only 4 sections are unchanged
            Select Case MeasType
                Case GlobalVars.MeasureType.TYPE_GENERAL
                    'what do we do here?
                Case GlobalVars.MeasureType.TYPE_LIGHTING
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_CALC_SAVINGS))
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                Case GlobalVars.MeasureType.TYPE_LIGHTING_CONTROL
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_CALC_SAVINGS))
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                Case GlobalVars.MeasureType.TYPE_HVAC
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_CALC_SAVINGS))
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))

                Case GlobalVars.MeasureType.TYPE_VSD
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                Case GlobalVars.MeasureType.TYPE_BOILER
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                Case GlobalVars.MeasureType.TYPE_PVSD
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                Case GlobalVars.MeasureType.TYPE_INJ_MOLD
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_CALC_SAVINGS))
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                Case GlobalVars.MeasureType.TYPE_MOTOR
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                Case GlobalVars.MeasureType.TYPE_AIR_COMP
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                Case GlobalVars.MeasureType.TYPE_CHILLER_VSD
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
            End Select
            ' For 2001, Engineering Calculations is appended for every type except PVSD when
            ' bIncludeCustom is set. This includes types not listed above, which then offer only
            ' that one entry.
            If bIncludeCustom And MeasType <> GlobalVars.MeasureType.TYPE_PVSD Then
                ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_GENERAL))
            End If

        ElseIf GlobalVars.iProjectYear >= 2004 Then
            ' Forcing prescribed without allowing it returns before the reselection at the end.
            ' The combo is left empty with SelectedIndex -1.
            If ForcePrescribed And Not AllowPrescribed Then
                Exit Function
            End If
            'a lot more measure types.
            'if forcePrescribed, then there's only one calc method, PRESCRIBED
            Select Case MeasType
                Case GlobalVars.MeasureType.TYPE_GENERAL
                    'what do we do here?
                    If AllowPrescribed Or ForcePrescribed Then
                        ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_PRESCRIBED))
                    End If

                    ' General still gets Engineering Calculations when prescribed is forced,
                    ' unlike the other types that can be prescribed.
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_GENERAL))
                Case GlobalVars.MeasureType.TYPE_LIGHTING
                    If AllowPrescribed Or ForcePrescribed Then
                        ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_PRESCRIBED))
                    End If

                    If Not ForcePrescribed Then
                        ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                        ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_GENERAL))
                    End If

                Case GlobalVars.MeasureType.TYPE_LIGHTING_CONTROL
                    If AllowPrescribed Or ForcePrescribed Then
                        ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_PRESCRIBED))
                    End If

                    If Not ForcePrescribed Then
                        ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                        ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_GENERAL))
                    End If
                Case GlobalVars.MeasureType.TYPE_HVAC
                    If AllowPrescribed Or ForcePrescribed Then
                        ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_PRESCRIBED))
                    End If

                    If Not ForcePrescribed Then
                        ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                        ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_GENERAL))
                    End If
                Case GlobalVars.MeasureType.TYPE_VSD
                    If AllowPrescribed Or ForcePrescribed Then
                        ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_PRESCRIBED))
                    End If

                    If Not ForcePrescribed Then
                        ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                        ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_GENERAL))
                    End If
                ' The types from here on ignore both prescribed flags and always get their fixed
                ' options.
                Case GlobalVars.MeasureType.TYPE_BOILER
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_GENERAL))
                Case GlobalVars.MeasureType.TYPE_PVSD
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_GENERAL))
                Case GlobalVars.MeasureType.TYPE_INJ_MOLD
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_GENERAL))
                Case GlobalVars.MeasureType.TYPE_MOTOR
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_GENERAL))
                Case GlobalVars.MeasureType.TYPE_AIR_COMP
                    If AllowPrescribed Or ForcePrescribed Then
                        ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_PRESCRIBED))
                    End If

                    If Not ForcePrescribed Then
                        ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_GENERAL))
                    End If
                Case GlobalVars.MeasureType.TYPE_ECONO_CYCLE
                    If AllowPrescribed Or ForcePrescribed Then
                        ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_PRESCRIBED))
                    End If

                    If Not ForcePrescribed Then
                        ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_GENERAL))
                    End If
                Case GlobalVars.MeasureType.TYPE_DAIRY_PUMP
                    If AllowPrescribed Or ForcePrescribed Then
                        ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_PRESCRIBED))
                    End If

                    If Not ForcePrescribed Then
                        ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_GENERAL))
                    End If
                Case GlobalVars.MeasureType.TYPE_COOLROOF
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_GENERAL))
                Case GlobalVars.MeasureType.TYPE_WET_CLEANING
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_GENERAL))
                Case GlobalVars.MeasureType.TYPE_CHILLER_VSD
                    'I don't see how we can test both RunCurveType = 1 and 2.
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_GENERAL))
                Case GlobalVars.MeasureType.TYPE_DEMAND_CONTROL_VENT
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_GENERAL))
                Case GlobalVars.MeasureType.TYPE_GARAGE_CO_SENSOR
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_GENERAL))
                Case GlobalVars.MeasureType.TYPE_PULSE_COOLING
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_GENERAL))
                Case GlobalVars.MeasureType.TYPE_DRIP_IRRIGATION
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_GENERAL))
                Case GlobalVars.MeasureType.TYPE_PUMP_OFF_CONTROL
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_GENERAL))
                Case GlobalVars.MeasureType.TYPE_WASTEWATER_RETRO
                    'Save for historical reasons, but this really shouldn't appear anymore.
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_GENERAL))
                Case GlobalVars.MeasureType.TYPE_THERMAL_OXIDIZER
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_GENERAL))
                Case GlobalVars.MeasureType.TYPE_PROCESS_CHILLER
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_GENERAL))
                Case GlobalVars.MeasureType.TYPE_REFRIGERATED_TANK
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_GENERAL))
                Case GlobalVars.MeasureType.TYPE_COOLING_TOWER_VSD
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_GENERAL))
                Case GlobalVars.MeasureType.TYPE_RAPID_CLOSE_DOORS
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_GENERAL))
                Case GlobalVars.MeasureType.TYPE_BELRAVEL_PEAK_LIGHTING
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                Case GlobalVars.MeasureType.TYPE_STEAM_TRAP
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_GENERAL))

                Case GlobalVars.MeasureType.TYPE_LOW_SHGC_WINDOWS
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_GENERAL))
                Case GlobalVars.MeasureType.TYPE_PUMPING_SYSTEM
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_GENERAL))
                Case GlobalVars.MeasureType.TYPE_INT_BALLAST_CMH_LAMP
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                Case GlobalVars.MeasureType.TYPE_RETRO_T5_LIGHTING
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                Case GlobalVars.MeasureType.TYPE_ECM_CONDENSOR_FAN
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                Case GlobalVars.MeasureType.TYPE_HIGH_EFF_POOL_HEATER
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                Case GlobalVars.MeasureType.TYPE_COMMERCIAL_LAUNDRY
                    'Save for historical reasons, but this really shouldn't appear anymore.
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_GENERAL))
                Case GlobalVars.MeasureType.TYPE_FAN_SYSTEM
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
            End Select
        Else
            ' Band for 2002 and 2003: each listed type offers only Customized Calculation Tools.
            ' General and unlisted types get nothing here, and the custom entry below is then
            ' their only option.
            Select Case MeasType
                Case GlobalVars.MeasureType.TYPE_GENERAL
                    'what do we do here?
                Case GlobalVars.MeasureType.TYPE_LIGHTING
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                Case GlobalVars.MeasureType.TYPE_INT_BALLAST_CMH_LAMP
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                Case GlobalVars.MeasureType.TYPE_RETRO_T5_LIGHTING
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                Case GlobalVars.MeasureType.TYPE_LIGHTING_CONTROL
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                Case GlobalVars.MeasureType.TYPE_HVAC
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                Case GlobalVars.MeasureType.TYPE_ECM_CONDENSOR_FAN
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                Case GlobalVars.MeasureType.TYPE_VSD
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                Case GlobalVars.MeasureType.TYPE_BOILER
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                Case GlobalVars.MeasureType.TYPE_PVSD
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                Case GlobalVars.MeasureType.TYPE_INJ_MOLD
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                Case GlobalVars.MeasureType.TYPE_MOTOR
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                Case GlobalVars.MeasureType.TYPE_AIR_COMP
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                Case GlobalVars.MeasureType.TYPE_HIGH_EFF_POOL_HEATER
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                Case GlobalVars.MeasureType.TYPE_ECONO_CYCLE
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                Case GlobalVars.MeasureType.TYPE_DAIRY_PUMP
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                Case GlobalVars.MeasureType.TYPE_COOLROOF
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                Case GlobalVars.MeasureType.TYPE_WET_CLEANING
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                Case GlobalVars.MeasureType.TYPE_CHILLER_VSD
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                Case GlobalVars.MeasureType.TYPE_DEMAND_CONTROL_VENT
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                Case GlobalVars.MeasureType.TYPE_GARAGE_CO_SENSOR
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                Case GlobalVars.MeasureType.TYPE_PULSE_COOLING
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                Case GlobalVars.MeasureType.TYPE_DRIP_IRRIGATION
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                Case GlobalVars.MeasureType.TYPE_PUMP_OFF_CONTROL
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                Case GlobalVars.MeasureType.TYPE_WASTEWATER_RETRO
                    'Save for historical reasons, but this really shouldn't appear anymore.
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                Case GlobalVars.MeasureType.TYPE_THERMAL_OXIDIZER
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                Case GlobalVars.MeasureType.TYPE_REFRIGERATED_TANK
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                Case GlobalVars.MeasureType.TYPE_COOLING_TOWER_VSD
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                Case GlobalVars.MeasureType.TYPE_RAPID_CLOSE_DOORS
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                Case GlobalVars.MeasureType.TYPE_STEAM_TRAP
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
                Case GlobalVars.MeasureType.TYPE_COMMERCIAL_LAUNDRY
                    'Save for historical reasons, but this really shouldn't appear anymore.
                    ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
            End Select
            If bIncludeCustom And MeasType <> GlobalVars.MeasureType.TYPE_PVSD Then
                ctrl.Items.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_GENERAL))
            End If
        End If

        ' Matches the old text exactly. If it is gone, the first item is selected, so the combo is
        ' not left blank while it has items.
        Utils.SelMatchingItem(ctrl, sCurMeth)
        If ctrl.SelectedIndex < 0 And ctrl.Items.Count > 0 Then
            ctrl.SelectedIndex = 0
        End If
    End Function

    ''' <summary>
    ''' Rejects characters that cannot appear in a full path while letting backslashes and a drive
    ''' colon through. The colon search starts at the third character, so "C:\data\x.mdb" passes but
    ''' "C:\a:b" is flagged.
    ''' </summary>
    Public Function bMyBadChars(ByRef sVal As String) As Boolean
        Dim bReturn As Boolean
        bReturn = False
        If InStr(3, sVal, ":") > 0 Then bReturn = True
        If InStr(1, sVal, "/") > 0 Then bReturn = True
        If InStr(1, sVal, "*") > 0 Then bReturn = True
        If InStr(1, sVal, "?") > 0 Then bReturn = True
        If InStr(1, sVal, Chr(34)) > 0 Then bReturn = True
        If InStr(1, sVal, "<") > 0 Then bReturn = True
        If InStr(1, sVal, ">") > 0 Then bReturn = True
        If InStr(1, sVal, "|") > 0 Then bReturn = True
        bMyBadChars = bReturn
    End Function

    ''' <summary>
    ''' Stricter check for a bare file name: backslash and colon are rejected anywhere. "C:\x"
    ''' therefore fails here although bMyBadChars accepts it.
    ''' </summary>
    Public Function bHasIllegalChars(ByRef sVal As String) As Boolean
        Dim bReturn As Boolean
        bReturn = False
        If InStr(1, sVal, "\") > 0 Then bReturn = True
        If InStr(1, sVal, "/") > 0 Then bReturn = True
        If InStr(1, sVal, ":") > 0 Then bReturn = True
        If InStr(1, sVal, "*") > 0 Then bReturn = True
        If InStr(1, sVal, "?") > 0 Then bReturn = True
        If InStr(1, sVal, Chr(34)) > 0 Then bReturn = True
        If InStr(1, sVal, "<") > 0 Then bReturn = True
        If InStr(1, sVal, ">") > 0 Then bReturn = True
        If InStr(1, sVal, "|") > 0 Then bReturn = True
        bHasIllegalChars = bReturn
    End Function

    ''' <summary>
    ''' Label for the global project type. From 2003 it shows the size thresholds; before 2003 it
    ''' shows the small or large customer wording. PROJECT_NONE and any other value read "Unknown".
    ''' </summary>
    Public Function getProjectTypeToStr() As String
        If GlobalVars.iProjectYear >= 2003 Then
            Select Case GlobalVars.iProjType
                Case GlobalVars.ProjectType.PROJECT_SMALL
                    getProjectTypeToStr = "<500 kW or 250,000 therms/year"
                Case GlobalVars.ProjectType.PROJECT_LARGE
                    getProjectTypeToStr = ">=500 kW or 250,000 therms/year"
                Case Else
                    getProjectTypeToStr = "Unknown"
            End Select

        Else
            Select Case GlobalVars.iProjType
                Case GlobalVars.ProjectType.PROJECT_SMALL
                    getProjectTypeToStr = "Small Customer"
                Case GlobalVars.ProjectType.PROJECT_LARGE
                    getProjectTypeToStr = "Large Customer"
                Case Else
                    getProjectTypeToStr = "Unknown"
            End Select
        End If
    End Function

	''' <summary>
	''' Returns the same text as getProjectTypeToStr for every year and type.
	''' </summary>
	Public Function getProjectTypeToStrFull() As String
        If GlobalVars.iProjectYear >= 2003 Then
            Select Case GlobalVars.iProjType
                Case GlobalVars.ProjectType.PROJECT_SMALL
                    getProjectTypeToStrFull = "<500 kW or 250,000 therms/year"
                Case GlobalVars.ProjectType.PROJECT_LARGE
                    getProjectTypeToStrFull = ">=500 kW or 250,000 therms/year"
                Case Else
                    getProjectTypeToStrFull = "Unknown"
            End Select

        Else
            Select Case GlobalVars.iProjType
                Case GlobalVars.ProjectType.PROJECT_SMALL
                    getProjectTypeToStrFull = "Small Customer"
                Case GlobalVars.ProjectType.PROJECT_LARGE
                    getProjectTypeToStrFull = "Large Customer"
                Case Else
                    getProjectTypeToStrFull = "Unknown"
            End Select
        End If
    End Function

	''' <summary>
	''' When the argument equals PROJECT_NONE, the global iProjType is tested instead of the
	''' argument. Otherwise only PROJECT_LARGE and PROJECT_SMALL count as valid. The Object argument
	''' is compared late-bound under Option Strict Off.
	''' </summary>
	Public Function bIsValidProjectType(Optional ByRef iProjectType As Object = 0) As Boolean
        If iProjectType <> GlobalVars.ProjectType.PROJECT_NONE Then
            bIsValidProjectType = (iProjectType = GlobalVars.ProjectType.PROJECT_LARGE) Or _
                                    (iProjectType = GlobalVars.ProjectType.PROJECT_SMALL)
        Else
            bIsValidProjectType = (GlobalVars.iProjType = GlobalVars.ProjectType.PROJECT_LARGE) Or _
                                    (GlobalVars.iProjType = GlobalVars.ProjectType.PROJECT_SMALL)
        End If
    End Function


    ''' <summary>
    ''' Returns -1 when no GeneralMeasure row has the ID. A Null or unconvertible LoadUnits value
    ''' reads as 0 through SafeCInt.
    ''' </summary>
    Public Function GetGeneralMeasureLoadUnits(ByRef iMeasID As Short) As Short
        Dim sSQL As String
        Dim rs As ADODB.Recordset
        Dim iUnits As Short = -1

        sSQL = "SELECT LoadUnits FROM GeneralMeasure WHERE ID =" & CStr(iMeasID)
        rs = WorkingDatabase.Execute(sSQL)

        If Not rs.EOF Then
            iUnits = SafeCInt(rs.Fields("LoadUnits"))
        End If

        GetGeneralMeasureLoadUnits = iUnits
    End Function

	''' <summary>
	''' A general measure carries its own end use in GeneralMeasure, while every other type takes
	''' the end use of its MeasureType row. -2 marks a missing general row and -3 a missing measure
	''' type row, so a caller can tell which lookup found nothing.
	''' </summary>
	Public Function GetEndUseID(ByRef iMeasureID As Short) As Short
		Dim MeasType As GlobalVars.MeasureType
		Dim sSQL As String
		Dim rs As ADODB.Recordset
        Dim theEndUseID As Single

        MeasType = LookupMeasureType(iMeasureID)

        Select Case MeasType
            Case GlobalVars.MeasureType.TYPE_GENERAL
                sSQL = "SELECT EndUseID FROM GeneralMeasure WHERE ID= " & CStr(iMeasureID)
                rs = WorkingDatabase.Execute(sSQL)
                If Not rs.EOF Then
                    theEndUseID = rs.Fields("EndUseID").Value
                Else
                    theEndUseID = -2
                End If
                rs.Close()
                rs = Nothing

            Case Else
                sSQL = "SELECT EndUseID FROM MeasureType WHERE ID= " & CStr(MeasType)
                rs = WorkingDatabase.Execute(sSQL)
                If Not rs.EOF Then
                    theEndUseID = rs.Fields("EndUseID").Value
                Else
                    theEndUseID = -3
                End If
                rs.Close()
                rs = Nothing
        End Select

        'the next line in case the data is wrong and the EndUse Name "Gas" or "Marketing Transformation Gas" was
        ' retrieved instead of the EndUse Value and we get "Overflow" error
        GetEndUseID = CShort(theEndUseID)
    End Function

    ''' <summary>
    ''' Enables or disables buttons and combo boxes that sit directly on the form. Only Frm.Controls
    ''' is walked, so controls inside panels or group boxes are not reached. Errors are ignored.
    ''' </summary>
    Public Sub Able(ByRef Frm As System.Windows.Forms.Form, ByRef bAbleType As Boolean)
        On Error Resume Next

        Dim ctl As System.Windows.Forms.Control
        For Each ctl In Frm.Controls
            If TypeOf ctl Is System.Windows.Forms.Button Or TypeOf ctl Is System.Windows.Forms.ComboBox Then
                ctl.Enabled = bAbleType
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same walk as Able, applied only to picture boxes directly on the form.
    ''' </summary>
    Public Sub AblePictureBoxes(ByRef Frm As System.Windows.Forms.Form, ByRef bAbleType As Boolean)
        On Error Resume Next

        Dim ctl As System.Windows.Forms.Control
        For Each ctl In Frm.Controls
            If TypeOf ctl Is System.Windows.Forms.PictureBox Then
                ctl.Enabled = bAbleType
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns two uppercase hex digits for a byte. Example: 171 splits into high nibble 10 and low
    ''' nibble 11, giving "AB"; 5 gives "05".
    ''' </summary>
    Public Function Byte2Hex(ByRef b As Byte) As String
        Dim HiByte As Byte
        Dim LoByte As Byte
        Dim Result As String

        HiByte = b \ 16
        LoByte = b Mod 16

        If HiByte < 10 Then
            Result = Chr(Asc("0") + HiByte)
        Else
            Result = Chr(Asc("A") + HiByte - 10)
        End If

        If LoByte < 10 Then
            Result = Result & Chr(Asc("0") + LoByte)
        Else
            Result = Result & Chr(Asc("A") + LoByte - 10)
        End If

        Byte2Hex = Result
    End Function

    ''' <summary>
    ''' The array has 17 slots, 0 to 16, and the GUID bytes are read from slots 1 to 16. They are
    ''' grouped 4-2-2-2-6 with dashes, giving a 36-character uppercase string with the bytes in the
    ''' order they are stored.
    ''' </summary>
    Public Function MakeNewGUID() As String
        Dim iCtr As Short
        Dim sReturn As String
        Dim GCount(16) As Byte
        Dim ret_val As Integer
        ' Passing slot 1 by reference hands CoCreateGuid the start of the buffer. Slot 0 is never
        ' read.
        ret_val = CoCreateGuid(GCount(1))

        sReturn = ""
        For iCtr = 1 To 4
            sReturn = sReturn & Byte2Hex(GCount(iCtr))
        Next
        sReturn = sReturn & "-"
        For iCtr = 5 To 6
            sReturn = sReturn & Byte2Hex(GCount(iCtr))
        Next
        sReturn = sReturn & "-"
        For iCtr = 7 To 8
            sReturn = sReturn & Byte2Hex(GCount(iCtr))
        Next
        sReturn = sReturn & "-"
        For iCtr = 9 To 10
            sReturn = sReturn & Byte2Hex(GCount(iCtr))
        Next
        sReturn = sReturn & "-"
        For iCtr = 11 To 16
            sReturn = sReturn & Byte2Hex(GCount(iCtr))
        Next
        MakeNewGUID = sReturn
    End Function

    ''' <summary>
    ''' Maps the submittal level to its header text, with 0 giving an empty string. Level 1 and any
    ''' value other than 0, 2, 3 and 4 assign nothing, so the function returns Nothing, which
    ''' displays as empty.
    ''' </summary>
    Public Function SubmitLevelName(ByVal iLevel As Short) As String
        Select Case iLevel
            Case 0
                SubmitLevelName = String.Empty
            Case 2
                SubmitLevelName = "Application"
            Case 3
                SubmitLevelName = "Installation"
            Case 4
                SubmitLevelName = "Operating"
        End Select
    End Function

    ''' <summary>
    ''' Numbering starts with 1 for Sunday, as in VB's Weekday numbering. 0, 8 and anything else
    ''' give "Invalid".
    ''' </summary>
    Public Function DayName(ByVal iDay As Short) As String

        Select Case iDay
            Case 1
                DayName = "Sunday"
            Case 2
                DayName = "Monday"
            Case 3
                DayName = "Tuesday"
            Case 4
                DayName = "Wednesday"
            Case 5
                DayName = "Thursday"
            Case 6
                DayName = "Friday"
            Case 7
                DayName = "Saturday"
            Case Else
                DayName = "Invalid"
        End Select
    End Function

    ''' <summary>
    ''' Only 0 means existing; every other value, including negatives, reads "Proposed".
    ''' </summary>
    Public Function ExistOrProposed(ByVal i As Short) As String
        If i = 0 Then
            ExistOrProposed = "Existing"
        Else
            ExistOrProposed = "Proposed"
        End If
    End Function

    ''' <summary>
    ''' Takes a zero-based month: 0 gives "January" and 11 gives "December". 12 or -1 give
    ''' "Invalid".
    ''' </summary>
    Public Function DMonthName(ByVal iDay As Short) As String

        Select Case iDay + 1
            Case 1
                DMonthName = "January"
            Case 2
                DMonthName = "February"
            Case 3
                DMonthName = "March"
            Case 4
                DMonthName = "April"
            Case 5
                DMonthName = "May"
            Case 6
                DMonthName = "June"
            Case 7
                DMonthName = "July"
            Case 8
                DMonthName = "August"
            Case 9
                DMonthName = "September"
            Case 10
                DMonthName = "October"
            Case 11
                DMonthName = "November"
            Case 12
                DMonthName = "December"
            Case Else
                DMonthName = "Invalid"
        End Select
    End Function

    ''' <summary>
    ''' Formats a whole hour on a fixed date, e.g. 13 gives "1:00 PM" under a culture with AM/PM
    ''' designators. Any value outside 0 to 23 makes the Date constructor throw.
    ''' </summary>
    Public Function HourToString(ByVal hr As Integer) As String
        Dim h As New Date(2000, 1, 1, hr, 0, 0)

        HourToString = Format(h, "h:mm tt")
    End Function

    ''' <summary>
    ''' The selection is cleared first, so a value with no match leaves nothing selected. When items
    ''' repeat, the first exact match wins.
    ''' </summary>
    Public Sub SelMatchingItem(ByRef ctrl As System.Windows.Forms.ComboBox, ByRef val_Renamed As String)
        ctrl.SelectedIndex = -1

        Dim i As Short
        For i = 0 To ctrl.Items.Count - 1
            If VB6.GetItemString(ctrl, i) = val_Renamed Then
                ctrl.SelectedIndex = i
                Exit For
            End If
        Next i
    End Sub

	''' <summary>
	''' Uses reflection to find a public property of this name on the form. It counts as a control
	''' array when the property's type derives directly from BaseControlArray. No such property, or
	''' a property holding a plain control, gives False. GetMissingFields uses this to decide
	''' whether one StepByStep name stands for several controls.
	''' </summary>
	Public Function IsControlArray(ByRef Frm As System.Windows.Forms.Form, ByRef name As String) As Boolean
        Dim prop As System.Reflection.PropertyInfo
		Dim myType As Type
		
		IsControlArray = False
        prop = Frm.GetType.GetProperty(name)
        If Not prop Is Nothing Then
            myType = prop.PropertyType
            If myType.BaseType.Name = "BaseControlArray" Then
                IsControlArray = True
            Else
                IsControlArray = False
            End If
        End If
	End Function

    ''' <summary>
    ''' Clears a control's bindings before it is bound to another object. Under Mono a cleared
    ''' binding still writes on Validating, so each is first set never to write into the object
    ''' bound before.
    ''' </summary>
    Public Sub ClearBindings(ByVal ctl As System.Windows.Forms.Control)
        For Each OldBinding As Binding In ctl.DataBindings
            OldBinding.DataSourceUpdateMode = DataSourceUpdateMode.Never
        Next
        ctl.DataBindings.Clear()
    End Sub

	''' <summary>
	''' A control counts as empty when it is a combo with no selection, an unchecked radio button or
	''' check box, or a text box that is blank after trimming. Any other control type is never
	''' empty, so it is never reported as missing.
	''' </summary>
	Public Function IsControlEmpty(ByRef ctrl As System.Windows.Forms.Control) As Boolean
		IsControlEmpty = False
		If TypeOf ctrl Is System.Windows.Forms.ComboBox Then
			Dim ctrlAny As System.Windows.Forms.ComboBox = ctrl
			If ctrlAny.SelectedIndex = - 1 Then
				IsControlEmpty = True
			End If
		ElseIf TypeOf ctrl Is System.Windows.Forms.RadioButton Then
			Dim ctrlAny As System.Windows.Forms.RadioButton = ctrl
			If Not ctrlAny.Checked Then
				IsControlEmpty = True
			End If
		ElseIf TypeOf ctrl Is System.Windows.Forms.TextBox Then
            If Trim(ctrl.Text) = String.Empty Then
                IsControlEmpty = True
            End If
        ElseIf TypeOf ctrl Is System.Windows.Forms.CheckBox Then
			Dim ctrlAny As System.Windows.Forms.CheckBox = ctrl
			If Not ctrlAny.Checked Then
				IsControlEmpty = True
			End If
		End If
	End Function
	
	'===================================================================================================
	'  NAME CONVENTION: In database, this field is called "Header_Label_<ctrlName>"
	'===================================================================================================
		'Set the text to label "lblFormTitle" and "framHeader"
		'These sub is for adding additional label "lblSheetID" to identify the sheet type or page number
		Public Sub SetFormHeader(ByVal f1 As System.Windows.Forms.Form, ByVal sTitle As String, Optional ByVal sID As String = "")
			' Fills the standard header: title bar text, centred title and sheet ID, right-aligned
			' project and sponsor names, and the submit level. The form must contain fraHeader,
			' lblFormTitle, lblSheetID, lblProjName and lblProjSponsor, because each is fetched by
			' name and used directly.
			Dim sConsum As String
            Dim ctrl As System.Windows.Forms.Label
            Dim Box As System.Windows.Forms.GroupBox
			Dim rs As ADODB.Recordset
			Dim txt As String
            Dim ProgramName As String
			
			'Programs other than the statewide offering show "Energy Efficiency Partnership" in the title bar.
			ProgramName = DatabaseFuncs.LookupStringField("Type", "IncentiveProgram", "ID=" & GlobalVars.iDefaultIncentiveProgram)
			
			If ProgramName = "Statewide Customized Offering" Then
                f1.Text = "CALRENEX - " & GlobalVars.sCurrentDatabaseFile
			Else
                f1.Text = "CALRENEX - Energy Efficiency Partnership " & GlobalVars.sCurrentDatabaseFile
			End If
			' Every form that gets a header also takes the start screen's icon.
			f1.Icon = frmStartScreen.DefInstance.Icon
			
			Box = GetControlByName(f1, "fraHeader")
			
			ctrl = GetControlByName(f1, "lblFormTitle")
			ctrl.Text = sTitle
            ' Centres the label within the header frame: a 600-wide frame and a 200-wide label
            ' give Left = 200.
            ctrl.Left = (Box.Width - ctrl.Width) / 2

			ctrl = GetControlByName(f1, "lblSheetID")
			ctrl.Text = sID
            ctrl.Left = (Box.Width - ctrl.Width) / 2

            rs = WorkingDatabase.Execute("SELECT Name FROM Project")
            If DatabaseFuncs.CountRecords(rs) > 0 Then
                ' Only the first Project row is read. Ampersands are doubled because a label
                ' otherwise treats & as a mnemonic marker and hides it: a stored "A&B" is shown as
                ' "A&B" after becoming "A&&B".
                txt = Replace(SafeCStr(rs.Fields("Name")), "&", "&&")
            Else
                txt = String.Empty
            End If
            rs.Close()
            ctrl = GetControlByName(f1, "lblProjName")
            ctrl.Text = txt
            ' Right-aligns the label 4 pixels from the frame's right edge, e.g. a 600-wide frame
            ' and a 150-wide label give Left = 446.
            ctrl.Left = Box.Width - ctrl.Width - 4
            ctrl.Height = 13 'By default, the height is 15 - confusing for auto resize in edit page. (auto resize on demadn)

            rs = WorkingDatabase.Execute("SELECT Name FROM Sponsor")
            If DatabaseFuncs.CountRecords(rs) > 0 Then
                txt = Replace(SafeCStr(rs.Fields("Name")), "&", "&&")
            Else
                txt = String.Empty
            End If
            rs.Close()
            ctrl = GetControlByName(f1, "lblProjSponsor")
            ctrl.Text = txt
            ctrl.Left = Box.Width - ctrl.Width - 4

			' The level text comes from the global iSubmitLevel through SubmitLevelName.
			Call SetLabelCaption(f1, "lblSubmitLevel", SubmitLevelName(iSubmitLevel))
		End Sub

		'====Check the step by step info, and construct error message for all the missing required fields====
		'Gather the missing input and report as string
		Public Function GetMissingFields(ByRef Frm As System.Windows.Forms.Form) As String
			Dim bVisible As Boolean
			Dim eState As System.Windows.Forms.FormWindowState
			Dim bEnabled, bRequired As Boolean
			Dim rs As ADODB.Recordset
            Dim sField As String
            Dim sMsg As String
            Dim sDesc As String
			Dim i As Integer
			Dim ctl As Microsoft.VisualBasic.Compatibility.VB6.BaseControlArray
			Dim ctrl As System.Windows.Forms.Control
			
			' Finds the StepByStep rows for this form through the Forms table by form name, in row
			' ID order. Each row names a control and says whether it is required. The descriptions
			' of required controls left empty are gathered into one comma-separated string.
			sMsg = "SELECT s.* FROM StepByStep s, Forms f WHERE s.FormID = f.ID AND "
			sMsg = sMsg & "f.Name = '" & Frm.Name & "' ORDER BY s.ID"
			
			rs = WorkingDatabase.Execute(sMsg)
			
			GetMissingFields = ""
			' Control.Visible reads False for every control while its form is hidden. A hidden
			' form is therefore shown minimized for the scan and its state and visibility restored
			' at the end. Without this, no required field would ever be reported. Its window is
			' made before it is minimized: under Mono a window made minimized opens iconic at every
			' later show.
			bVisible = Frm.Visible
			eState = Frm.WindowState
			If Not bVisible Then
				Frm.Handle.ToInt32()
				Frm.WindowState = System.Windows.Forms.FormWindowState.Minimized
				Frm.Visible = True
			End If
			
			Do Until rs.EOF
                sField = rs.Fields("Name").Value
                bRequired = rs.Fields("Required").Value
                If bRequired Then
                    ' A control array is checked element by element. Each empty element reports
                    ' the row's description with its index filled in by ReplaceMultiIndex.
                    If IsControlArray(Frm, sField) Then
                        ctl = GetControlArrayByName(Frm, sField)
                        For i = ctl.LBound To ctl.UBound
                            ctrl = GetControlFromArray(ctl, i)
                            ' A control is only reported when it is enabled and visible and its
                            ' parent is visible. Controls the user cannot currently reach are
                            ' therefore never listed as missing.
                            bEnabled = ctrl.Parent.Visible And ctrl.Enabled And ctrl.Visible
                            If bEnabled And IsControlEmpty(ctrl) Then
                                sDesc = rs.Fields("Description").Value
                                GetMissingFields = GetMissingFields & "," & ReplaceMultiIndex(sDesc, i)
                            End If
                        Next i
                    Else
                        ' A single control must exist on the form under the name stored in the
                        ' row, since its properties are read without a check.
                        ctrl = GetControlByName(Frm, sField)
                        bEnabled = ctrl.Parent.Visible And ctrl.Enabled And ctrl.Visible
                        If bEnabled And IsControlEmpty(ctrl) Then
                            GetMissingFields = GetMissingFields & "," & rs.Fields("Description").Value
                        End If
                    End If '//EndofCtrlArrray
                End If
                rs.MoveNext()
            Loop
			rs.Close()
			
			' Visibility is restored before the window state, putting a form that was hidden for
			' the scan back as it was.
			Frm.Visible = bVisible
			Frm.WindowState = eState
			If GetMissingFields <> String.Empty Then
				' Drops the comma placed before the first entry and turns label-style "&&" back
				' into "&". Example: ",Name,Phone" becomes "Name,Phone".
				GetMissingFields = Mid(GetMissingFields, 2)
				GetMissingFields = Replace(GetMissingFields, "&&", "&")
			Else
				GetMissingFields = String.Empty
			End If

		End Function
		
		''' <summary>
		''' Returns True when nothing is missing or when the user answers Yes. Each comma in the
		''' missing list starts a new tab-indented line, so "Name,Phone" shows as two lines. A
		''' description that itself contains a comma is split the same way.
		''' </summary>
		Public Function CheckRequired(ByRef Frm As System.Windows.Forms.Form) As Boolean
			Dim missingFields As String
			Dim ComplianceStatus As MsgBoxResult
			missingFields = String.Empty
			Dim sReq1, sReq2 As String
            sReq1 = "You have not filled in the following required fields:"
			sReq2 = "" & vbNewLine & "Would you like to continue anyway?"
			
			missingFields = GetMissingFields(Frm)
			If missingFields = String.Empty Then
				CheckRequired = True
				Exit Function
			End If
			
			missingFields = vbNewLine & vbTab & Replace(missingFields, ",", vbNewLine & vbTab)
			ComplianceStatus = MsgBox(sReq1 & missingFields & sReq2, MsgBoxStyle.YesNo Or MsgBoxStyle.Critical, "CALRENEX")
			If ComplianceStatus = MsgBoxResult.Yes Then
				CheckRequired = True
			Else
				CheckRequired = False
			End If
		End Function
		
    ''' <summary>
    ''' Sets frmBack as the owner of frmFront by writing its handle at GWL_HWNDPARENT. Windows keeps
    ''' an owned window above its owner and minimises it along with the owner.
    ''' </summary>
    Public Sub SetWindowAbove(ByRef frmBack As System.Windows.Forms.Form, ByRef frmFront As System.Windows.Forms.Form)
        Dim lRetVal As Integer

        lRetVal = SetWindowLong(frmFront.Handle.ToInt32, GWL_HWNDPARENT, frmBack.Handle.ToInt32)
    End Sub

    Private Declare Function GetSystemMenu Lib "user32" (ByVal hwnd As Integer, ByVal bRevert As Integer) As Integer
    Private Declare Function EnableMenuItem Lib "user32" (ByVal hMenu As Integer, ByVal wIDEnableItem As Integer, ByVal wEnable As Integer) As Integer

    Private Const SC_CLOSE As Integer = &HF060
    Private Const MF_BYCOMMAND As Integer = &H0
    Private Const MF_DISABLED As Integer = &H2

    ''' <summary>
    ''' Greys the Close command of the form's system menu, which also disables the title-bar close
    ''' button. The form can still be closed from code.
    ''' </summary>
    Public Sub DisableCloseBox(ByRef Frm As System.Windows.Forms.Form)
        Dim hMenu As Integer
        Dim retval As Integer

        hMenu = GetSystemMenu(Frm.Handle.ToInt32, False)
        retval = EnableMenuItem(hMenu, SC_CLOSE, MF_DISABLED Or MF_BYCOMMAND)
    End Sub

    ''' <summary>
    ''' Generates the report into sFile, loads it into the submittal viewer and shows the viewer
    ''' modally over Frm. The dialog is shown again each time it closes with Ignore, so the viewer
    ''' can return Ignore to be redisplayed. The wait cursor is reset only after the viewer finally
    ''' closes another way.
    ''' </summary>
    Public Sub ShowSubmittal(ByRef Frm As System.Windows.Forms.Form, ByRef sFile As String, ByRef iProjID As Short, Optional ByRef iAppState As GlobalVars.ApplicationState = GlobalVars.ApplicationState.APP_NEW)

        Frm.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Call ReportFuncs.GenerateReport(sFile, iProjID, iAppState)

        Call frmSubmitViewer.DefInstance.ShowFile(sFile)

        Do
        Loop Until (frmSubmitViewer.DefInstance.ShowDialog(Frm) <> System.Windows.Forms.DialogResult.Ignore)

        Frm.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Public Sub HandleHelpButton(ByRef CurForm As System.Windows.Forms.Form, Optional ByRef CurField As String = "")

        ' Every help button opens the software instructions section for the current project year.
        Call getHelpManualSection("S3. Software Instructions", CurForm)

    End Sub

    ''' <summary>
    ''' Asks for confirmation. On OK it returns to the main page and, when nothing is modified,
    ''' closes the start screen too. Every path returns False, so the caller never lets the close it
    ''' was handling go through itself. When the form survives, a filter is added to drop one
    ''' pending close message.
    ''' </summary>
    Public Function HandleQueryUnload(ByVal CurForm As System.Windows.Forms.Form) As Boolean
        Dim ComplianceStatus As MsgBoxResult
        HandleQueryUnload = True

        Call SavePosition(CurForm, False)
        ComplianceStatus = MsgBox("Are you sure you wish to exit?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "CALRENEX")
        If ComplianceStatus = MsgBoxResult.Ok Then
            GotoMainPage(CurForm)
            If Not bModified Then
                frmStartScreen.DefInstance.Close()
                ' GotoMainPage has closed the page: the caller must not pass the close on to it (disposed under Mono, it throws).
                HandleQueryUnload = False
            Else
                HandleQueryUnload = False
            End If

        Else
            HandleQueryUnload = False
        End If
        ' Under Mono the window manager's close comes as SC_CLOSE and then WM_CLOSE: a page left open drops that WM_CLOSE too.
        If Not CurForm.IsDisposed Then Application.AddMessageFilter(New DropNextClose With {.hWnd = CurForm.Handle})
    End Function

    ' Takes the next message off the loop if it is a WM_CLOSE to hWnd; looks at that one message only.
    Private Class DropNextClose
        Implements IMessageFilter
        ''' <summary>
        ''' Window handle that the one dropped WM_CLOSE must be addressed to.
        ''' </summary>
        Public hWnd As IntPtr
        Public Function PreFilterMessage(ByRef m As System.Windows.Forms.Message) As Boolean Implements IMessageFilter.PreFilterMessage
            Application.RemoveMessageFilter(Me)
            ' Returning True from PreFilterMessage stops the message from being dispatched. &H10
            ' is the WM_CLOSE message number.
            Return m.HWnd = hWnd AndAlso m.Msg = &H10
        End Function
    End Class

    ''' <summary>
    ''' Places a form from saved state. Prompts are centred on the point SavePosition recorded;
    ''' other forms take the saved main placement, or are centred in the primary screen's working
    ''' area while showCmd still holds -1. Minimised forms are left alone. Example: a 300-wide
    ''' prompt with a saved centre X of 400 gets Left = 250.
    ''' </summary>
    Public Sub PositionForm(ByRef Frm As System.Windows.Forms.Form, Optional ByRef bPrompt As Boolean = False)
        If Frm.WindowState = System.Windows.Forms.FormWindowState.Minimized Then
            Exit Sub
        End If

        If bPrompt Then
            Frm.Left = (iPromptCenterX - (Frm.Width / 2))
            Frm.Top = (iPromptCenterY - (Frm.Height / 2))
        Else
            If Not iMainPlacement.showCmd = -1 Then
                GlobalVars.SetWindowPlacement(Frm.Handle, iMainPlacement)
            Else
                Frm.SetDesktopLocation((System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width - Frm.Width) / 2, (System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height - Frm.Height) / 2)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Counterpart of PositionForm: records a prompt's centre point or the main window placement. A
    ''' minimised form is skipped, so a minimised placement is never stored. Example: a prompt at
    ''' Left 100 and 300 wide stores a centre X of 250.
    ''' </summary>
    Public Sub SavePosition(ByRef Frm As System.Windows.Forms.Form, Optional ByRef bPrompt As Boolean = False)
        If Frm.WindowState = System.Windows.Forms.FormWindowState.Minimized Then
            Exit Sub
        End If

        If bPrompt Then
            iPromptCenterX = CShort(Frm.Left + Frm.Width / 2)
            iPromptCenterY = CShort(Frm.Top + Frm.Height / 2)
        Else
            GetWindowPlacement(Frm.Handle, iMainPlacement)
        End If

    End Sub

    ''' <summary>
    ''' KeyPress filter for whole numbers. Backspace (8) passes, and any key that is not a digit is
    ''' set to 0, which TextBox_Integer turns into a handled key. The text it tests is the current
    ''' text plus the key at the end, regardless of caret or selection.
    ''' </summary>
    Public Sub TBIntegerOnly(ByRef sCurVal As String, ByRef KeyAscii As Short)
        Dim lTemp As Long
        On Error Resume Next

        If KeyAscii = 8 Then Exit Sub

        If IsNumeric(Chr(KeyAscii)) Then

            lTemp = SafeCLng(sCurVal & Chr(KeyAscii))

            If Err.Number > 0 Then KeyAscii = 0

        Else
            KeyAscii = 0
        End If
    End Sub

    ''' <summary>
    ''' Accepts digits and ':' (58) while the current text has at most 4 characters, so the box
    ''' grows to at most five, such as "12:30". The content is not checked as a time here;
    ''' Time2Float does that.
    ''' </summary>
    Public Sub TBTimeOnly(ByRef sCurVal As String, ByRef KeyAscii As Short)
        On Error Resume Next

        If KeyAscii = 8 Then Exit Sub

        If (IsNumeric(Chr(KeyAscii))) Or (KeyAscii = 58) Then
            If Len(sCurVal) > 4 Then
                KeyAscii = 0
            End If
        Else
            KeyAscii = 0
        End If
    End Sub

    ''' <summary>
    ''' A lone "." passes so a number can start with a decimal point, and backspace passes too.
    ''' Otherwise the current text plus the key is converted through SafeCDbl.
    ''' </summary>
    Public Sub TBDoubleOnly(ByRef sCurVal As String, ByRef KeyAscii As Short)
        Dim dTemp As Double
        On Error Resume Next

        If KeyAscii = 8 Then Exit Sub

        If sCurVal & Chr(KeyAscii) = "." Then Exit Sub

        dTemp = SafeCDbl(sCurVal & Chr(KeyAscii))

        If Err.Number > 0 Then KeyAscii = 0

    End Sub

    ''' <summary>
    ''' Selects all the text on entry so typing replaces the old value. The Object sender is passed
    ''' to a ByRef TextBox parameter, which relies on Option Strict Off.
    ''' </summary>
    Public Sub TextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Call SetSelected(sender)
    End Sub

    Public Sub TextBox_Integer(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' The parentheses around Text pass a copy, so only KeyAscii comes back from the filter. A
        ' zero KeyAscii marks the key as handled, which keeps it out of the box.
        Call TBIntegerOnly((CType(eventSender, System.Windows.Forms.TextBox).Text), KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Public Sub TextBox_Double(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call TBDoubleOnly((CType(eventSender, System.Windows.Forms.TextBox).Text), KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    ''' <summary>
    ''' Converts to COP with fixed factors. EER divides by 3.413 (10 gives about 2.93); SEER first
    ''' takes 0.9 of the value (13 gives 11.7/3.413, about 3.43); kW/ton gives 12/(3.413 × value),
    ''' so 1.2 gives about 2.93. kW/ton at or below 0 returns 0 rather than dividing by zero, and a
    ''' unit not listed returns 0.
    ''' </summary>
    Public Function Convert2COP(ByVal fEff As Double, ByVal effType As GlobalVars.EfficiencyUnits) As Double
        Select Case effType
            Case GlobalVars.EfficiencyUnits.COP
                Convert2COP = fEff
            Case GlobalVars.EfficiencyUnits.EER
                Convert2COP = fEff / 3.413
            Case GlobalVars.EfficiencyUnits.SEER
                Convert2COP = fEff * 0.9 / 3.413
            Case GlobalVars.EfficiencyUnits.KW_PER_TON
                'COP = 1/((kW/ton)*3.413)
                If fEff > 0 Then
                    Convert2COP = 12 / (3.413 * fEff)
                Else
                    Convert2COP = 0
                End If
        End Select
    End Function

    ''' <summary>
    ''' Inverse of Convert2COP for each unit, e.g. COP 2.93 gives an EER of about 10. kW/ton uses
    ''' the same formula in both directions, since 12/(3.413 × x) undoes itself.
    ''' </summary>
    Public Function ConvertFromCOP(ByVal fEff As Double, ByVal effType As GlobalVars.EfficiencyUnits) As Double
        Select Case effType
            Case GlobalVars.EfficiencyUnits.COP
                ConvertFromCOP = fEff
            Case GlobalVars.EfficiencyUnits.EER
                ConvertFromCOP = fEff * 3.413
            Case GlobalVars.EfficiencyUnits.SEER
                ConvertFromCOP = fEff * 3.413 / 0.9
            Case GlobalVars.EfficiencyUnits.KW_PER_TON
                'kW/ton = 12/(3.413*COP)
                If fEff > 0 Then
                    ConvertFromCOP = 12 / (3.413 * fEff)
                Else
                    ConvertFromCOP = 0
                End If
        End Select
    End Function
    ''' <summary>
    ''' Converts through COP unless the units already match. Example: EER 10 → COP 2.93 → kW/ton of
    ''' 12/(3.413 × 2.93) = 1.2.
    ''' </summary>
    Public Function ConvertEff(ByVal fEff As Double, ByVal fromType As GlobalVars.EfficiencyUnits, ByVal toType As GlobalVars.EfficiencyUnits) As Double
        Dim fTemp As Double = 0.0
        If fromType = toType Then
            fTemp = fEff
        Else
            fTemp = Convert2COP(fEff, fromType)
            fTemp = ConvertFromCOP(fTemp, toType)
        End If

        ConvertEff = fTemp
    End Function

    ''' <summary>
    ''' Multiplies by the fixed factor 33476: an input of 2 gives 66952.
    ''' </summary>
    Public Function ConvertBHP2BTU(ByVal fBHP As Double) As Double
        ConvertBHP2BTU = fBHP * 33476
    End Function
    ''' <summary>
    ''' Divides by the same factor as ConvertBHP2BTU: 66952 gives 2.
    ''' </summary>
    Public Function ConvertBTU2BHP(ByVal fBTU As Double) As Double
        ConvertBTU2BHP = fBTU / 33476
    End Function

    ''' <summary>
    ''' Turns decimal hours into "h:mm", truncating the minutes: 7.5 gives "7:30" and 7.999 gives
    ''' "7:59". A negative input gives "0:00", and hours are not zero-padded.
    ''' </summary>
    Public Function Float2Time(ByVal dTime As Double) As String
        Dim iHour As Short
        Dim iMin As Short

        '<00:00 - 99:59
        If dTime < 0 Then
            iHour = 0
            iMin = 0
        Else
            iHour = CShort(Int(dTime))
            iMin = CShort(Int((dTime - iHour) * 60))
        End If
        Float2Time = CStr(iHour) & ":" & VB6.Format(iMin, "00")
    End Function

    ''' <summary>
    ''' Parses "h:mm", "hhmm" or a bare hour into decimal hours, returning -1 when out of range.
    ''' "7:30" and "730" both give 7.5, "7" and "7:" give 7, and "24:30" passes the first range test
    ''' but totals 24.5 and so gives -1.
    ''' </summary>
    Public Function Time2Float(ByRef sTime As String) As Double
        Dim i As Short
        Dim iHour As Short
        Dim iMin As Short
        iHour = 0
        iMin = 0

        i = InStr(sTime, ":")
        If i = 0 Then
            ' Without a colon, a value of 100 or more is read as hhmm: 1245 gives hour 12 and
            ' minute 45.
            If SafeCInt(sTime) >= 100 Then
                iHour = SafeCInt(sTime) \ 100
                iMin = SafeCInt(sTime) Mod 100
            Else
                iHour = SafeCInt(sTime)
            End If
        Else
            iHour = SafeCInt(Mid(sTime, 1, i - 1))
            If i < Len(sTime) Then
                ' Only two characters after the colon are read, so "7:305" yields minute 30.
                iMin = SafeCInt(Mid(sTime, i + 1, 2))
            Else
                iMin = 0
            End If
        End If

        ' Minute 60 is accepted, so "7:60" gives 8.0. Unparseable parts become 0 through SafeCInt,
        ' so an empty string gives 0.
        If iHour < 0 Or iHour > 24 Or iMin < 0 Or iMin > 60 Then
            Time2Float = -1
        Else
            Time2Float = iHour + SafeCDbl(iMin) / 60
        End If

        If Time2Float > 24 Then
            Time2Float = -1
        End If

    End Function
	''' <summary>
	''' Converts a recordset Field's value, or any other object, to Integer under Option Strict Off.
	''' Any conversion error, such as Null, text or overflow, returns 0 instead of raising.
	''' Fractions round to even: 2.5 gives 2 and 3.5 gives 4.
	''' </summary>
	Public Function SafeCInt(ByRef InputVal As Object) As Integer
		On Error Resume Next
		Dim intVal As Integer
		
		If TypeOf InputVal Is ADODB.Field Then
			Dim rsVal As ADODB.Field = InputVal
			intVal = rsVal.Value
		Else
			intVal = InputVal
		End If
		
		If Err.Number = 0 Then
			SafeCInt = intVal
		Else
			SafeCInt = 0
		End If
	End Function
	
	''' <summary>
	''' Same pattern for Long: a Field's value or a plain object, with any conversion error
	''' returning 0.
	''' </summary>
	Public Function SafeCLng(ByRef InputVal As Object) As Long
		On Error Resume Next
		Dim lngVal As Long
		
		If TypeOf InputVal Is ADODB.Field Then
			Dim rsVal As ADODB.Field = InputVal
			lngVal = rsVal.Value
		Else
			lngVal = InputVal
		End If
		
		If Err.Number = 0 Then
			SafeCLng = lngVal
		Else
			SafeCLng = 0
		End If
	End Function
	
	''' <summary>
	''' Same pattern for Double; a Null field or non-numeric text returns 0.
	''' </summary>
	Public Function SafeCDbl(ByRef InputVal As Object) As Double
		On Error Resume Next
		Dim dblVal As Double
		
		If TypeOf InputVal Is ADODB.Field Then
			Dim rsVal As ADODB.Field = InputVal
			dblVal = rsVal.Value
		Else
			dblVal = InputVal
		End If
		
		If Err.Number = 0 Then
			SafeCDbl = dblVal
		Else
			SafeCDbl = 0
		End If
	End Function
	
	''' <summary>
	''' Same pattern for String; a Null field returns "" because converting it to text raises an
	''' error.
	''' </summary>
	Public Function SafeCStr(ByRef InputVal As Object) As String
		On Error Resume Next
		Dim strVal As String
		
		If TypeOf InputVal Is ADODB.Field Then
			Dim rsVal As ADODB.Field = InputVal
			strVal = rsVal.Value
		Else
			strVal = InputVal
		End If
		
		If Err.Number = 0 Then
			SafeCStr = strVal
		Else
			SafeCStr = ""
		End If
	End Function
	
	''' <summary>
	''' Caps a schedule value at 24 hours per day, 7 days per week, 52 weeks per year or 8760 hours
	''' per year. A larger value shows a warning, writes the cap back into InputVal and returns
	''' False; e.g. 30 with HOURPERDAY sets InputVal to 24. Values at or below the cap, including
	''' negatives, pass unchanged, and a value that cannot be read returns False after the message.
	''' </summary>
	Public Function SafeMaxDateTime(ByVal Type As DateTimeType, ByRef InputVal As Object) As Boolean
		On Error Resume Next
		Dim intVal As Integer
		Dim strErr As String
		Dim bIsValid As Boolean = True
		
		If TypeOf InputVal Is ADODB.Field Then
			Dim rsVal As ADODB.Field = InputVal
			intVal = rsVal.Value
		Else
			intVal = InputVal
		End If
		
		If Err.Number = 0 Then
			' Every alias of DateTimeType lands in one of these four cases because it shares a
			' base value.
			Select Case Type
				Case DateTimeType.HOURPERDAY
					If intVal > 24 Then
						strErr = "Invalid input, number of Hours/Day can't be greater than 24"
						InputVal = 24
						bIsValid = False
					End If
				Case DateTimeType.DAYPERWEEK
					If intVal > 7 Then
						strErr = "Invalid input, number of Day/Week can't be greater than 7"
						InputVal = 7
						bIsValid = False
					End If
				Case DateTimeType.HOURPERYEAR
					If intVal > 8760 Then
						strErr = "Invalid input, number of Hour/Year can't be greater than 8760"
						InputVal = 8760
						bIsValid = False
					End If
				Case DateTimeType.WEEKPERYEAR
					If intVal > 52 Then
						strErr = "Invalid input, number of Week/Year can't be greater than 52"
						InputVal = 52
						bIsValid = False
					End If
			End Select
		Else
			bIsValid = False
		End If
		
		If Not bIsValid Then
            MsgBox(strErr, MsgBoxStyle.Exclamation, "CALRENEX")
		End If
		
		SafeMaxDateTime = bIsValid
	End Function
	
	''' <summary>
	''' Returns a single space for empty text, Null or a value that cannot be read, and the text
	''' itself otherwise. The result is therefore never zero-length.
	''' </summary>
	Public Function NonEmptyString(ByRef InputVal As Object) As String
		On Error Resume Next
		Dim tmpStr As String
		Dim strVal As String
		
		If TypeOf InputVal Is ADODB.Field Then
			Dim rsVal As ADODB.Field = InputVal
			strVal = rsVal.Value
		Else
			strVal = InputVal
		End If
		
		If Err.Number = 0 Then
			tmpStr = strVal
			If Len(strVal) = 0 Then
				NonEmptyString = " "
			Else
				NonEmptyString = strVal
			End If
		Else
			NonEmptyString = " "
		End If
	End Function
	
	''' <summary>
	''' Returns "" for a value that reads as zero, such as "0" or "0.00", and the original text
	''' otherwise. A failure while reading the value also yields "".
	''' </summary>
	Public Function NonZeroString(ByRef InputVal As Object) As String
		On Error Resume Next
		Dim tmpStr As String
		Dim dblVal As String
		
		If TypeOf InputVal Is ADODB.Field Then
			Dim rsVal As ADODB.Field = InputVal
			dblVal = rsVal.Value
		Else
			dblVal = InputVal
		End If
		
		If Err.Number = 0 Then
			tmpStr = dblVal
			If CDbl(dblVal) = 0 Then
				NonZeroString = ""
			Else
				NonZeroString = dblVal
			End If
		Else
			NonZeroString = ""
		End If
	End Function
	
	Public Sub ClearCalcResults(ByRef SavingsRes As CalcResults.CALC_RESULTS)
		' Resets the hours, kW, kWh and therms for both baseline and proposed cases. The parameter
		' is ByRef, so the caller's own value is changed.
		SavingsRes.dBaselineHourFL = 0
		SavingsRes.dBaselineHourMod = 0
		SavingsRes.dBaselineKW = 0
		SavingsRes.dBaselineKWH = 0
		SavingsRes.dBaselineTherms = 0
		
		SavingsRes.dProposedHourFL = 0
		SavingsRes.dProposedHourMod = 0
		SavingsRes.dProposedKW = 0
		SavingsRes.dProposedKWH = 0
		SavingsRes.dProposedTherms = 0
	End Sub
	'=====================================================================================================
	'Given a measure type, return the # of sheets used for calculation, most of this dealing with complicated
	'measure calculation. They are calculated with both baselined and proposed information.
	Public Function SheetsPerMeasure(ByVal MeasType As GlobalVars.MeasureType, Optional ByRef iCalcMethod As GlobalVars.CalcMethod = GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS) As Short
		' Types not listed, such as TYPE_PGE_DR, return 0. The count depends only on the type,
		' except for air compressors: 4 sheets before 2004 and 8 from 2004.
		Select Case MeasType
			Case GlobalVars.MeasureType.TYPE_GENERAL
				SheetsPerMeasure = 3
			Case GlobalVars.MeasureType.TYPE_LIGHTING
                SheetsPerMeasure = 4
            Case GlobalVars.MeasureType.TYPE_LIGHTING_CONTROL
                SheetsPerMeasure = 3
            Case GlobalVars.MeasureType.TYPE_HVAC
                SheetsPerMeasure = 3
            Case GlobalVars.MeasureType.TYPE_VSD
                SheetsPerMeasure = 4
            Case GlobalVars.MeasureType.TYPE_BOILER
                SheetsPerMeasure = 3
            Case GlobalVars.MeasureType.TYPE_PVSD
                SheetsPerMeasure = 3
            Case GlobalVars.MeasureType.TYPE_INJ_MOLD
                SheetsPerMeasure = 3
            Case GlobalVars.MeasureType.TYPE_MOTOR
                SheetsPerMeasure = 4
            Case GlobalVars.MeasureType.TYPE_AIR_COMP
                If GlobalVars.iProjectYear < 2004 Then
                    SheetsPerMeasure = 4
                Else
                    SheetsPerMeasure = 8
                End If
            Case GlobalVars.MeasureType.TYPE_ECONO_CYCLE
                SheetsPerMeasure = 3
            Case GlobalVars.MeasureType.TYPE_DAIRY_PUMP
                SheetsPerMeasure = 3
            Case GlobalVars.MeasureType.TYPE_COOLROOF
                SheetsPerMeasure = 2
            Case GlobalVars.MeasureType.TYPE_WET_CLEANING
                SheetsPerMeasure = 2
            Case GlobalVars.MeasureType.TYPE_CHILLER_VSD
                SheetsPerMeasure = 3
            Case GlobalVars.MeasureType.TYPE_DEMAND_CONTROL_VENT
                SheetsPerMeasure = 2
            Case GlobalVars.MeasureType.TYPE_GARAGE_CO_SENSOR
                SheetsPerMeasure = 2
            Case GlobalVars.MeasureType.TYPE_PULSE_COOLING
                SheetsPerMeasure = 3
            Case GlobalVars.MeasureType.TYPE_DRIP_IRRIGATION
                SheetsPerMeasure = 3
            Case GlobalVars.MeasureType.TYPE_PUMP_OFF_CONTROL
                SheetsPerMeasure = 2
            Case GlobalVars.MeasureType.TYPE_WASTEWATER_RETRO
                SheetsPerMeasure = 3
            Case GlobalVars.MeasureType.TYPE_THERMAL_OXIDIZER
                SheetsPerMeasure = 5
            Case GlobalVars.MeasureType.TYPE_PROCESS_CHILLER
                SheetsPerMeasure = 2
            Case GlobalVars.MeasureType.TYPE_REFRIGERATED_TANK
                SheetsPerMeasure = 4
            Case GlobalVars.MeasureType.TYPE_COOLING_TOWER_VSD
                SheetsPerMeasure = 4
            Case GlobalVars.MeasureType.TYPE_RAPID_CLOSE_DOORS
                SheetsPerMeasure = 5
            Case GlobalVars.MeasureType.TYPE_BELRAVEL_PEAK_LIGHTING
                SheetsPerMeasure = 4
            Case GlobalVars.MeasureType.TYPE_STEAM_TRAP
                SheetsPerMeasure = 3
            Case GlobalVars.MeasureType.TYPE_LOW_SHGC_WINDOWS
                SheetsPerMeasure = 3
            Case GlobalVars.MeasureType.TYPE_PUMPING_SYSTEM
                SheetsPerMeasure = 9
            Case GlobalVars.MeasureType.TYPE_INT_BALLAST_CMH_LAMP
                SheetsPerMeasure = 1
            Case GlobalVars.MeasureType.TYPE_RETRO_T5_LIGHTING
                SheetsPerMeasure = 1
            Case GlobalVars.MeasureType.TYPE_ECM_CONDENSOR_FAN
                SheetsPerMeasure = 1
            Case GlobalVars.MeasureType.TYPE_HIGH_EFF_POOL_HEATER
                SheetsPerMeasure = 1
            Case GlobalVars.MeasureType.TYPE_COMMERCIAL_LAUNDRY
                SheetsPerMeasure = 1
            Case GlobalVars.MeasureType.TYPE_FAN_SYSTEM
                SheetsPerMeasure = 9
        End Select

    End Function
	
	''' <summary>
	''' Maps combo text back to a method. Both "Customized Calculation Tools" and "Early Retirement"
	''' give METHOD_MEASURED_SAVINGS, and any other text, including "Engineering Calculations" and
	''' "", gives METHOD_GENERAL.
	''' </summary>
	Public Function CalcMethodName2ID(ByVal sCalcMethod As String) As GlobalVars.CalcMethod
		If sCalcMethod = "Reference Tables" Then
			CalcMethodName2ID = GlobalVars.CalcMethod.METHOD_CALC_SAVINGS
        ElseIf sCalcMethod = "Customized Calculation Tools" Then
            CalcMethodName2ID = GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS
        ElseIf sCalcMethod = "Early Retirement" Then
            CalcMethodName2ID = GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS
        ElseIf sCalcMethod = "Itemized (Express Efficiency)" Then
            CalcMethodName2ID = GlobalVars.CalcMethod.METHOD_PRESCRIBED
        Else
            CalcMethodName2ID = GlobalVars.CalcMethod.METHOD_GENERAL
        End If
    End Function
	
    ''' <summary>
    ''' These names are the exact strings getCalcMethods and CalcMethodStrArr put in lists and
    ''' CalcMethodName2ID reads back, so changing one means changing both directions. Any method not
    ''' listed gives "".
    ''' </summary>
    Public Function CalcMethodID2Name(ByVal iCalcMethod As GlobalVars.CalcMethod) As String
		If iCalcMethod = GlobalVars.CalcMethod.METHOD_CALC_SAVINGS Then
			CalcMethodID2Name = "Reference Tables"
        ElseIf iCalcMethod = GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS Then
            CalcMethodID2Name = "Customized Calculation Tools"
        ElseIf iCalcMethod = GlobalVars.CalcMethod.METHOD_GENERAL Then
            CalcMethodID2Name = "Engineering Calculations"
        ElseIf iCalcMethod = GlobalVars.CalcMethod.METHOD_PRESCRIBED Then
            CalcMethodID2Name = "Itemized (Express Efficiency)"
		Else
			CalcMethodID2Name = ""
		End If
	End Function
	
	''' <summary>
	''' Builds the program name from the default incentive program. The statewide offering gives
	''' e.g. "Statewide Customized Offering Program 2012". Others give "Energy Efficiency Program -
	''' " plus the Name, and a COMMUNITY program whose Category differs from its Name (ignoring
	''' case) puts the Category in between, e.g. "Energy Efficiency Program - Schools - North".
	''' </summary>
	Public Function CurrentProgramName() As String
		Dim ProgramName As String
		Dim Category As String
		Dim sUtility As String
		Dim sep As String
		Dim AppCat As Object
		
        ProgramName = LookupStringField("Type", "IncentiveProgram", "ID=" & GlobalVars.iDefaultIncentiveProgram)
		
		If ProgramName = "Statewide Customized Offering" Then
            CurrentProgramName = "Statewide Customized Offering Program " & CStr(GlobalVars.iProjectYear)
		Else
			Category = LookupStringField("Name", "IncentiveProgram", "ID=" & GlobalVars.iDefaultIncentiveProgram)
			sep = " - "
			If ProgramName = "COMMUNITY" Then
				AppCat = LookupStringField("Category", "IncentiveProgram", "ID=" & GlobalVars.iDefaultIncentiveProgram)
				If String.Compare(Category, AppCat, True) <> 0 Then
					sep = " - " & AppCat & " - "
				End If
			End If
            CurrentProgramName = "Energy Efficiency Program" & sep & Category
		End If
	End Function
	
	''' <summary>
	''' Returns a fixed bold HTML fragment whose lines are separated by &lt;br&gt; tags.
	''' </summary>
	Public Function ProgramSubmittalAddress() As String
        ProgramSubmittalAddress = "<b>Example Utility Company<br> Business Incentives and Services<br> P.O. Box 100<br> Exampletown, CA 90000<br> Fax: 555-555-0100<br><br> Questions? 555-555-0199</b>"
	End Function

    ''' <summary>
    ''' Lists state abbreviations in the order the query returns them, since it has no ORDER BY.
    ''' </summary>
    Public Sub LoadStateList(ByRef ctrl As System.Windows.Forms.ComboBox)
        ctrl.Items.Clear()
        With WorkingDatabase.Execute("SELECT * FROM States")
            Do Until .EOF
                ctrl.Items.Add(.Fields("Abbreviation").Value)
                .MoveNext()
            Loop
        End With
    End Sub

    Public Sub LoadPayeeList(ByRef ctrl As System.Windows.Forms.ComboBox)
        ctrl.Items.Clear()
        ' BELRAVEL alone offers the fourth payee option. The first three keep the same positions as in
        ' PayeesArr.
        If GlobalVars.iDefaultUtility = GlobalVars.Utility.BELRAVEL Then
            ctrl.Items.Add("Sponsor")
            ctrl.Items.Add("Customer")
            ctrl.Items.Add("Third Party")
            ctrl.Items.Add("Credit Customer Account")
        Else
            ctrl.Items.Add("Sponsor")
            ctrl.Items.Add("Customer")
            ctrl.Items.Add("Third Party")
        End If
    End Sub

    Public Sub LoadWeatherList(ByRef ctrl As System.Windows.Forms.ComboBox)
        ctrl.Items.Clear()
        With WorkingDatabase.Execute("SELECT * FROM WeatherZone ORDER BY ID")
            Do Until .EOF
                ctrl.Items.Add(.Fields("Name").Value)
                .MoveNext()
            Loop
        End With
    End Sub
	
	''' <summary>
	''' Building definitions whose BldgType is the ID of the 'Custom' building type get a "
	''' (Custom)" suffix; if no such type exists, the ID is -1 and no suffix is added. "New Building
	''' (Custom)" is always appended last, so its index equals the number of definitions.
	''' </summary>
	Public Sub LoadBuildingTypeList(ByRef ctrl As System.Windows.Forms.ComboBox)
        Dim customID As Short
        customID = LookupIntegerField("ID", "BuildingType", "Name='Custom'", -1)
		ctrl.Items.Clear()
        With WorkingDatabase.Execute("SELECT * FROM BuildingDef ORDER BY ID")
            Do Until .EOF
                If (.Fields("BldgType").Value = customID) Then
                    ctrl.Items.Add(.Fields("Name").Value & " (Custom)")
                Else
                    ctrl.Items.Add(.Fields("Name").Value)
                End If
                .MoveNext()
            Loop
        End With
        ctrl.Items.Add("New Building (Custom)")
	End Sub

    ''' <summary>
    ''' A row is listed when the text of its MeasureType column contains the measure type number as
    ''' text, so one column can name several types.
    ''' </summary>
    Public Sub LoadBuildingTypeListCS(ByRef ctrl As System.Windows.Forms.ComboBox, ByRef mtype As GlobalVars.MeasureType)
        ctrl.Items.Clear()
        With WorkingDatabase.Execute("SELECT * FROM BuildingTypeCS ORDER BY ID")
            Do Until .EOF
                If InStr(CStr(.Fields("MeasureType").Value), CStr(mtype)) <> 0 Then
                    ctrl.Items.Add(.Fields("Name").Value)
                End If
                .MoveNext()
            Loop
        End With
    End Sub

	Public Sub LoadLightingTypesCS(ByRef ctrl As System.Windows.Forms.ComboBox)
		ctrl.Items.Clear()
		With WorkingDatabase.Execute("SELECT * FROM LightingTableCS ORDER BY ID")
			Do Until .EOF
                ctrl.Items.Add(.Fields("Description").Value)
				.MoveNext()
			Loop
        End With
	End Sub
	
	Public Sub LoadHVACTypesCS(ByRef ctrl As System.Windows.Forms.ComboBox)
		ctrl.Items.Clear()
		With WorkingDatabase.Execute("SELECT * FROM HVACDescriptionCS ORDER BY ID")
			Do Until .EOF
                ctrl.Items.Add(.Fields("Description").Value)
				.MoveNext()
            Loop
        End With
    End Sub

    Public Sub LoadVSDTypesCS(ByRef ctrl As System.Windows.Forms.ComboBox)
        ctrl.Items.Clear()
        With WorkingDatabase.Execute("SELECT * FROM VSDDescriptionCS ORDER BY ID")
            Do Until .EOF
                ctrl.Items.Add(.Fields("Description").Value)
                .MoveNext()
            Loop
        End With
    End Sub
	
	''' <summary>
	''' The building type number picks a column by letter: 1 gives "A" and 2 gives "B". The table
	''' must have one such column per building type, and rows with a positive value there are listed
	''' in ID order. If the query fails, the error is ignored and the combo stays empty.
	''' </summary>
	Public Sub LoadTypesCS(ByRef sTable As String, ByRef ctrl As System.Windows.Forms.ComboBox, ByRef iBldgType As Short)
        Dim SQL As String
        Dim rs As ADODB.Recordset
        Dim sBldgType As String
        sBldgType = Chr(iBldgType + 64)
        ctrl.Items.Clear()
        On Error Resume Next
		'Load data for boiler applications
        SQL = "SELECT * FROM " & sTable & " WHERE " & sBldgType & " > 0 ORDER BY ID"
        rs = WorkingDatabase.Execute(SQL)
        If Not rs Is Nothing Then
            Do Until rs.EOF
                ctrl.Items.Add(rs.Fields("Description").Value)
                rs.MoveNext()
            Loop
        End If
    End Sub

	Public Sub LoadCoolTypeList(ByRef ctrl As System.Windows.Forms.ComboBox)
		ctrl.Items.Clear()
		With WorkingDatabase.Execute("SELECT * FROM CoolType ORDER BY ID")
			Do Until .EOF
                ctrl.Items.Add(.Fields("Name").Value)
				.MoveNext()
			Loop
        End With
	End Sub
	
	''' <summary>
	''' Chiller VSD, cooling tower VSD and economizer measures each filter the system types and sort
	''' them by SortOrder. Before 2005, every other measure gets the IDs below 21 and above 46 in ID
	''' order, then IDs 21 to 46 at the end through DEPFlag, so ID 30 appears after ID 50.
	''' </summary>
	Public Sub LoadCoolSystemType(ByRef ctrl As System.Windows.Forms.ComboBox, Optional ByVal iType As GlobalVars.MeasureType = GlobalVars.MeasureType.TYPE_HVAC)
        Dim sSQL As String

        ctrl.Items.Clear()

        If iType = GlobalVars.MeasureType.TYPE_CHILLER_VSD Then
            sSQL = "SELECT Name FROM CoolSystemType WHERE MeasureIDVSD>=0 ORDER BY SortOrder"
        ElseIf iType = GlobalVars.MeasureType.TYPE_COOLING_TOWER_VSD Then
            sSQL = "SELECT Name FROM CoolSystemType WHERE HasCoolingTower=True ORDER BY SortOrder"
        ElseIf iType = GlobalVars.MeasureType.TYPE_ECONO_CYCLE Then
            sSQL = "SELECT Name FROM CoolSystemType WHERE MeasureIDEconomizer>=0 ORDER BY SortOrder"
        ElseIf GlobalVars.iProjectYear < 2005 Then
            'this is a discontinuous list.  We don't use the sort order, instead, apply the original
            'sort order, (removing the deprecated systems) and force the deprecated ones to go to the end.
            sSQL = "SELECT Name, ID, 0 AS DEPFlag FROM CoolSystemType WHERE ((ID<21) OR (ID>46))" & _
                " UNION SELECT Name, ID, 1 AS DEPFlag FROM CoolSystemType WHERE ((ID>20) AND (ID<47))" & _
                " ORDER BY DEPFlag, ID"
        Else
            sSQL = "SELECT Name FROM CoolSystemType ORDER BY SortOrder"
        End If
        With WorkingDatabase.Execute(sSQL)
            Do Until .EOF
                ctrl.Items.Add(.Fields("Name").Value)
                .MoveNext()
            Loop
        End With

    End Sub
    ''' <summary>
    ''' Adds HVACBuildingType objects rather than strings. DisplayMember makes the combo show each
    ''' object's Description.
    ''' </summary>
    Public Sub LoadLowSHGCWindowsHVACTypes(ByRef ctrl As System.Windows.Forms.ComboBox, ByVal iBuildingID As Integer)
        Dim hvacOption As LowSHGCWindowsMeasureFuncs.HVACBuildingType
        ctrl.Items.Clear()
        With WorkingDatabase.Execute("SELECT * FROM EngageLowSHGCWindows WHERE BuildingID=" & CStr(iBuildingID) & " ORDER BY Description")
            Do Until .EOF
                hvacOption = New LowSHGCWindowsMeasureFuncs.HVACBuildingType(.Fields("ID").Value, .Fields("Description").Value)
                ctrl.Items.Add(hvacOption)
                .MoveNext()

            Loop
        End With
        ctrl.DisplayMember = "Description"
        ctrl.ValueMember = "ID"
    End Sub
    ''' <summary>
    ''' Same source table as LoadLowSHGCWindowsHVACTypes, with a prompt entry of ID 0 at index 0.
    ''' Real entries therefore start at index 1.
    ''' </summary>
    Public Sub LoadCoolRoofHVACTypes(ByRef ctrl As System.Windows.Forms.ComboBox, ByVal iBuildingID As Integer)
        Dim hvacOption As LowSHGCWindowsMeasureFuncs.HVACBuildingType
        ctrl.Items.Clear()
        hvacOption = New LowSHGCWindowsMeasureFuncs.HVACBuildingType(0, "---- Select HVAC Type ----")
        ctrl.Items.Add(hvacOption)

        With WorkingDatabase.Execute("SELECT * FROM EngageLowSHGCWindows WHERE BuildingID=" & CStr(iBuildingID) & " ORDER BY Description")
            Do Until .EOF
                hvacOption = New LowSHGCWindowsMeasureFuncs.HVACBuildingType(.Fields("ID").Value, .Fields("Description").Value)
                ctrl.Items.Add(hvacOption)
                .MoveNext()

            Loop
        End With
        ctrl.DisplayMember = "Description"
        ctrl.ValueMember = "ID"
    End Sub

    ''' <summary>
    ''' Builds "SELECT field FROM table crit", so sCrit must carry its own WHERE or ORDER BY
    ''' keywords. Only the first column is listed, and a failing query leaves the combo empty
    ''' because errors are ignored.
    ''' </summary>
    Public Sub LoadComboBoxItems(ByRef ctrl As System.Windows.Forms.ComboBox, ByRef sField As String, ByRef sTable As String, ByRef sCrit As String)
        Dim SQL As String
        Dim rs As ADODB.Recordset

        ctrl.Items.Clear()
        On Error Resume Next
        SQL = "SELECT " & sField & " FROM " & sTable & " " & sCrit
        rs = WorkingDatabase.Execute(SQL)
        If Not rs Is Nothing Then
            Do Until rs.EOF
                ctrl.Items.Add(rs.Fields(0).Value)
                rs.MoveNext()
            Loop
        End If
    End Sub

    ''' <summary>
    ''' "AC&amp;&amp;R" shows as "AC&amp;R" in a label that treats &amp; as a mnemonic marker; 2001
    ''' uses "HVAC" instead.
    ''' </summary>
    Public Function HVAC2ACR(ByRef iProjYear As Short) As String
        If iProjYear = 2001 Then
            HVAC2ACR = "HVAC"
        Else
            HVAC2ACR = "AC&&R"
        End If
    End Function

    Public Sub SetSelected(ByRef Ctl As System.Windows.Forms.TextBox)
        With Ctl
            .SelectionStart = 0
            .SelectionLength = Len(Ctl.Text)
        End With
    End Sub

	''' <summary>
	''' A disabled text box gets the RGB(128,128,128) grey instead of Gainsboro. The box goes
	''' through a Control variable because a ByRef TextBox cannot be passed to a ByRef Control
	''' parameter directly, and it is copied back afterwards.
	''' </summary>
	Public Sub EnableTextBox(ByRef box As System.Windows.Forms.TextBox, ByRef enabled As Boolean)
        Dim ctrl As System.Windows.Forms.Control = box
        EnableControl(ctrl, enabled, System.Drawing.ColorTranslator.FromOle(RGB(128, 128, 128)))
        box = CType(ctrl, System.Windows.Forms.TextBox)
	End Sub

	Public Sub EnableControl(ByRef ctrl As System.Windows.Forms.Control, ByVal enabled As Boolean)
        Call EnableControl(ctrl, enabled, System.Drawing.Color.Gainsboro)
    End Sub

    ''' <summary>
    ''' Check boxes keep their back colour. Any other control turns white when enabled and takes
    ''' bkgnd when disabled.
    ''' </summary>
    Public Sub EnableControl(ByRef ctrl As System.Windows.Forms.Control, ByVal enabled As Boolean, ByVal bkgnd As System.Drawing.Color)
        ctrl.Enabled = enabled
        If Not TypeOf ctrl Is System.Windows.Forms.CheckBox Then
            If enabled Then
                ctrl.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
            Else
                ctrl.BackColor = bkgnd
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rounds a speed up to the next of 900, 1200, 1800 or 3600 and caps it at 3600. Example: 1000
    ''' gives 1200, 1800 stays 1800, and 5000 gives 3600.
    ''' </summary>
    Public Function AdjustableRPM(ByRef fRPM As Single) As Single
        If fRPM <= 900 Then
            AdjustableRPM = 900
        ElseIf fRPM <= 1200 Then
            AdjustableRPM = 1200
        ElseIf fRPM <= 1800 Then
            AdjustableRPM = 1800
        ElseIf fRPM <= 3600 Then
            AdjustableRPM = 3600
        Else
            AdjustableRPM = 3600
        End If
    End Function

    ''' <summary>
    ''' Chooses customer wording up to 2002 and service account wording after, with option 1 as the
    ''' smaller size. It passes through InputBoxFuncs.getOptionInput's result and its ByRef
    ''' selections.
    ''' </summary>
    Public Function PromptProjectSize(ByRef bOpt1IsSel As Boolean, ByRef frmOwner As System.Windows.Forms.Form, ByRef sHelpRef As String, ByRef iResult As Short) As Short
        Dim sTitle As String
        Dim sOpt1 As String
        Dim sOpt2 As String

        If GlobalVars.iProjectYear <= 2002 Then
            sTitle = "Enter Customer size in terms of kW demand or therms/year usage."
            sOpt1 = "Small Customer (< 500 kW or 250,000 therms/year)"
            sOpt2 = "Large Customer (>= 500 kW or 250,000 therms/year)"
        Else
            sTitle = "Enter Service Account/Agreement size in terms of kW demand or therms/year usage."
            sOpt1 = "< 500 kW or 250,000 therms/year"
            sOpt2 = ">= 500 kW or 250,000 therms/year"
        End If
        PromptProjectSize = InputBoxFuncs.getOptionInput(sTitle, sOpt1, sOpt2, bOpt1IsSel, frmOwner, sHelpRef, iResult)
    End Function

    Public Function NewerVersion(ByVal s As String) As Boolean
        Dim myVersion As Version = New Version(SafeCStr(Application.ProductVersion))
        Dim otherVersion As Version = New Version(s)
        If myVersion.CompareTo(otherVersion) < 0 Then
            NewerVersion = True
        Else
            NewerVersion = False
        End If
    End Function

    ''' <summary>
    ''' Returns the response body decoded as UTF-8, with the timeout given in seconds and converted
    ''' to milliseconds. Any failure, including a timeout or an HTTP error status, which GetResponse
    ''' raises as a WebException, returns "". A caller cannot tell an empty body from a failure.
    ''' </summary>
    Public Function DownloadFile(ByVal URL As String, Optional ByVal TimeoutSeconds As Integer = 5) As String

        Try
            Dim requestDetails As Net.WebRequest = Net.WebRequest.Create(URL)

            requestDetails.Timeout = TimeoutSeconds * 1000
            Dim response As Net.WebResponse = requestDetails.GetResponse()
            Dim sr As IO.StreamReader = New IO.StreamReader(response.GetResponseStream(), System.Text.Encoding.GetEncoding("utf-8"))

            DownloadFile = sr.ReadToEnd()

            If Not response Is Nothing Then response.Close()
        Catch ex As Exception
            DownloadFile = String.Empty
        End Try

    End Function

    ''' <summary>
    ''' Streams the response into DestFile 1024 bytes at a time, creating or overwriting the file. A
    ''' negative timeout waits indefinitely. Any exception returns False.
    ''' </summary>
    Public Function DownloadFile2(ByVal URL As String, ByVal DestFile As String, Optional ByVal TimeoutSeconds As Integer = 5) As Boolean
        Dim bytes(1024) As Byte
        Try
            Dim requestDetails As Net.WebRequest = Net.WebRequest.Create(URL)

            If TimeoutSeconds < 0 Then
                requestDetails.Timeout = System.Threading.Timeout.Infinite
            Else
                requestDetails.Timeout = TimeoutSeconds * 1000
            End If

            Dim response As Net.WebResponse = requestDetails.GetResponse()

            Dim sr As IO.Stream = response.GetResponseStream()
            Dim outfile As New IO.FileStream(DestFile, IO.FileMode.Create, IO.FileAccess.Write)
            Dim bytesread As Integer = sr.Read(bytes, 0, 1024)

            Do While bytesread > 0
                outfile.Write(bytes, 0, bytesread)
                bytesread = sr.Read(bytes, 0, 1024)
            Loop

            outfile.Flush()
            outfile.Close()

            If Not response Is Nothing Then response.Close()
            DownloadFile2 = True
        Catch ex As Exception
            DownloadFile2 = False
        End Try

    End Function


	''' <summary>
	''' Returns all four payee labels whatever the utility. LoadPayeeList adds the same first three
	''' labels in the same positions.
	''' </summary>
	Public Function PayeesArr() As String()
		Dim arrPayee(3) As String
		
        arrPayee(0) = "Sponsor"
		arrPayee(1) = "Customer"
		arrPayee(2) = "Third Party"
		arrPayee(3) = "Credit Customer Account"


		PayeesArr = VB6.CopyArray(arrPayee)
	End Function
	
	''' <summary>
	''' Builds "(@ rate unit)  description", e.g. a lighting rate of 0.09 gives "(@ $0.09 kWh/yr)
	''' Lighting" under a US culture. The rate is Incentive plus IncentiveAdder for the default
	''' program type and incentive program. Gas and market transformation gas use therms. The two
	''' spaces after ")" are what EndUseTypeStrToID skips.
	''' </summary>
	Public Function EndUseTypeIDToStr(ByRef endUse As GlobalVars.EndUseType) As String
		Dim endUseStr As String
		
		Dim endUseRate As String
		Dim unitStr As String
		
		endUseStr = LookupStringField("Description", "EndUseType", "ID =" & CStr(endUse))
		endUseRate = LookupStringField("(Incentive + IncentiveAdder) as Incentive", " IncentiveRates, IncentiveProgram", "IncentiveRates.IncentiveProgramID = IncentiveProgram.ID and ProgramTypeID = " & CStr(iDefaultProgramType) & " and EndUseTypeID =" & CStr(endUse) & " and IncentiveProgram.ID=" & CStr(iDefaultIncentiveProgram))

		
		If (endUse = GlobalVars.EndUseType.GAS) Or (endUse = GlobalVars.EndUseType.MARKET_TRANSFORMATION_GAS) Then
			unitStr = " Therm/yr"
		Else
			unitStr = " kWh/yr"
		End If
		
        EndUseTypeIDToStr = "(@ " & Format(endUseRate, "Currency") & unitStr & ")  " & endUseStr
	End Function
	
	''' <summary>
	''' Starts three characters past the last ")", skipping it and the two spaces EndUseTypeIDToStr
	''' writes, then looks up that Description. Text without ")" is used whole, so a plain
	''' description also maps. Quotes are doubled for the SQL literal.
	''' </summary>
	Public Function EndUseTypeStrToID(ByRef endUse As String) As GlobalVars.EndUseType
		Dim iFirstSpace As Integer
        Dim sEndUse As String

        sEndUse = endUse
        iFirstSpace = sEndUse.LastIndexOf(")")
        If iFirstSpace >= 0 And sEndUse.Length > iFirstSpace + 3 Then
            sEndUse = sEndUse.Substring(iFirstSpace + 3)
        End If
		
        EndUseTypeStrToID = LookupIntegerField("ID", "EndUseType", "Description ='" & sEndUse.Replace("'", "''") & "'")
    End Function
	
	''' <summary>
	''' Reverse of InstallTypeStrToID. Any value other than the two retrofit types reads "New
	''' Install".
	''' </summary>
	Public Function InstallTypeIDToStr(ByRef installType As GlobalVars.InstallType) As String
		If installType = GlobalVars.InstallType.RETROFIT Then
            InstallTypeIDToStr = "Retrofit (Same Load / Production)"
        ElseIf installType = GlobalVars.InstallType.RETROFIT_INCREASED_LOAD Then
            InstallTypeIDToStr = "Retrofit (Increased Load / Production)"
        Else
            InstallTypeIDToStr = "New Install"
		End If
	End Function
	
	''' <summary>
	''' Any text other than the two exact labels, including "", maps to RETROFIT.
	''' </summary>
	Public Function InstallTypeStrToID(ByRef installType As String) As GlobalVars.InstallType
        If installType = "New Install" Then
            InstallTypeStrToID = GlobalVars.InstallType.NEW_INSTALL
        ElseIf (installType = "Retrofit (Increased Load / Production)") Then
            InstallTypeStrToID = GlobalVars.InstallType.RETROFIT_INCREASED_LOAD
        Else
            InstallTypeStrToID = GlobalVars.InstallType.RETROFIT
        End If
	End Function
	
	Public Function CategoryStrArr(ByVal utility As GlobalVars.Utility) As String()
		Dim arrCategory As New ArrayList
        ' The list order is the display order. BELRAVEL gets no gas entry, and "Other" is always last.
        arrCategory.Add(EndUseTypeIDToStr(GlobalVars.EndUseType.LIGHTING))
        ' This is the display order CategoryStrArr returns, so a selected index maps to these end
        ' uses only once the BELRAVEL gas gap is taken into account.
        arrCategory.Add(EndUseTypeIDToStr(GlobalVars.EndUseType.HVAC_I))
        arrCategory.Add(EndUseTypeIDToStr(GlobalVars.EndUseType.HVAC_II))
        If utility <> GlobalVars.Utility.BELRAVEL Then arrCategory.Add(EndUseTypeIDToStr(GlobalVars.EndUseType.GAS))
        'the "other" for all Utility is here
        arrCategory.Add(EndUseTypeIDToStr(GlobalVars.EndUseType.OTHER))
		CategoryStrArr = arrCategory.ToArray(GetType(String))
    End Function
	
	''' <summary>
	''' Same list as CategoryStrArr, but SDGE also gets the electric and gas market transformation
	''' entries just before Other.
	''' </summary>
	Public Function ApplicationCategoryStrArr(ByVal utility As GlobalVars.Utility) As String()
		Dim arrCategory As New ArrayList
		arrCategory.Add(EndUseTypeIDToStr(GlobalVars.EndUseType.LIGHTING))
		arrCategory.Add(EndUseTypeIDToStr(GlobalVars.EndUseType.HVAC_I))
        arrCategory.Add(EndUseTypeIDToStr(GlobalVars.EndUseType.HVAC_II))
        
        If utility <> GlobalVars.Utility.BELRAVEL Then arrCategory.Add(EndUseTypeIDToStr(GlobalVars.EndUseType.GAS))

        If utility = GlobalVars.Utility.SDGE Then
            arrCategory.Add(EndUseTypeIDToStr(GlobalVars.EndUseType.MARKET_TRANSFORMATION_ELECTRIC))
            arrCategory.Add(EndUseTypeIDToStr(GlobalVars.EndUseType.MARKET_TRANSFORMATION_GAS))
        End If

		'the "other" for all Utility is here
		arrCategory.Add(EndUseTypeIDToStr(GlobalVars.EndUseType.OTHER))
		ApplicationCategoryStrArr = arrCategory.ToArray(GetType(String))
	End Function
	
	''' <summary>
	''' Customized Calculation Tools is offered only if some MeasureType of this end use allows
	''' calculation. Engineering Calculations is offered unless the global application state is
	''' APP_CALC, so the list can be empty.
	''' </summary>
	Public Function CalcMethodStrArr(ByVal utility As GlobalVars.Utility, ByVal EndUse As GlobalVars.EndUseType) As String()
		Dim arrMethod As New ArrayList
		Dim rs As ADODB.Recordset
		
        rs = WorkingDatabase.Execute("SELECT Name FROM MeasureType WHERE AllowCalculated=TRUE AND " & "EndUseID=" & CStr(EndUse))
        If Not rs.EOF Then
            arrMethod.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS))
        End If
        rs.Close()

        If iAppState <> GlobalVars.ApplicationState.APP_CALC Then
            arrMethod.Add(CalcMethodID2Name(GlobalVars.CalcMethod.METHOD_GENERAL))
        End If

		CalcMethodStrArr = arrMethod.ToArray(GetType(String))
    End Function
	
	''' <summary>
	''' Retrofit is always first. Lighting and prescribed methods stop there. Otherwise increased
	''' load follows if any type of the end use allows it, and new install if one allows it and the
	''' utility is not PG&amp;E.
	''' </summary>
	Public Function InstallTypeStrArr(ByVal EndUse As GlobalVars.EndUseType, ByVal CalcMethod As GlobalVars.CalcMethod) As String()
		Dim arrInstallType As New ArrayList
		Dim rs As ADODB.Recordset
		
        arrInstallType.Add(InstallTypeIDToStr(GlobalVars.InstallType.RETROFIT))
		If EndUse <> GlobalVars.EndUseType.LIGHTING Then
            If CalcMethod <> GlobalVars.CalcMethod.METHOD_PRESCRIBED Then
                rs = WorkingDatabase.Execute("SELECT Name FROM MeasureType WHERE AllowIncreasedLoad=TRUE AND " & "EndUseID=" & CStr(EndUse))
                If Not rs.EOF Then
                    arrInstallType.Add(InstallTypeIDToStr(GlobalVars.InstallType.RETROFIT_INCREASED_LOAD))
                End If

                If iDefaultUtility <> GlobalVars.Utility.PGE Then
                    rs = WorkingDatabase.Execute("SELECT Name FROM MeasureType WHERE AllowNewInstall=TRUE AND " & "EndUseID=" & CStr(EndUse))
                    If Not rs.EOF Then
                        arrInstallType.Add(InstallTypeIDToStr(GlobalVars.InstallType.NEW_INSTALL))
                    End If
                End If
            End If
		End If
		
		InstallTypeStrArr = arrInstallType.ToArray(GetType(String))
    End Function
	
    ''' <summary>
    ''' Lists measure type names for an end use in SortOrder. The query is narrowed by calc method,
    ''' utility and install type, then names that must not be offered are removed from the result.
    ''' </summary>
    Public Function MeasureNamesToStrArr(ByVal Category As GlobalVars.EndUseType, _
                                         ByVal CalcMethod As GlobalVars.CalcMethod, _
                                         ByVal InstallType As GlobalVars.InstallType, _
                                         ByVal Util As GlobalVars.Utility, _
                                         ByVal AppType As GlobalVars.ApplicationType, _
                                         Optional ByRef bIncludeOther As Boolean = True) As String()
        Dim arrMeasure As New ArrayList
        Dim rs As ADODB.Recordset
        Dim SQL As String
        Dim SQLWhere As String

        ' And binds tighter than Or. This branch is therefore taken for BELRAVEL_COMMUNITY and
        ' BELRAVEL_INSTITUTIONAL whatever bBELRAVELSuper is, and for BELRAVEL_SPC only when bBELRAVELSuper is set.
        If bBELRAVELSuper And iDefaultProgramType = GlobalVars.ProgramType.BELRAVEL_SPC Or _
                          iDefaultProgramType = GlobalVars.ProgramType.BELRAVEL_COMMUNITY Or _
                          iDefaultProgramType = GlobalVars.ProgramType.BELRAVEL_INSTITUTIONAL Then
            ' ID 12 is always excluded, while ID 43 is listed only in this branch.
            SQL = "SELECT Name FROM MeasureType WHERE (EndUseID=" & CStr(Category) & ")" & _
                  " AND ID NOT IN(12)"
        Else
            SQL = "SELECT Name FROM MeasureType WHERE (EndUseID=" & CStr(Category) & ")" & _
                " AND ID NOT IN(12,43)"
        End If
        If CalcMethod = GlobalVars.CalcMethod.METHOD_PRESCRIBED Then
            Select Case Util
                Case GlobalVars.Utility.PGE
                    SQLWhere = "WHERE AllowPGE=TRUE"
                Case GlobalVars.Utility.BELRAVEL
                    SQLWhere = "WHERE AllowBELRAVEL=TRUE"
                Case GlobalVars.Utility.SDGE
                    SQLWhere = "WHERE AllowSDGE=TRUE"
                Case Else
                    SQLWhere = String.Empty
            End Select
            ' Prescribed keeps only types with PrescribedMeasureInformation rows for the utility.
            ' Example for PG&E: "... AND (ID IN (SELECT DISTINCT MeasureTypeID FROM
            ' PrescribedMeasureInformation WHERE AllowPGE=TRUE)) AND (AllowItemized=TRUE)". An
            ' unknown utility adds no WHERE, so any prescribed type qualifies.
            SQL = SQL & " AND (ID IN (SELECT DISTINCT MeasureTypeID FROM PrescribedMeasureInformation " & SQLWhere & "))"
            SQL = SQL & " AND (AllowItemized=TRUE)"
        ElseIf CalcMethod = GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS Then
            'To allow a general Lighting meausre in the core to use the WorkPaper, use the following
            SQL = SQL & " AND (AllowCalculated=TRUE)"
        End If

        ' Engineering calculations skip the install-type filter, so every type of the end use is
        ' listed for them.
        If CalcMethod <> GlobalVars.CalcMethod.METHOD_GENERAL Then
            If InstallType = GlobalVars.InstallType.RETROFIT_INCREASED_LOAD Then
                SQL = SQL & " AND (AllowIncreasedLoad=TRUE)"
            ElseIf InstallType = GlobalVars.InstallType.NEW_INSTALL Then
                SQL = SQL & " AND (AllowNewInstall=TRUE)"
            End If
        End If
        SQL = SQL & " ORDER BY SortOrder"

        rs = WorkingDatabase.Execute(SQL)
        Do Until rs.EOF
            arrMeasure.Add(rs.Fields(0).Value)
            rs.MoveNext()
        Loop

        'PGE_DR - a special purpose measure used only for uniqull
        If AppType <> GlobalVars.ApplicationType.PGE_DR Then
            ' ArrayList.Remove deletes the first equal name and does nothing when the name is
            ' absent.
            arrMeasure.Remove(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_PGE_DR))
        End If

        'BELRAVEL No longer want the "Compact Fluourescent Lamp (CFL)" [45] or the "Occupanct Sensor w/
        '     Integrated Fixture, 2 to 20 watts" [43] as a selected measures, but
        '   we do still want these available in the Lighting Study so we will just remove them
        '   from the list of available meausures
        If Util = GlobalVars.Utility.BELRAVEL And Not bBELRAVELSuper Then
            ' This removal applies only to BELRAVEL without bBELRAVELSuper. The three types are still read
            ' from the database but never offered.
            arrMeasure.Remove(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_HIGH_PERFORMING_BAL))
            arrMeasure.Remove(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_VEND_DISP_CONTROL))
            arrMeasure.Remove(MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_INT_BALLAST_CMH_LAMP))
        End If
		MeasureNamesToStrArr = arrMeasure.ToArray(GetType(String))
	End Function
	
	Public Function MeasureTypeToEndUseType(ByVal MeasureType As GlobalVars.MeasureType) As GlobalVars.EndUseType
	    ' Returns the EndUseID column of the type's MeasureType row as an end use value.
	    MeasureTypeToEndUseType = LookupIntegerField("EndUseID", "MeasureType", "ID=" & CStr(MeasureType))
	End Function

    Public Function UtilityIDToName(ByVal UtilityID As GlobalVars.Utility) As String
        ' Falls back to "Unknown" when the utility ID has no Utility row.
        UtilityIDToName = LookupStringField("Name", "Utility", "ID=" & CStr(UtilityID), "Unknown")
    End Function
    Public Function UtilityNameToID(ByVal UtilityName As String) As GlobalVars.Utility
        ' Single quotes are doubled so names containing them still form a valid SQL literal.
        UtilityNameToID = LookupIntegerField("ID", "Utility", "Name='" & UtilityName.Replace("'", "''") & "'")
    End Function
    Public Function UtilityIDToFullName(ByVal UtilityID As GlobalVars.Utility) As String
        UtilityIDToFullName = LookupStringField("FullName", "Utility", "ID=" & CStr(UtilityID), "Unknown")
    End Function
    Public Function UtilityFullNameToID(ByVal UtilityName As String) As GlobalVars.Utility
        ' Matches on FullName, the text UtilityToStrArr lists, with quotes doubled as in
        ' UtilityNameToID.
        UtilityFullNameToID = LookupIntegerField("ID", "Utility", "FullName='" & UtilityName.Replace("'", "''") & "'")
    End Function
    Public Function UtilityIDToURL(ByVal UtilityID As GlobalVars.Utility) As String
        ' Returns the Utility row's URL column, or "Unknown" when there is no row.
        UtilityIDToURL = LookupStringField("URL", "Utility", "ID=" & CStr(UtilityID), "Unknown")
    End Function

    ''' <summary>
    ''' Runs the engine for a measure when its loaded info has EngageMeasure above 0. The analysis
    ''' shows a progress dialog owned by Owner, its results are saved to WorkingDatabase, and it
    ''' returns False only when the user cancelled. Otherwise the engine's results are cleared and
    ''' saved, overwriting earlier results, and it returns True. The ID passes through a Short
    ''' local, so it must fit in 16 bits.
    ''' </summary>
    Public Function RunEngage(ByVal iMeasureID As Integer, ByVal Owner As System.Windows.Forms.Form) As Boolean

        Dim MyEngageEngine As EngageEngine.EngageEngine

        MyEngageEngine = New EngageEngine.EngageEngine
        Call MyEngageEngine.LoadMeasureInfo(iMeasureID)

        If MyEngageEngine.EngageMeasure > 0 Then
            MyEngageEngine.ShowProgressDialog = True
            MyEngageEngine.OwningForm = Owner
            Call MyEngageEngine.StartMsrAnalysis()
            Dim i As Short
            i = iMeasureID
            MyEngageEngine.CalcResults.SaveMeasureResults(i, GlobalVars.WorkingDatabase)
            iMeasureID = i
            Return Not MyEngageEngine.AnalysisCancelled
        Else
            MyEngageEngine.CalcResults.ClearResults()
            Dim i As Short
            i = iMeasureID
            MyEngageEngine.CalcResults.SaveMeasureResults(i, GlobalVars.WorkingDatabase)
            iMeasureID = i

            Return True
        End If


    End Function
    Public Function TowerFanTypeToStr(ByVal iFanType As GlobalVars.CoolingTowerFanType) As String
        ' An unknown fan type reads as the text of NONE.
        If TowerFanTypeStrings.Contains(iFanType) Then
            TowerFanTypeToStr = TowerFanTypeStrings(iFanType)
        Else
            TowerFanTypeToStr = TowerFanTypeStrings(GlobalVars.CoolingTowerFanType.NONE)
        End If
    End Function
    Public Function TowerFanStrToType(ByVal sFanType As String) As GlobalVars.CoolingTowerFanType
        ' Unknown text maps back to NONE, matching the fallback of TowerFanTypeToStr.
        If TowerFanTypeStrings.ContainsValue(sFanType) Then
            TowerFanStrToType = TowerFanTypeStrings.ReverseLookup(sFanType)
        Else
            TowerFanStrToType = GlobalVars.CoolingTowerFanType.NONE
        End If
    End Function
    Public Function EconomizerTypeToStr(ByVal iEconType As GlobalVars.EconomizerType) As String
        ' Returns "None" when no EconoCycleDef row has the ID.
        EconomizerTypeToStr = LookupStringField("Description", "EconoCycleDef", "ID=" & CStr(iEconType), "None")

    End Function
    Public Function EconomizerStrToType(ByVal sEconType As String) As GlobalVars.EconomizerType
        ' Reverse of EconomizerTypeToStr, matched on the exact Description with quotes doubled.
        EconomizerStrToType = LookupIntegerField("ID", "EconoCycleDef", "Description='" & sEconType.Replace("'", "''") & "'")
    End Function
	
    ''' <summary>
    ''' Standard efficiency by application, boiler kind (1 for hot water, 2 for steam) and size.
    ''' Replacing a space-heat boiler: hot water 75 below 300,000 and 80 from there, steam 80 at any
    ''' size. Other applications: hot water 75 below 2,500,000 and 80 above; steam 80 below 300,000,
    ''' 75 up to 2,500,000, then 80. Example: hot water at 1,000,000 in another application gives
    ''' 75. Other boiler kinds return 0.
    ''' </summary>
    Public Function GetBoilerStdEffccy(ByRef iApplication As GlobalVars.BoilerApplication, ByRef iBoiler As Short, ByRef fBtu As Double) As Double
        Select Case iApplication
            Case GlobalVars.BoilerApplication.REPLACE_SPACE_HEAT_BOILER
                Select Case iBoiler
                    Case 1 'HW
                        If fBtu < c_BTUPHR_BOILER_GT_300K Then
                            GetBoilerStdEffccy = 75
                        ElseIf fBtu >= c_BTUPHR_BOILER_GT_300K Then
                            GetBoilerStdEffccy = 80
                        End If
                    Case 2 'Stm
                        If fBtu < c_BTUPHR_BOILER_GT_300K Then
                            GetBoilerStdEffccy = 80
                        ElseIf fBtu >= c_BTUPHR_BOILER_GT_300K Then
                            GetBoilerStdEffccy = 80 'GAS - STEAM	80		0.80
                        End If
                End Select
            Case Else
                Select Case iBoiler
                    Case 1 'HW
                        If fBtu < c_BTUPHR_BOILER_GT_300K Then
                            GetBoilerStdEffccy = 75
                        ElseIf fBtu >= c_BTUPHR_BOILER_GT_300K And fBtu < c_BTUPHR_BOILER_GT_2p5M Then
                            GetBoilerStdEffccy = 75
                        ElseIf fBtu >= c_BTUPHR_BOILER_GT_2p5M Then
                            GetBoilerStdEffccy = 80
                        End If
                    Case 2 'Stm
                        If fBtu < c_BTUPHR_BOILER_GT_300K Then
                            GetBoilerStdEffccy = 80
                        ElseIf fBtu >= c_BTUPHR_BOILER_GT_300K And fBtu < c_BTUPHR_BOILER_GT_2p5M Then
                            GetBoilerStdEffccy = 75
                        ElseIf fBtu >= c_BTUPHR_BOILER_GT_2p5M Then
                            GetBoilerStdEffccy = 80
                        End If
                End Select
        End Select
        Return GetBoilerStdEffccy
    End Function
	''' <summary>
	''' Names the efficiency measure for the same size bands. A replaced space-heat boiler uses only
	''' the input size: AFUE below 300,000, otherwise Combustion. Other applications: AFUE below
	''' 300,000, Thermal up to 2,500,000, and Combustion above for both kinds. An unlisted boiler
	''' kind returns "".
	''' </summary>
	Public Function GetBoilerEfficiencyTypeStr(ByRef iApplication As GlobalVars.BoilerApplication, ByRef iBoilerType As Short, ByRef fBoilerInput As Double) As String
		GetBoilerEfficiencyTypeStr = String.Empty
        Select Case iApplication
            Case GlobalVars.BoilerApplication.REPLACE_SPACE_HEAT_BOILER
                If fBoilerInput < c_BTUPHR_BOILER_GT_300K Then
                    GetBoilerEfficiencyTypeStr = "AFUE"
                Else
                    GetBoilerEfficiencyTypeStr = "Combustion"
                End If

            Case Else
                Select Case iBoilerType
                    Case 1 'HW
                        If fBoilerInput < c_BTUPHR_BOILER_GT_300K Then
                            GetBoilerEfficiencyTypeStr = "AFUE"
                        ElseIf fBoilerInput >= c_BTUPHR_BOILER_GT_300K And fBoilerInput < c_BTUPHR_BOILER_GT_2p5M Then
                            GetBoilerEfficiencyTypeStr = "Thermal"
                        Else
                            GetBoilerEfficiencyTypeStr = "Combustion"
                        End If
                    Case 2 'Stm
                        If fBoilerInput < c_BTUPHR_BOILER_GT_300K Then
                            GetBoilerEfficiencyTypeStr = "AFUE"
                        ElseIf fBoilerInput >= c_BTUPHR_BOILER_GT_300K And fBoilerInput < c_BTUPHR_BOILER_GT_2p5M Then
                            GetBoilerEfficiencyTypeStr = "Thermal"
                        Else
                            GetBoilerEfficiencyTypeStr = "Combustion"
                        End If
                End Select
        End Select

    End Function
    ''' <summary>
    ''' Only for application code 3 with positive totals, it compares the total output (per-boiler
    ''' output times boiler count) with the building area. Fewer than 10 Btu/hr per square foot
    ''' gives the warning: 2 boilers of 100,000 over 25,000 sq.ft. is 8, so it warns. Otherwise
    ''' Nothing is returned.
    ''' </summary>
    Public Function GetBoilerSizeDisparityMsg(ByRef iMeas As Short) As String
        Dim sMsg As String, sSQL As String, fInputBtu As Double, fBldgArea As Integer
        Dim rs As ADODB.Recordset
        Dim iApp As Short


        sSQL = "SELECT * FROM BoilerDetail WHERE ID=" & CStr(iMeas)
        rs = WorkingDatabase.Execute(sSQL)
        If Not rs.EOF Then
            iApp = SafeCInt(rs.Fields("Application"))
            fInputBtu = SafeCDbl(rs.Fields("OutputBtuP")) * SafeCInt(rs.Fields("NumOfBoilerP"))
            fBldgArea = SafeCLng(rs.Fields("BuildingSize"))
        End If
        rs.Close()

        If iApp = 3 And fInputBtu > 0 And fBldgArea > 0 Then
            'Find the raio, if < 10 means more undersize
            Select Case (fInputBtu / fBldgArea)

                Case Is < 10
                    sMsg = "WARNING: It appears that the designated boiler (" & String.Format("{0:N0}", fInputBtu) & " Btu/hr) is " & _
                           "undersized for the indicated building size (" & String.Format("{0:N0}", fBldgArea) & " sq.ft.). " & _
                           "This may result in overestimated energy savings."
            End Select

        End If
        Return sMsg

    End Function

    ''' <summary>
    ''' Payback is (cost minus net incentive) divided by annual savings, floored at 0, with the net
    ''' incentive being the gross incentive minus getMeasureCostAdjustment. Example: cost 10,000,
    ''' incentive 3,000, adjustment 500 and savings 1,500 per year give (10,000 − 2,500)/1,500 = 5
    ''' years. Savings of zero or less return 0 instead of dividing.
    ''' </summary>
    Public Function CalculateSimplePayback(ByVal measureCost As Double, ByVal grossIncentive As Double, ByVal annualSavings As Double, ByVal measureType As GlobalVars.MeasureType, ByVal calcMethod As GlobalVars.CalcMethod) As Double


        'Simple Payback  = (cost  - (incentive - cost adjustments))/annual Savings
        'If measure involves a pool pump or a electric water heater this becomes
        '   Simple Payback (years) = (cost - incentive)/annual savings * 0.3

        Dim netIncentive As Double
        If (annualSavings > 0) Then
            netIncentive = grossIncentive - getMeasureCostAdjustment(measureCost, grossIncentive, measureType, calcMethod, GlobalVars.ProgramType.UNKNOWN)
            CalculateSimplePayback = Math.Max(0.0, (measureCost - netIncentive) / annualSavings)
        Else
            CalculateSimplePayback = 0.0
        End If

    End Function

    ''' <summary>
    ''' Same formula using stored data: annual savings are the measure's SavedKWh times the
    ''' project's electric rate. Example: 10,000 kWh at 0.15 is 1,500 per year; with cost 10,000 and
    ''' a net incentive of 2,500, payback is 5 years. 1.0 is passed as the kWh lookup's fallback
    ''' value.
    ''' </summary>
    Public Function CalculateSimplePayback(ByVal measureID As Integer) As Double

        'Simple Payback  = (cost  - (incentive - cost adjustments))/annual Savings
        'If measure involves a pool pump or a electric water heater this becomes
        '   Simple Payback (years) = (cost - (incentive - cost adjustments))/annual savings * 0.3

        Dim projectID As Integer
        Dim electricityRate As Double

        projectID = LookupIntegerField("ProjectID", "ProjectMeasure", "MeasureID=" & CStr(measureID))
        electricityRate = getElectricRate(projectID)

        Dim savingsInKwh As Double = LookupFloatField("SavedKWh", "Measure", "ID=" & CStr(measureID), 1.0)

        Dim annualKWhSavings As Double = savingsInKwh * electricityRate

        Dim incentive As Double = getMeasureIncentive(measureID)
        Dim costAdjustments As Double = getMeasureCostAdjustment(measureID, False)
        Dim netIncentive As Double = incentive - costAdjustments
        Dim simplePayback As Double

        If (annualKWhSavings > 0) Then
            simplePayback = Math.Max(0.0, (getMeasureCost(measureID) - netIncentive) / annualKWhSavings)
        Else
            simplePayback = 0.0
        End If

        CalculateSimplePayback = simplePayback

    End Function

    ''' <summary>
    ''' Returns the MD5 digest as 32 lowercase hex characters. The text is turned into bytes with
    ''' Encoding.Default, which depends on the platform, so non-ASCII input can hash differently on
    ''' different machines.
    ''' </summary>
    Public Function GetMD5Hash(ByVal input As String) As String

        Dim inputBytes() As Byte = System.Text.Encoding.Default.GetBytes(input)
        Dim hash As Byte() = System.Security.Cryptography.MD5.Create().ComputeHash(inputBytes)

        Dim sb As New System.Text.StringBuilder()

        For i As Integer = 0 To hash.Length - 1
            sb.Append(hash(i).ToString("x2"))
        Next

        GetMD5Hash = sb.ToString()

    End Function

    ''' <summary>
    ''' Compares ordinally and therefore case-sensitively, so an uppercase hex digest of the same
    ''' input does not match GetMD5Hash's lowercase output.
    ''' </summary>
    Public Function VerifyMD5Hash(ByVal input As String, ByVal hash As String) As Boolean

        Dim hashOfInput As String = GetMD5Hash(input)

        ' Create a StringComparer an compare the hashes.
        Dim Comparer As StringComparer = StringComparer.Ordinal

        If 0 = Comparer.Compare(hashOfInput, hash) Then
            VerifyMD5Hash = True
        Else
            VerifyMD5Hash = False
        End If

    End Function
End Module
