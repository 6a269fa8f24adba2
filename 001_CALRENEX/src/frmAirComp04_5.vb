' Hosts one page of a step-by-step air compressor measure entry: it shows the hourly load profile
' of each compressor for one day type, either as existing or as proposed operation. LoadData reads
' the measure from the working database, and setting AirCompMeasure, DayTypeNum or IsExisting each
' picks the matching day type, rebuilds both profile tables and rebinds the grids. Every rebuild
' first calls UnbindControls, then RebindControls, so the grids never show stale tables. The Next,
' Back, Home and Save buttons write the measure back with SaveData; Next must first pass
' CheckRequired and CheckRanges, then clears the measure and opens the next page.
Option Strict Off
Option Explicit On
Imports ADODB
Friend Class frmAirComp04_5
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Default instance for the form; the constructor and DefInstance keep it pointing at one live
	''' form.
	''' </summary>
	Private Shared m_vb6FormDefInstance As frmAirComp04_5
	Private Shared m_InitializingDefInstance As Boolean

	'database ids
	Dim iCurProjID As Short
	Dim iCurSponID As Short
	Dim iCurSiteID As Short
	Dim iCurMeasureID As Short
    '----------------------------
    'MEASURE-SPECIFIC CONSTANTS
    '----------------------------
    Private m_MeasureInfo As AirCompressorMeasure
    Dim m_DayType As AirCompressorDayType
  Dim m_ProfileTable As ACProfileTable
  Dim m_ProfileTable2 As ACProfileTable
    ''' <summary>
    ''' Zero-based index into DayTypes or ProposedDayTypes; DayTypeNum exposes it one-based.
    ''' </summary>
    Private m_DayTypeNum As Integer
    Private m_IsExisting As Boolean = True
  ''' <summary>
  ''' Working buffer that holds the accumulated error text for the two passes in CheckRanges.
  ''' </summary>
  Private m_Errors As String
	
  Private Const SHOW_TABLE2 As Boolean = False

  Public Sub New()
    MyBase.New()
    ' Registers this object as the default instance only when DefInstance is building it, or when
    ' this form type holds the assembly's entry point.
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

  Public Shared Property DefInstance() As frmAirComp04_5
    Get
      ' A disposed form is replaced, so a closed page can still be shown again through
      ' DefInstance.
      If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
        m_InitializingDefInstance = True
        m_vb6FormDefInstance = New frmAirComp04_5()
        m_InitializingDefInstance = False
      End If
      DefInstance = m_vb6FormDefInstance
    End Get
    Set(ByVal Value As frmAirComp04_5)
      m_vb6FormDefInstance = Value
    End Set
  End Property

  Private Property AirCompMeasure() As AirCompressorMeasure
    Get
      AirCompMeasure = m_MeasureInfo
    End Get
    Set(ByVal Value As AirCompressorMeasure)
      m_MeasureInfo = Value
      If Not m_MeasureInfo Is Nothing Then
        UnbindControls()

        ' The same day index is used for both lists, so the existing and proposed collections must
        ' hold the same number of day types.
        If m_IsExisting Then
          m_DayType = m_MeasureInfo.DayTypes(m_DayTypeNum)
        Else
          m_DayType = m_MeasureInfo.ProposedDayTypes(m_DayTypeNum)
        End If
        ' Both tables take the same inputs and differ only in the final flag; the first feeds
        ' DataGrid1 and the second feeds DataGrid2.
        m_ProfileTable = New ACProfileTable(m_MeasureInfo, m_DayType, m_IsExisting, False)
        m_ProfileTable2 = New ACProfileTable(m_MeasureInfo, m_DayType, m_IsExisting, True)
        RebindControls()
      End If
    End Set
  End Property

  Public Property DayTypeNum() As Integer
    Get
      ' Converts between the one-based public value and the zero-based field. For example, setting
      ' 3 stores 2, and reading it back gives 3.
      DayTypeNum = m_DayTypeNum + 1
    End Get
    Set(ByVal Value As Integer)
      m_DayTypeNum = Value - 1
      If Not m_MeasureInfo Is Nothing Then
        UnbindControls()

        If m_IsExisting Then
          m_DayType = m_MeasureInfo.DayTypes(m_DayTypeNum)
        Else
          m_DayType = m_MeasureInfo.ProposedDayTypes(m_DayTypeNum)
          ' Proposed days are read-only, and hours with allocation failures for this day are
          ' starred in the headers.
          SetTableStyle(DataGrid1, True, m_MeasureInfo.AllocationFailures(m_DayTypeNum))
        End If
        m_ProfileTable = New ACProfileTable(m_MeasureInfo, m_DayType, m_IsExisting, False)
        m_ProfileTable2 = New ACProfileTable(m_MeasureInfo, m_DayType, m_IsExisting, True)
        RebindControls()
      End If
    End Set
  End Property

  ''' <summary>
  ''' Switching modes also swaps the grid style and the header text, so the same page serves both
  ''' existing and proposed input.
  ''' </summary>
  Public Property IsExisting() As Boolean
    Get
      IsExisting = m_IsExisting
    End Get
    Set(ByVal Value As Boolean)
      m_IsExisting = Value
      If Not m_MeasureInfo Is Nothing Then
        UnbindControls()
        If m_IsExisting Then
          m_DayType = m_MeasureInfo.DayTypes(m_DayTypeNum)

          SetTableStyle(DataGrid1, False, New Specialized.BitVector32(0))
          lblInputHeader.Text = "Compressor Operating Info"
        Else
          m_DayType = m_MeasureInfo.ProposedDayTypes(m_DayTypeNum)
          SetTableStyle(DataGrid1, True, m_MeasureInfo.AllocationFailures(m_DayTypeNum))
          lblInputHeader.Text = "Compressor Operating Info - Proposed"
        End If
        m_ProfileTable = New ACProfileTable(m_MeasureInfo, m_DayType, m_IsExisting, False)
        m_ProfileTable2 = New ACProfileTable(m_MeasureInfo, m_DayType, m_IsExisting, True)
        RebindControls()
      End If
    End Set
  End Property

	Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)
    Dim i As Integer
		SpcNavBar1.FinishEnabled = False
		' bModifiedInit stays True only while the data loads, and is reset once loading is done.
		bModifiedInit = True
		iCurProjID = iProjID
		iCurSponID = iSponID
		iCurSiteID = iSiteID
		iCurMeasureID = iMeasID
		SetFormHeader(Me, MeasureTypeIDToStr(MeasureType.TYPE_AIR_COMP), "Sheet 6")
		LoadData()
		bModifiedInit = False
		
    cmdConvert.Visible = False
		DataGrid2.Visible = False

    ' With no measure loaded, the editable style with no highlights is used.
    If m_MeasureInfo Is Nothing Or m_IsExisting Then
      SetTableStyle(DataGrid1, False, New Specialized.BitVector32(0))
    Else
      SetTableStyle(DataGrid1, True, m_MeasureInfo.AllocationFailures(m_DayTypeNum))
    End If

    cmbCurDay.Items.Clear()
    If Not m_MeasureInfo Is Nothing Then
      For i = 1 To m_MeasureInfo.NumDayTypes
        cmbCurDay.Items.Add(CStr(i) & " - " & m_MeasureInfo.DayTypes(i - 1).ModeName)
      Next
      ' Setting SelectedIndex can raise SelectedIndexChanged. That calls the DayTypeNum setter
      ' with the same day, which rebuilds the tables again.
      cmbCurDay.SelectedIndex = m_DayTypeNum

    End If

    Me.Visible = True
    ' In step mode, an OK result from ProcessStepByStep runs the Finish handler directly.
    If iEntryMode = DataEntryMode.MODE_STEP Then
      If ProcessStepByStep(Me) = MsgBoxResult.OK Then
        cmdOK_Click(Me, New System.EventArgs())
      End If
    End If
  End Sub

  Private Sub LoadData()
    Dim SiteInfo As New AirCompressorMeasure
    ' Detaches the grids before the new measure replaces the old one. The AirCompMeasure setter
    ' then builds the tables for the current day and existing or proposed mode.
    UnbindControls()
    SiteInfo.LoadFromDB(iCurMeasureID, WorkingDatabase)
    AirCompMeasure = SiteInfo
  End Sub

  Private Sub SaveData()
    m_MeasureInfo.SaveToDB(iCurMeasureID, WorkingDatabase)
  End Sub

  Private Sub Form_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
    PositionForm(Me, False)
    ' cmdNextPage_Click sets the measure to Nothing, so returning to this page reloads it from the
    ' database.
    If m_MeasureInfo Is Nothing Then
      LoadData()
    End If
  End Sub

  Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
    SavePosition(Me, False)
  End Sub

  Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
    SetFormColors(Me)
    PositionForm(Me, False)
    SetToolTips(Me)
  End Sub

  Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
    ' The low four bits of a system command's wParam are reserved, so they are masked off before
    ' comparing with SC_CLOSE. When HandleQueryUnload returns False, the message is swallowed and
    ' the form stays open.
    If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32() And &HFFF0) = SC_CLOSE Then
      If Not HandleQueryUnload(Me) Then
        Return
      End If
    End If
    MyBase.WndProc(m)
  End Sub

  Private Sub RebindControls()
    Dim dv As DataView
    Dim cm As CurrencyManager
    Dim formatter As New AirCompressorFormatter

    If m_ProfileTable Is Nothing Then Return

      DataGrid1.DataSource = m_ProfileTable
      ' The CurrencyManager's list is cast to a DataView so that adding and deleting rows can be
      ' switched off. The grid can edit only the cells of the rows the table already has.
      cm = CType(BindingContext.Item(DataGrid1.DataSource, DataGrid1.DataMember), CurrencyManager)
      dv = CType(cm.List, DataView)
      dv.AllowNew = False
      dv.AllowDelete = False

      DataGrid2.DataSource = m_ProfileTable2
      cm = CType(BindingContext.Item(DataGrid2.DataSource, DataGrid2.DataMember), CurrencyManager)
      dv = CType(cm.List, DataView)
      dv.AllowNew = False
      dv.AllowDelete = False
  End Sub

  Private Sub UnbindControls()
    Dim ctrl As Control
    ' Only the form's top-level controls have their simple bindings cleared. The grids are
    ' detached by setting their data sources to Nothing.
    For Each ctrl In Me.Controls
      ctrl.DataBindings.Clear()
    Next
    DataGrid1.DataSource = Nothing
    DataGrid2.DataSource = Nothing
  End Sub

  Private Sub cmdConvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConvert.Click
    UnbindControls()
    ' Toggles the units of the current day type: any non-ACFM profile is converted to ACFM, and an
    ' ACFM profile is converted to kW. The tables are then rebuilt in the new units.
    If m_MeasureInfo.Units <> AirCompressorMeasure.ProfileUnits.ACFM Then
      m_MeasureInfo.ConvertDayType2ACFM(m_DayType, True, True)
    Else
      m_MeasureInfo.ConvertDayType2KW(m_DayType, True, True)
    End If
    m_ProfileTable = New ACProfileTable(m_MeasureInfo, m_DayType, m_IsExisting, False)
    m_ProfileTable2 = New ACProfileTable(m_MeasureInfo, m_DayType, m_IsExisting, True)
    RebindControls()
  End Sub

  Private Sub cmbCurDay_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCurDay.SelectedIndexChanged
    DayTypeNum = cmbCurDay.SelectedIndex + 1
  End Sub

  Private Sub SetTableStyle(ByVal dg As DataGrid, ByVal bReadOnly As Boolean, ByVal Highlights As Specialized.BitVector32)
    Dim tableStyle As New DataGridTableStyle
    Dim column As DataGridTextBoxColumn
    Dim curDate As Date
    Dim i As Integer

    ' A DataGrid applies a table style only to a table whose name matches MappingName. Each column
    ' style binds only to the data column with exactly that name.
    tableStyle.MappingName = "ACProfile"
    tableStyle.HeaderBackColor = dg.HeaderBackColor
    tableStyle.HeaderFont = dg.HeaderFont
    tableStyle.HeaderForeColor = dg.HeaderForeColor

    column = New TalmeZo.ReadonlyColumn
    column.MappingName = "Compressor"
    column.HeaderText = "Compressor ID"
    column.Width = 130
    tableStyle.GridColumnStyles.Add(column)

    column = New TalmeZo.ReadonlyColumn
    column.MappingName = "Units"
    column.HeaderText = "Units"
    column.Width = 120
    tableStyle.GridColumnStyles.Add(column)

    ' Builds 24 hourly columns named "12:00 AM" through "11:00 PM", for example "1:00 PM" at i =
    ' 13. Only the time part of the fixed date is used.
    curDate = CDate("01/01/2000 0:00")
    For i = 0 To 23

      column = CType(IIf(bReadOnly, New TalmeZo.ReadonlyColumn, New DataGridTextBoxColumn), DataGridTextBoxColumn)
      column.MappingName = Format(curDate, "h:mm tt")
      column.HeaderText = Format(curDate, "h:mm tt")
      column.Width = 60
      ' Bit i of Highlights flags hour i. For example, hour 3 tests mask 8, and if that bit is set
      ' the header becomes "*3:00 AM".
      If Highlights(CInt(2 ^ i)) Then
        column.HeaderText = "*" & column.HeaderText
      End If
      column.Format = "0.0"
      tableStyle.GridColumnStyles.Add(column)
      curDate = curDate.AddHours(1)
    Next i

    dg.TableStyles.Clear()
    dg.TableStyles.Add(tableStyle)
  End Sub

  Private Sub DataGrid1_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.Scroll
    ' The two scroll handlers copy each other's horizontal offset, so the paired grids stay
    ' aligned column for column.
    DataGrid2.HorizScrollBarX = DataGrid1.HorizScrollBarX
  End Sub

  Private Sub DataGrid2_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid2.Scroll
    DataGrid1.HorizScrollBarX = DataGrid2.HorizScrollBarX
  End Sub

  Private Function CheckRanges() As Boolean
    'Check for out of range errors
    Dim i As Integer

    ' Only existing-mode data is checked. A proposed profile always passes.
    If m_IsExisting Then
      'Check for out of range errors

      m_Errors = ""
      For i = 0 To m_MeasureInfo.NumDayTypes - 1
        m_Errors = m_Errors & CheckProfileRanges(i)
      Next
      ' Out-of-range values block the move, while missing data only asks for confirmation. Because
      ' of this order, the confirmation is reached only after all ranges are valid.
      If m_Errors <> "" Then
        MsgBox("The following values are out of range:" & vbCrLf & m_Errors & "Please correct this before continuing.", MsgBoxStyle.Critical)
        CheckRanges = False
        Exit Function
      End If

      'Check for missing data and abort if requested

      m_Errors = ""
      For i = 0 To m_MeasureInfo.NumDayTypes - 1
        m_Errors = m_Errors & CheckProfileMissingData(i)
      Next

      If Not m_Errors = "" Then
        If MsgBox("The following profile errors were noted:" & vbCrLf & m_Errors & "Are you sure you want to continue?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then
          CheckRanges = False
          Exit Function
        End If
      End If
    End If
    CheckRanges = True
  End Function

  Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.FinishClicked

  End Sub

  Private Sub cmdNextPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.NextClicked
    If Not CheckRequired(Me) Then
      Exit Sub
    End If

    If Not CheckRanges() Then
      Exit Sub
    End If

    ' Saves before the measure is cleared, so the edits survive the switch to the next page.
    SaveData()
    SavePosition(Me, False)

    UnbindControls()

    m_MeasureInfo = Nothing

    ' Existing data continues to frmAirComp04_6, and proposed data continues to frmAirComp04_res.
    ' Each page is shown before DoFormDisplay loads it.
    If m_IsExisting Then

      frmAirComp04_6.DefInstance.Show()
      PushForm(Me)
      Me.Visible = False
      frmAirComp04_6.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)

    Else

      frmAirComp04_res.DefInstance.Show()
      PushForm(Me)
      Me.Visible = False
      frmAirComp04_res.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)

    End If
  End Sub

  Private Function CheckProfileRanges(ByVal dayNum As Integer) As String
    Dim i As Integer, j As Integer
    Dim Compressor As AirCompressor
    Dim day As AirCompressorDayType
    Dim errors As String
    Dim FullKW As Double
    Dim NoLoadKW As Double

    errors = ""
    day = m_MeasureInfo.DayTypes(dayNum)

    For i = 0 To m_MeasureInfo.Site.NumCompressors - 1
      Compressor = m_MeasureInfo(i)

      If m_MeasureInfo.Units <> AirCompressorMeasure.ProfileUnits.ACFM Then
        ' In kW mode, an hour is out of range when it is nonzero and falls below the no-load power
        ' or above the full-load limit. For example, 100 HP with service factor 1.15 and 92%
        ' efficiency gives 0.7457×100×1.15/0.92 ≈ 93.2 kW. If that beats the corrected full-load
        ' kW, the limit is about 97.9 kW after the 5% margin.
        NoLoadKW = Compressor.FullLoadKWCorr(m_MeasureInfo.Site) * Compressor.NoLoadPower / 100
        FullKW = Math.Max(0.7457 * Compressor.DriveMotor.HP * Compressor.DriveMotor.ServiceFactor / (Compressor.DriveMotor.Efficiency / 100), Compressor.FullLoadKWCorr(m_MeasureInfo.Site)) * 1.05
        For j = 0 To 23
          If day(i)(j) > 0 And (day(i)(j) < NoLoadKW Or day(i)(j) > FullKW) Then
            ' The hourly columns start at index 3 of the profile table, so hour j is reported with
            ' that column's name.
            errors = errors & vbTab & "Day " & dayNum + 1 & ", " & Compressor.CompressorID & " at " & m_ProfileTable.Columns(3 + j).ColumnName & vbCrLf
          End If
        Next j
      Else
        NoLoadKW = 0
        ' In ACFM mode there is no lower bound. The upper limit is the compressor's
        ' default-indexed value at the site's average ambient temperature minus 20.
        FullKW = Compressor(m_MeasureInfo.Site.AverageAmbientTemp - 20)
        For j = 0 To 23
          If day.ProfileACFM(i)(j) > FullKW Then
            errors = errors & vbTab & "Day " & dayNum + 1 & ", " & Compressor.CompressorID & " at " & m_ProfileTable.Columns(3 + j).ColumnName & vbCrLf
          End If
        Next j
      End If
    Next i
    CheckProfileRanges = errors
  End Function

  Private Function CheckProfileMissingData(ByVal dayNum As Integer) As String
    Dim i As Integer, j As Integer
    Dim day As AirCompressorDayType
    Dim errors As String
    Dim value As Double
    Dim anyCompDataFound(m_MeasureInfo.Site.NumCompressors - 1) As Boolean 'one flag per compressor
    Dim noDataFound As Boolean

    day = m_MeasureInfo.DayTypes(dayNum)

    noDataFound = True
    For i = 0 To m_MeasureInfo.Site.NumCompressors - 1
      ' A compressor is flagged at the start only when its ShutdownTimer is 0 and the site has no
      ' sequencer. All other compressors can never be warned about.
      anyCompDataFound(i) = (m_MeasureInfo(i).ShutdownTimer = 0) And (m_MeasureInfo.Site.MultiCompressorControl = AirCompressorSite.MultiControlTypes.NO_SEQUENCER)
    Next
    For j = 0 To 23
      If m_MeasureInfo.Units <> AirCompressorMeasure.ProfileUnits.ACFM Then
        value = day.HourlyKW(j)
      Else
        value = day.HourlyACFM(j)
      End If


      ' A compressor's flag is cleared only by a positive value in an hour where the day's total
      ' is also positive. Any compressor still flagged after the loop had no load in any active
      ' hour.
      If value > 0 Then
        noDataFound = False
        For i = 0 To m_MeasureInfo.Site.NumCompressors - 1

          If m_MeasureInfo.Units <> AirCompressorMeasure.ProfileUnits.ACFM Then
            value = day(i)(j)
          Else
            value = day.ProfileACFM(i)(j)
          End If
          If value > 0 Then
            anyCompDataFound(i) = False
          End If

        Next i
      End If
    Next j

    ' A day with no positive hourly total returns only the "no profile data" message and skips the
    ' per-compressor warnings.
    If noDataFound Then
      CheckProfileMissingData = vbTab & "No profile data was entered for day " & dayNum + 1 & " (" & day.ModeName & ")" & vbCrLf
    Else
      errors = ""
      For i = 0 To m_MeasureInfo.Site.NumCompressors - 1
        If anyCompDataFound(i) Then
          errors = errors & vbTab & m_MeasureInfo(i).CompressorID & " has been excluded from operation during all hours of day " & dayNum + 1 & " (" & day.ModeName & ")." & "  This compressor is not equipped with an auto shut down timer and/or sequencer and may therefore still show significant power usage.  Please consult the user’s manual for additional information." & vbCrLf & vbCrLf
        End If
      Next
      CheckProfileMissingData = errors
    End If
  End Function


	Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.BackClicked
		' Back also saves the current edits, with no range checks, before returning to the
		' previous page.
		SaveData()
		SavePosition(Me, False)
		UnbindControls()
		GotoPrevPage(Me)
	End Sub
	
	Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.SaveClicked
		SaveData()

		' After the working database is copied out, the measure is reloaded so the grids show the
		' stored values.
		Call CopyFromWorkingDB(Nothing)
		LoadData()
	End Sub
	
	Private Sub cmdMainPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.HomeClicked
		SaveData()
		SavePosition(Me, False)
		GotoMainPage(Me)
	End Sub
	
	Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.HelpClicked
    HandleHelpButton(Me, "")
	End Sub
End Class
