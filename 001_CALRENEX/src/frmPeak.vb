' Runs a peak-demand incentive worksheet for one measure. It loads the measure's calculated kW
' savings and DEER fields from the Measure row, lets the user confirm or override the eligible kW,
' and prices that kW at the end-use demand rate. The one-argument DoFormDisplay finds the project
' and sponsor, fills the city combo by a path chosen from calculation method and measure type, and
' then calls the four-argument overload, which sets the header and runs LoadData. Edits to
' txtQualRed recompute the incentive and, when payback is enabled, call CalcFat, whose ReportFuncs
' results SaveData later writes back to the same row. Back, Home and Save always call SaveData;
' Next and Finish call it only after the required-field and city checks.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports ADODB

Friend Class frmPeak
    Inherits System.Windows.Forms.Form

#Region "Upgrade Support "
    ''' <summary>
    ''' Shared default instance for VB6-style form access. m_InitializingDefInstance tells the
    ''' constructor that the DefInstance getter is the one creating it.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmPeak
    Private Shared m_InitializingDefInstance As Boolean

    ''' <summary>
    ''' The new form becomes the default instance when DefInstance is building it, or when this
    ''' form's type declares the assembly entry point. Any exception from that reflection check is
    ''' swallowed, so construction always reaches InitializeComponent.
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

    ''' <summary>
    ''' The getter builds a new form when none exists or the last one was disposed, so reading it
    ''' after a close returns a fresh form instead of a dead one. The setter only replaces the
    ''' reference; it does not dispose the old form.
    ''' </summary>
    Public Shared Property DefInstance() As frmPeak
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmPeak()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmPeak)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' These ids are set by DoFormDisplay and read later by LoadData, SaveData, CalcFat and the
    ''' step-mode summary, so DoFormDisplay must run before any of them.
    ''' </summary>
    Dim iCurProjID As Short
    Dim iCurSponID As Short
    Dim iCurSiteID As Short
    Dim iCurMeasureID As Short
    ''' <summary>
    ''' Set to True on Load and on Back when the application state is not APP_CALC; nothing in this
    ''' form sets it back to False.
    ''' </summary>
    Public bShowMnV As Boolean

    ''' <summary>
    ''' Per-kW demand rate from getDemandIncentive. It stays 0 when the measure has no end use, and
    ''' then every computed demand incentive is $0.00.
    ''' </summary>
    Dim PeakIncentive As Single

    Dim fIncentRate As Double
    Dim fElectricRate As Double
    ''' <summary>
    ''' True only when the project year is 2005 or later and the project's IncludePaybackCalc is
    ''' above zero. It controls both the payback display in CalcFat and the writing of NPV, payback
    ''' and IRR in SaveData.
    ''' </summary>
    Dim bSimplePayback As Boolean ' Using new features from our Payback project
    ''' <summary>
    ''' SavedKWH and SavingsIncentive come from the Measure row in LoadData. SavingsIncentive is
    ''' added to the demand incentive for the displayed total, and both values feed myIrr.
    ''' </summary>
    Dim SavedKWH As Double
    Dim SavingsIncentive As Double
    Dim DEERIncentive As Double
    ''' <summary>
    ''' Inputs for myIrr. CalcFat refetches them on every call.
    ''' </summary>
    Dim mLife As Integer
    Dim mSalValE As Double
    Dim mSalValP As Double
    Dim pCustomerType As Boolean
    Dim pUtilityRate As Double
    Dim pDiscRate As Double

    ''' <summary>
    ''' Shared city text. GetEngageZip, PopulateCityDDL and the combo selection handler set it.
    ''' LoadMatchingCities and LookupIzone declare locals of the same name that hide this field.
    ''' </summary>
    Dim cityStr As String
    Dim cityID As Integer
    ''' <summary>
    ''' Zone number passed to GetDemandHours for the peak label. It is set by LookupIzone on city
    ''' selection, by GetEngageZip, or by getCityNameFromMeasureID.
    ''' </summary>
    Dim iZone As Integer
    Dim bEditing As Boolean
    Dim matchingCities() As String
    ''' <summary>
    ''' Overwritten with each DEERClimateZones row ID while rows are scanned, so after a scan it
    ''' holds the last ID visited.
    ''' </summary>
    Dim dczID As Short
    '==================================================================================
    ' Form-level Processing
    '==================================================================================

    Public Sub DoFormDisplay(ByRef iMeasID As Short)

        Dim MeasureType As GlobalVars.MeasureType
        Dim CalcMethod As GlobalVars.CalcMethod
        Dim cityBackup As String
        Dim minimum As Integer
        Dim maximum As Short
        Dim repIdx As Short


        ' Derives project and sponsor from the measure, fills the city combo, and then delegates
        ' to the four-argument overload with site id -1. The id is also kept in iCurMeasureID so
        ' that later handlers can use it.
        iCurProjID = MeasureID2ProjectID(iMeasID)
        iCurSponID = ProjectID2SponsorID(iCurProjID)
        'Save the measure id in a module level variable.
        iCurMeasureID = iMeasID
        MeasureType = LookupMeasureType(iMeasID)

        pnlPeak.Visible = True
        pnlFAT.Visible = True
        CalcMethod = LookupMeasureCalcMethod(iMeasID)

        ' METHOD_GENERAL always uses the full city list, whatever the measure type. The other
        ' methods branch on measure type.
        If CalcMethod = GlobalVars.CalcMethod.METHOD_GENERAL Then
            'Check if there are matched ZipCodes and their weatherzones to save them in the equivalent combox.
            PopulateCityDDL(iMeasID)
        Else
            'Call the weather zone function that takes some different (needed sometimes) considerations.

            Select Case MeasureType
                Case GlobalVars.MeasureType.TYPE_HVAC, GlobalVars.MeasureType.TYPE_VSD, GlobalVars.MeasureType.TYPE_AIR_COMP, GlobalVars.MeasureType.TYPE_ECONO_CYCLE, GlobalVars.MeasureType.TYPE_CHILLER_VSD, GlobalVars.MeasureType.TYPE_DEMAND_CONTROL_VENT, GlobalVars.MeasureType.TYPE_REFRIGERATED_TANK, GlobalVars.MeasureType.TYPE_COOLING_TOWER_VSD, GlobalVars.MeasureType.TYPE_RAPID_CLOSE_DOORS, GlobalVars.MeasureType.TYPE_LOW_SHGC_WINDOWS, GlobalVars.MeasureType.TYPE_PUMPING_SYSTEM, GlobalVars.MeasureType.TYPE_FAN_SYSTEM
                    ' For these types the city comes from the measure's own detail table, and the
                    ' DEERCity already saved on the Measure row decides which entry to reselect.
                    cityBackup = getMyDeerCity(iMeasID)
                    cityID = getCityIDFromMeasureID(iMeasID, MeasureType)
                    LoadMatchingCities(cityID)
                    ' Only 1 to 599 entries are handled here. With none, or with 600 or more, no
                    ' selection is made and the combo is not made visible at this point; LoadData
                    ' may still add the saved DEERCity.
                    If cmbCity.Items.Count >= 1 And cmbCity.Items.Count < 600 Then 'To avoid null values (when cmbCity does not contain any items) and to avoid cities that were not inserted (i.e., than exceeded the quantity of zip codes per city)
                        cmbCity.Visible = True
                        ' With a single match it is selected. If no DEERCity was saved yet, DEER
                        ' eligibility is turned on.
                        If cmbCity.Items.Count = 1 Then
                            cmbCity.SelectedIndex = 0
                            If (cityBackup = String.Empty) Then
                                chkDEEREligible.Checked = True
                            End If
                        Else
                            ' Searches linearly for an entry whose text equals the saved DEERCity.
                            ' When nothing matches, the For loop leaves repIdx one past the last
                            ' index (for example 3 with three entries), which triggers the
                            ' fallback to the first entry.
                            minimum = 0
                            maximum = cmbCity.Items.Count - 1
                            For repIdx = minimum To maximum Step 1
                                If cityBackup = cmbCity.Items(repIdx) Then
                                    cmbCity.SelectedIndex = repIdx
                                    Exit For
                                End If
                            Next repIdx

                            If repIdx >= cmbCity.Items.Count Then
                                cmbCity.SelectedIndex = 0
                            End If
                        End If
                    End If

                    ' Setting SelectedIndex above raises cmbCity_SelectedIndexChanged, which
                    ' recomputes iZone from the chosen entry, so this label uses the selected
                    ' city's zone. If no selection was made, iZone keeps whatever value it had
                    ' before.
                    lblPeak.Text = "Qualified demand savings must occur during the CPUC mandated peak demand period. The peak demand period is between 2:00 PM and 5:00 PM during the three day period from " & GetDemandHours(iZone) & "."

                Case GlobalVars.MeasureType.TYPE_COOLROOF_ENGAGE, GlobalVars.MeasureType.TYPE_HVAC_ENGAGE, GlobalVars.MeasureType.TYPE_HVAC_SPLIT_WSHP_ENGAGE, GlobalVars.MeasureType.TYPE_ECONO_CYCLE_ENGAGE, GlobalVars.MeasureType.TYPE_LOW_SHGC_WINDOWS_ENGAGE, GlobalVars.MeasureType.TYPE_COOLING_TOWER_VSD_ENGAGE, GlobalVars.MeasureType.TYPE_HVAC_VSD_ENGAGE, GlobalVars.MeasureType.TYPE_VAV_RETROFIT_ENGAGE, GlobalVars.MeasureType.TYPE_HVAC_SPLIT_AC_ENGAGE, GlobalVars.MeasureType.TYPE_HVAC_SPLIT_HP_ENGAGE
                    ' Engage measures take cityStr and iZone from EngageSpecifications. The single
                    ' city is then added to the combo and selected.
                    GetEngageZip(iMeasID, MeasureType) 'This function is used for Engage measures that have LocationType and Location fields in its specifications
                    ' iZone is captured before the city is selected, because selecting it runs the
                    ' selection handler, which recomputes iZone through LookupIzone and rewrites
                    ' lblPeak. The next label assignment then restores the text using the Engage
                    ' zone.
                    repIdx = iZone

                    cmbCity.Items.Add(cityStr)
                    cmbCity.SelectedItem = cityStr
                    lblPeak.Text = "Qualified demand savings must occur during the CPUC mandated peak demand period. The peak demand period is between 2:00 PM and 5:00 PM during the three day period from " & GetDemandHours(repIdx) & "."

                Case Else 'Load city field for other measures
                    PopulateCityDDL(iMeasID)

            End Select

        End If


        ' Hands off with site id -1. The ids are passed ByRef, so the module fields themselves are
        ' the arguments.
        DoFormDisplay(iCurProjID, iCurSponID, -1, iCurMeasureID)

    End Sub
    ''' <summary>
    ''' Returns Measure.DEERCity for the id, or an empty string when no row exists. The empty result
    ''' is what DoFormDisplay uses to decide whether to turn on DEER eligibility.
    ''' </summary>
    Function getMyDeerCity(ImeasID As Integer) As String
        Dim res As String
        Dim sMeasureQuery As String
        Dim rsMeasure As Recordset

        res = ""
        sMeasureQuery = "SELECT m.DEERCity FROM Measure m WHERE m.ID = " & ImeasID
        rsMeasure = WorkingDatabase.Execute(sMeasureQuery)
        If Not rsMeasure.EOF Then
            res = SafeCStr(rsMeasure.Fields(0))
        End If
        rsMeasure.Close()
        Return res

    End Function
    ''' <summary>
    ''' Reads the WeatherZone row's ZipCode. When it is blank, every ZIP for the row's PlainCity is
    ''' loaded; otherwise only entries for that ZIP are added. Entries are appended to the combo,
    ''' which is not cleared first.
    ''' </summary>
    Sub LoadMatchingCities(cityID As Integer)
        Dim res1 As String
        Dim cityStr As String
        res1 = ""
        cityStr = ""
        res1 = LookupStringField("ZipCode", "WeatherZone", "ID=" & cityID, "", Nothing)

        If res1 = "" Then
            cityStr = LookupStringField("PlainCity", "WeatherZone", "ID=" & cityID, Nothing, Nothing)
            LoadZipsForCity(cityStr)
        Else
            LoadZipsForZip(res1)
        End If
    End Sub
    Sub LoadZipsForZip(zField As String)
        ' Single quotes are doubled so that the value stays inside the SQL string literal.
        Dim zipQuery As String = "SELECT * FROM DEERClimateZones WHERE ZIP='" & Replace(zField, "'", "''") & "' "
        Dim rsZip As New Recordset

        rsZip.Open(zipQuery, WorkingDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)

        While Not rsZip.EOF
            ' Each row's ZIP is checked again in code against zField, so only rows whose text
            ' equals it exactly are added, each as "City ZIP".
            If SafeCStr(rsZip.Fields("ZIP")) = zField Then
                cmbCity.Items.Add(SafeCStr(rsZip.Fields("City")) & " " & SafeCStr(rsZip.Fields("ZIP")))
            End If
            rsZip.MoveNext()
        End While
        rsZip.Close()

    End Sub
    ''' <summary>
    ''' Reads Location and LocationType for the measure and splits Location on single spaces; which
    ''' token means what depends on LocationType. Only cityStr and iZone are changed.
    ''' </summary>
    Sub GetEngageZip(iMeasID As Short, iMeasType As Short)

        Dim rs As Recordset
        Dim tempstr As String
        Dim adr() As String
        Dim loc As String
        Dim loctype As String
        Dim ctycmb As String
        Dim i As Short
        Dim newres As String

        '<---  Code to handle Engage measures that use Zipcode as location information --->
        'Select location, location type from EngageSpecifications
        tempstr = "SELECT Location, LocationType FROM EngageSpecifications WHERE ID=" & iMeasID
        rs = New Recordset
        rs.Open(tempstr, WorkingDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
        ' loc and loctype are assigned only when a specification row exists.
        If (rs.EOF = False) Then
            loc = rs.Fields("Location").Value
            loctype = rs.Fields("LocationType").Value
        End If
        rs.Close()

        'Split the location string into Address with white spaces, var: adr
        adr = loc.Split(" "c)

        ctycmb = loctype

        ' A LocationType that matches neither case leaves cityStr and iZone as they were.
        Select Case ctycmb
            Case "by Zip Code"
                'We have here: Address, City and then, Zip code
                newres = adr(0) 'Save the Zipcode (Needed when using the location by city & zip code)
                ' The first token is the ZIP. The city name is looked up in DEERClimateZones by
                ' that ZIP, with "" as the default.
                cityStr = LookupStringField("City", "DEERClimateZones", "ZIP='" & Replace(newres, "'", "''") & "' ", "", Nothing)
                ' The fourth token minus its last character becomes the zone. For example, a token
                ' "12)" gives "12", which Option Strict Off converts implicitly to 12.
                iZone = adr(3).Substring(0, adr(3).Length - 1) 'For not including the first parenthesis and the leng of the components of the adr variable

            Case "by CTZ"
                'We have here: Address with compplete CTZ information splited by WhiteSpaces.
                newres = ""
                ' For CTZ locations the second token is the zone and the fourth token starts the
                ' city name.
                iZone = adr(1)
                cityStr = adr(3)
                ' Tokens from index 4 onward are rejoined with spaces to rebuild multi-word city
                ' names. For example, with six tokens, cityStr becomes tokens 3, 4 and 5 joined.
                If adr.Length > 4 Then
                    For i = 4 To adr.Length - 1
                        cityStr = cityStr & " " & adr(i)
                    Next
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Returns the WeatherZone row's PlainCity in both branches. Only when the row's ZipCode is
    ''' blank does it also add that city's ZIP entries to the combo.
    ''' </summary>
    Function FixCityFromClimateZoneTable(cityid As Integer, cityStr As String) As String
        Dim res1 As String
        Dim cityStr1 As String
        res1 = ""
        cityStr1 = ""
        res1 = LookupStringField("ZipCode", "WeatherZone", "ID=" & cityid, "", Nothing)

        If res1 = "" Then
            cityStr1 = LookupStringField("PlainCity", "WeatherZone", "ID=" & cityid, Nothing, Nothing)
            LoadZipsForCity(cityStr1)
        Else
            cityStr1 = LookupStringField("PlainCity", "WeatherZone", "ID=" & cityid, Nothing, Nothing)
        End If
        Return cityStr1
    End Function

    ''' <summary>
    ''' Stores the ids, sets the header, loads the Measure data and shows the form. In step-by-step
    ''' mode it may advance to the next page on its own.
    ''' </summary>
    Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)

        Dim cmdText As String
        Dim nSheets As Short

        ' bModifiedInit is held True while the defaults are set and LoadData runs, and it is
        ' cleared before the form is shown.
        bModifiedInit = True
        'Save all parameters in module level variables. Needed for the
        'Help popup.
        iCurProjID = iProjID
        iCurSponID = iSponID
        iCurSiteID = iSiteID
        iCurMeasureID = iMeasID

        'Set up form title, subtitle, labels
        cmdText = "Peak Demand Incentive Worksheet"
        ' Every branch sets the same header text with an empty subtitle.
        Select Case LookupMeasureCalcMethod(iCurMeasureID)

            Case GlobalVars.CalcMethod.METHOD_CALC_SAVINGS
                SetFormHeader(Me, cmdText, "")

            Case GlobalVars.CalcMethod.METHOD_GENERAL
                SetFormHeader(Me, cmdText, "")

            Case Else
                nSheets = SheetsPerMeasure(LookupMeasureType(iCurMeasureID), GlobalVars.CalcMethod.METHOD_MEASURED_SAVINGS)
                SetFormHeader(Me, cmdText, "")

        End Select

        ' If the box was unchecked, checking it raises chkDEEREligible_CheckedChanged, which
        ' copies lblkWSavings into txtQualRed. LoadData then overwrites both controls from the
        ' database.
        chkDEEREligible.Checked = True
        txtQualRed.Enabled = True

        LoadData()

        bModifiedInit = False

        Me.Visible = True
        Me.Refresh()
        ' When ProcessStepByStep returns 1, a summary is built from the displayed kW, rate and
        ' total. Then cmdOK_Click is called directly, so step mode goes through the same
        ' validation and save as the Next button.
        If iEntryMode = GlobalVars.DataEntryMode.MODE_STEP Then
            If ProcessStepByStep(Me) = 1 Then
                cmdText = "Your total estimated savings and incentive are:"

                Dim repTxt As String
                repTxt = vbCrLf & "Eligible Peak Demand Savings : " & txtQualRed.Text & " kW"
                cmdText = cmdText & repTxt

                repTxt = vbCrLf & "Incentive Rate : " & lblPeakRate.Text
                cmdText = cmdText & repTxt

                repTxt = vbCrLf & "Total Incentive : " & lblTotalIncentive.Text
                cmdText = cmdText & repTxt

                cmdText = cmdText & vbCrLf & vbCrLf & "Press OK to continue."
                MsgBox(cmdText, MsgBoxStyle.Information, "CALRENEX")
                cmdOK_Click(Me, New System.EventArgs())
            End If
        End If

    End Sub


    ''' <summary>
    ''' Loads the demand rate, the payback settings and the Measure row's savings and DEER fields
    ''' into the controls. Each control assignment can trigger the handlers that recompute the
    ''' incentive.
    ''' </summary>
    Private Sub LoadData()
        Dim cRs As String
        Dim pdRs As ADODB.Recordset
        Dim bUserChanged As Boolean
        Dim rSavedKWh As Double
        Dim rEligKWh As Double

        'Peak Demand Rate
        PeakIncentive = 0
        Dim iEndUse As Short
        iEndUse = GetEndUseID(iCurMeasureID)
        ' A negative end-use id means no rate applies, and PeakIncentive stays 0.
        If iEndUse >= 0 Then
            PeakIncentive = CSng(getDemandIncentive(iEndUse))
        End If
        lblPeakRate.Text = VB6.Format(PeakIncentive, "$###,###,##0.00")

        If (iProjectYear >= 2005) Then
            ' The project's electric rate is read only when payback can apply.
            bSimplePayback = LookupIntegerField("IncludePaybackCalc", "Project", "ID=" & iCurProjID, 0, Nothing) > 0
            fElectricRate = getElectricRate(iCurProjID)
        Else
            bSimplePayback = False
        End If

        'Get savings, TRC data from Measure table
        cRs = "SELECT * FROM Measure WHERE ID =" & iCurMeasureID
        pdRs = New ADODB.Recordset
        pdRs.Open(cRs, WorkingDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)

        'Values for simple payback
        mLife = CInt(pdRs.Fields("Life").Value)
        SavedKWH = CDbl(pdRs.Fields("SavedKWh").Value)
        SavingsIncentive = CDbl(pdRs.Fields("Incentive").Value)

        ' Setting Checked can raise CheckedChanged, which rewrites txtQualRed from lblkWSavings
        ' before that label is loaded. The assignments further down replace that interim value, so
        ' this order is harmless.
        chkDEEREligible.Checked = CBool(pdRs.Fields("DEEREligible").Value)

        bUserChanged = CBool(pdRs.Fields("DEERUserChanged").Value)

        ' When the combo already has entries and the row has a DEERCity, that city is selected
        ' only if an entry matches it exactly. When the combo is empty, the saved city is added as
        ' its only entry. When DEERCity is null, the combo is only made visible.
        If cmbCity.Items.Count >= 1 And pdRs.Fields("DEERCity").Value IsNot DBNull.Value Then
            If cmbCity.Items.Contains(pdRs.Fields("DEERCity").Value) Then cmbCity.SelectedItem = pdRs.Fields("DEERCity").Value
            cmbCity.Visible = True

        Else
            If (pdRs.Fields("DEERCity").Value IsNot DBNull.Value) Then
                cmbCity.Items.Add(pdRs.Fields("DEERCity").Value)
                cmbCity.SelectedItem = pdRs.Fields("DEERCity").Value
            End If
            cmbCity.Visible = True
        End If

        ' SavedKW is the calculated demand savings; DEERKWSavings is the eligible figure the user
        ' may have overridden.
        rSavedKWh = SafeCDbl(pdRs.Fields("SavedKW"))
        rEligKWh = SafeCDbl(pdRs.Fields("DEERKWSavings"))

        lblkWSavings.Text = VB6.Format(CStr(rSavedKWh), "###,###,##0.0") 'kw savings as ...kw

        ' Unless the user changed the value earlier, the eligible kW is reset to the calculated
        ' kW. For example, with calculated 12.5, stored 10.0 and the flag false, 12.5 is shown.
        If bUserChanged = True Then 'There are two values to consider (Eligible kw saving/Calculated kw saving), so two if conditions are needed.
        Else
            rEligKWh = rSavedKWh
        End If

        If chkDEEREligible.Checked = True Then
            ' Writing txtQualRed raises TextChanged, which computes the total incentive and runs
            ' CalcFat. When the box is unchecked, CheckedChanged has already set the text to "0".
            txtQualRed.Text = VB6.Format(CStr(rEligKWh), "###,###,##0.0")

            ' The saved justification is loaded after txtQualRed, because the TextChanged handler
            ' overwrites txtJustify with a prompt or a blank. Loading it afterwards keeps the
            ' stored explanation.
            If pdRs.Fields("DEERJustify").Value IsNot DBNull.Value Then
                txtJustify.Text = (pdRs.Fields("DEERJustify").Value)
            End If

        Else
            txtJustify.Enabled = False
        End If

        pdRs.Close()
        pdRs = Nothing

    End Sub


    ''' <summary>
    ''' Writes the DEER fields, the computed incentive and, when payback is on, the ReportFuncs
    ''' results into the Measure row. It creates the row when none exists.
    ''' </summary>
    Private Sub SaveData()

        Dim cRs As String
        Dim pdRs As ADODB.Recordset
        Dim bUserChanged As Boolean

        bUserChanged = False
        'If the user has changed the savings, set the flag to true.
        'This is used by the PRISM adjustment screens.
        If Math.Round(CDbl(lblkWSavings.Text), 1) <> Math.Round(SafeCDbl((txtQualRed.Text)), 1) Then
            bUserChanged = True
        End If

        'Save data to the Incentive portion of the Measure record
        cRs = "SELECT * FROM Measure WHERE ID =" & iCurMeasureID
        pdRs = New ADODB.Recordset
        pdRs.Open(cRs, WorkingDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
        ' When no Measure row exists, a new one is added with this measure's ID.
        If pdRs.EOF Then 'if inserting a new record
            pdRs.AddNew()
            pdRs.Fields("ID").Value = iCurMeasureID
        End If
        If chkDEEREligible.Checked = True Then 'if there was a check on the DEER elig. savings
            pdRs.Fields("DEEREligible").Value = 1
        Else
            pdRs.Fields("DEEREligible").Value = 0
        End If
        pdRs.Fields("DEERUserChanged").Value = bUserChanged

        ' DEERCity is written only when an entry is selected; otherwise the stored value is left
        ' as it was.
        If cmbCity.Items.Count >= 1 And Not cmbCity.SelectedIndex = -1 Then
            pdRs.Fields("DEERCity").Value = cmbCity.SelectedItem
        End If
        pdRs.Fields("DEERJustify").Value = (txtJustify.Text)
        pdRs.Fields("DEERKWSavings").Value = SafeCDbl((txtQualRed.Text))

        ' The total incentive is parsed back from its currency-formatted label text.
        pdRs.Fields("DEERIncentive").Value = SafeCDbl((lblTotalIncentive.Text))
        ' These are whatever values ReportFuncs holds from the last myIrr run in CalcFat. When
        ' payback is off for the project, CalcFat does not call myIrr, so they are not written.
        If bSimplePayback Then
            pdRs.Fields("NetPresentValue").Value = ReportFuncs.npv
            pdRs.Fields("PaybackPeriod").Value = ReportFuncs.pBP
            pdRs.Fields("InternalRateofReturn").Value = ((ReportFuncs.myIrrRes * 100))
        End If

        ' Update commits both an edited row and one that AddNew just created.
        pdRs.Update()
        pdRs.Close()

    End Sub
    ''' <summary>
    ''' Back does no validation. It saves, stores the window position and returns to the previous
    ''' page.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked

        If iAppState <> GlobalVars.ApplicationState.APP_CALC Then
            bShowMnV = True
        End If
        'Save all data to the DB
        SaveData()
        SavePosition(Me, False)
        GotoPrevPage(Me)

    End Sub
    ''' <summary>
    ''' Finish runs the same checks and steps as Next: required fields first, then a selected city,
    ''' before saving and ending the measure.
    ''' </summary>
    Private Sub SpcNavBar1_FinishClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpcNavBar1.FinishClicked

        If Not CheckRequired(Me) Then Exit Sub

        If cmbCity.SelectedIndex = -1 Then
            MsgBox("Please select a city for your estimate.", MsgBoxStyle.OkOnly, "City Error!")
            Exit Sub
        End If

        'Save all data to the DB
        SaveData()
        SavePosition(Me, False)
        EndMeasure(Me, iCurMeasureID)

    End Sub

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
        ' Opens the manual at the policy section. Nothing is saved here.
        getManualSection("S1. Policy", Me, 0, 14)
    End Sub
    Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked
        'Save all data to the DB
        SaveData()
        SavePosition(Me, False)
        GotoMainPage(Me)
    End Sub

    ''' <summary>
    ''' Validation runs before any save, so an incomplete form is never written when Next is
    ''' pressed.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.NextClicked

        If Not CheckRequired(Me) Then Exit Sub

        If cmbCity.SelectedIndex = -1 Then
            MsgBox("Please select a city for your estimate.", MsgBoxStyle.OkOnly, "City Error!")
            Exit Sub
        End If
        'Save all data to the DB
        SaveData()
        SavePosition(Me, False)
        EndMeasure(Me, iCurMeasureID)
    End Sub
    ''' <summary>
    ''' Saves to the working database and then calls CopyFromWorkingDB. The form stays open.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked

        'Save all data to the DB
        SaveData()
        CopyFromWorkingDB(Nothing)

    End Sub
    Private Sub frmPeak_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated

        ' The form is repositioned on every activation; Deactivate stores the position again.
        PositionForm(Me, False)

    End Sub
    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        SavePosition(Me, False)
    End Sub
    ''' <summary>
    ''' Sets colors, position and tooltips once, when the form first loads.
    ''' </summary>
    Private Sub frmPeak_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        SetFormColors(Me)

        If iAppState <> GlobalVars.ApplicationState.APP_CALC Then
            bShowMnV = True
        End If

        PositionForm(Me, False)

        'set controls tooltip public property to form store in collection objtooltips
        SetToolTips(Me)

    End Sub

    ''' <summary>
    ''' Intercepts the system Close command. The low four bits of wParam are masked off as Windows
    ''' requires, and when HandleQueryUnload returns False the message is dropped, so the window
    ''' stays open.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Const WM_SYSCOMMAND As Integer = &H112
        Const SC_CLOSE As Integer = &HF060

        If m.Msg = WM_SYSCOMMAND AndAlso _
                    (m.WParam.ToInt32 And &HFFF0) = SC_CLOSE Then
            'Try to close.  Don't return if we didn't close.
            If HandleQueryUnload(Me) = False Then Return
        End If

        'Perform the windows processing
        MyBase.WndProc(m)
    End Sub
    ''' <summary>
    ''' Total demand incentive = eligible kW × PeakIncentive. For example, 12.5 kW at $150.00 gives
    ''' $1,875.00. The label is updated before any validation, so it changes even while the text is
    ''' incomplete.
    ''' </summary>
    Private Sub txtQualRed_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtQualRed.TextChanged
        Dim TotIncent As Double
        Dim demandIncent As Double
        Dim kwSavings As Double
        Dim DEERsavings As Double
        GlobalVars.bModified = True
        lblTotalIncentive.Text = VB6.Format((SafeCDbl(txtQualRed.Text) * PeakIncentive), "$###,###,##0.00")

        If txtQualRed.Text <> " " And txtQualRed.Text <> String.Empty Then


            ' Like with no wildcards matches only the exact text ".", so a lone decimal point is
            ' rejected before any conversion.
            If txtQualRed.Text Like "." Then
                MsgBox("For values less than 1 please start with a leading 0", MsgBoxStyle.OkOnly, "Cannnot process")
                txtQualRed.Focus()
                Exit Sub
            ElseIf txtQualRed.Text <> String.Empty Then
                DEERsavings = SafeCDbl(txtQualRed.Text)
                kwSavings = SafeCDbl(lblkWSavings.Text)

                ' A justification prompt is required whenever the eligible kW differs from the
                ' calculated kW. It is cleared when they match again.
                If DEERsavings <> kwSavings Then
                    txtJustify.Text = "Please explain why kW savings differ from the calculated amount."
                    txtJustify.Enabled = True
                Else
                    txtJustify.Enabled = False
                    txtJustify.Text = ""
                End If
            End If
        End If

        ' CDbl reads back the currency string just written to the label. The shown grand total
        ' adds the energy savings incentive from the Measure row.
        TotIncent = CDbl(lblTotalIncentive.Text) + SavingsIncentive
        demandIncent = CDbl(lblTotalIncentive.Text)
        lblIncentive.Text = String.Format("{0:C2}", TotIncent)


        ' When payback is on, CalcFat replaces lblIncentive with its own total, so the payback
        ' figures always follow the latest kW.
        CalcFat(demandIncent)

    End Sub
    Private Sub txtQualRed_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtQualRed.KeyPress
        ' TBDoubleOnly can set KeyAscii to 0 to reject the key, and then the key is marked as
        ' handled.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        TBDoubleOnly((txtQualRed.Text), KeyAscii)

        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

        ' At this point Text still holds the value from before this key takes effect, so the
        ' comparison uses the previous entry.
        If Not txtQualRed.Text = " " And Not txtQualRed.Text = String.Empty Then
            If txtQualRed.Text Like "*[0-9]*" Then
                If CDbl(txtQualRed.Text) <> CDbl(lblkWSavings.Text) Then
                    txtJustify.Text = "Please explain why this kW savings differ from the calculated amount."
                    txtJustify.Enabled = True
                Else
                    txtJustify.Enabled = False
                    txtJustify.Text = ""
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Checking the box copies the calculated kW into the eligible field; unchecking sets it to "0"
    ''' and clears the justification. Both paths raise TextChanged, which recomputes the incentive.
    ''' </summary>
    Private Sub chkDEEREligible_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDEEREligible.CheckedChanged
        If chkDEEREligible.Checked = True Then
            txtQualRed.Enabled = True
            txtQualRed.Text = lblkWSavings.Text
        Else
            txtQualRed.Enabled = False
            txtQualRed.Text = "0"
            txtJustify.Text = ""
            txtQualRed.Enabled = False
            txtJustify.Enabled = False
        End If
        GlobalVars.bModified = True
    End Sub

    ''' <summary>
    ''' Shows or hides the payback panel and, when it is shown, recomputes NPV, payback and IRR
    ''' through myIrr. The totIncent argument is replaced with the DEER incentive plus the savings
    ''' incentive before it is used.
    ''' </summary>
    Private Sub CalcFat(ByVal totIncent As Double)
        Dim projID As Short = iCurProjID

        If bSimplePayback Then
            lblPBPlabel.Visible = True
            lblNPVLable.Visible = True
            lblIRRlabel.Visible = True

            lblPBP.Visible = True
            lblNPV.Visible = True
            lblIRR.Visible = True

            'Get values for Electric and Gas rates, discount rate
            mLife = getMeasureLife(iCurMeasureID)
            mSalValE = getExSalVal(iCurMeasureID)
            mSalValP = getPrSalVal(iCurMeasureID)
            pUtilityRate = fElectricRate
            pDiscRate = getDiscountRate(projID)
            ' A customer type of 1 maps to True; any other value maps to False.
            pCustomerType = IIf(getCustType(projID) = 1, True, False)

            'For the CEC residential projects we can calculate a incremental amount for demand
            'savings in addition to a kwh incremental amount.
            DEERIncentive = SafeCDbl((lblTotalIncentive.Text))
            totIncent = DEERIncentive + SavingsIncentive

            lblIncentive.Text = String.Format("{0:C2}", totIncent)

            'Simple payback calculation
            myIrr(getMeasureCost(iCurMeasureID), SavedKWH, mLife, mSalValE, mSalValP, pUtilityRate, SavingsIncentive, pCustomerType, pDiscRate, DEERIncentive)

            lblNPV.Text = String.Format("{0:C2}", ReportFuncs.npv)
            lblPBP.Text = String.Format("{0:N2}", ReportFuncs.pBP) & " years"
            ' myIrrRes is a fraction and is scaled to a percent. For example, 0.125 becomes
            ' "12.5%".
            lblIRR.Text = String.Format("{0:N1}", (ReportFuncs.myIrrRes * 100)) & "%"

        Else
            lblPBPlabel.Visible = False
            lblNPVLable.Visible = False
            lblIRRlabel.Visible = False

            lblPBP.Visible = False
            lblNPV.Visible = False
            lblIRR.Visible = False
        End If


    End Sub
#Region "City Lookup Methods"
    ''' <summary>
    ''' Maps a numeric measure type to the table and field that hold the measure's city. Types 30
    ''' and 8 store a city name, which is converted with Name2ID. Type 28 returns the first nonzero
    ''' CityID, or -1. The other listed types fall through to one lookup at the end, with 0 as the
    ''' default.
    ''' </summary>
    Protected Function getCityIDFromMeasureID(ByVal iMeasID As Short, ByVal iMeasType As Short) As Integer

        Dim Result As Integer
        Dim myRes As Short = -1
        Dim cityID As Integer
        Dim JnTable As String = ""
        Dim JnField As String = "City"

        Dim rQuery As String
        Dim rsDCMeasure As ADODB.Recordset
        Dim cityFromDCMeasure As String

        Dim rQueryAC As String
        Dim rsACMeasure As ADODB.Recordset
        Dim cityFromACMeasure As String

        Select Case iMeasType
            Case 30
                rQuery = "SELECT City FROM RCDoorMeasure WHERE ID=" & iMeasID
                rsDCMeasure = New ADODB.Recordset
                rsDCMeasure.Open(rQuery, WorkingDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
                cityFromDCMeasure = rsDCMeasure.Fields("City").Value
                rsDCMeasure.Close()
                rsDCMeasure = Nothing
                myRes = Name2ID(cityFromDCMeasure, "WeatherZone")
                Return myRes
            Case 28
                'NOTE: This part of code exists because the city is taken from a table of different form(going one step out of the measure form tab)
                JnTable = "TankinsMeasure"
                JnField = "CityID"
                cityID = iMeasID

                rQuery = "SELECT * FROM TankinsMeasure WHERE ID=" & cityID
                rsDCMeasure = New ADODB.Recordset
                rsDCMeasure.Open(rQuery, WorkingDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)

                ' Rows whose CityID is zero are skipped. myRes stays -1 when every row is zero or
                ' there are no rows.
                While rsDCMeasure.EOF = False
                    If rsDCMeasure.Fields("CityID").Value = 0 Then
                        rsDCMeasure.MoveNext()
                    Else
                        myRes = rsDCMeasure.Fields("CityID").Value
                        Exit While
                    End If
                End While
                rsDCMeasure.Close()
                rsDCMeasure = Nothing
                Return myRes
            Case 2, 9, 16, 29
                ' For these HVAC-style types the measure points to a BuildingDetail row, and that
                ' row's City field is read at the end.
                cityID = LookupIntegerField("BuildingDetail", "HVACMeasure", "ID=" & iMeasID, 0, Nothing)

                JnTable = "BuildingDetail"
                JnField = "City"
            Case 36
                cityID = LookupIntegerField("BuildingDetail", "LowSHGCWindowsMeasure", "ID=" & iMeasID, 0, Nothing)

                JnTable = "BuildingDetail"
                JnField = "City"

            Case 3
                cityID = LookupIntegerField("BuildingDetail", "VSDMeasure", "ID=" & iMeasID, 0, Nothing)

                JnTable = "BuildingDetail"
                JnField = "City"
            Case 8
                rQueryAC = "SELECT City FROM AirCompressorMeasure WHERE ID=" & iMeasID
                rsACMeasure = New ADODB.Recordset
                rsACMeasure.Open(rQueryAC, WorkingDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
                cityFromACMeasure = rsACMeasure.Fields("City").Value
                rsACMeasure.Close()
                rsACMeasure = Nothing
                myRes = Name2ID(cityFromACMeasure, "WeatherZone")
                Return myRes
            Case 17
                ' For types 17, 37 and 53 the city field lives in the measure's own table, keyed
                ' by the measure id.
                JnTable = "DCVMeasure"
                JnField = "CityZone"
                cityID = iMeasID
            Case 37
                JnTable = "PumpSystemMeasure"
                JnField = "City"
                cityID = iMeasID
            Case 53
                JnTable = "FanSystemMeasure"
                JnField = "LocationCity"
                cityID = iMeasID
        End Select
        Result = LookupIntegerField(JnField, JnTable, "ID=" & cityID, 0, Nothing)
        Return Result
    End Function
    ''' <summary>
    ''' Besides returning the city name, it sets iZone to the row's ZoneID plus one. For example,
    ''' ZoneID 11 gives iZone 12; a missing row gives the default 0, so iZone is 1.
    ''' </summary>
    Protected Function getCityNameFromMeasureID(ByVal iMeasID As Short, ByVal iMeasType As Short) As String
        Dim myRes As Short = -1
        Dim myCity As String = ""

        myRes = getCityIDFromMeasureID(iMeasID, iMeasType)
        myCity = Id2Name(myRes, "WeatherZone")
        iZone = LookupIntegerField("ZoneID", "WeatherZone", "ID=" & myRes, 0, Nothing) + 1
        Return myCity
    End Function
    'Populate the cmbCity control with cities
    Public Sub PopulateCityDDL(ByRef iMeasID As Short)
        ' Adds every DEERClimateZones row as "City Zip", sorted by city, without clearing the
        ' combo first. The saved DEERCity is then selected only if it matches an entry exactly.
        Dim cRs1 As String
        Dim pCity1 As ADODB.Recordset

        cityStr = LookupStringField("DEERCity", "Measure", "ID=" & iMeasID, Nothing, Nothing)

        cRs1 = "SELECT * FROM DEERClimateZones Order By City"
        pCity1 = New ADODB.Recordset
        pCity1.Open(cRs1, WorkingDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)

        While pCity1.EOF = False
            cmbCity.Items.Add(SafeCStr(pCity1.Fields("City")) & " " & SafeCStr(pCity1.Fields("Zip")))
            dczID = SafeCInt(pCity1.Fields("ID"))
            pCity1.MoveNext()
        End While
        pCity1.Close()

        ' A successful selection raises SelectedIndexChanged, which recomputes iZone and the peak
        ' label.
        If cityStr <> Nothing And cityStr <> " " Then cmbCity.SelectedItem = cityStr


    End Sub

    'Populate combo with cities filtered by utility type
    Protected Sub GetFilteredCities(ByVal util As String)

        Dim cityQuery As String
        Dim rsCity As ADODB.Recordset

        ' With a utility, the query joins the ZIP table and keeps only that utility's ZIPs; with
        ' an empty string every city is listed.
        cityQuery = "SELECT dcz.City, dcz.ZIP FROM DEERClimateZones as dcz"
        If (util <> String.Empty) Then
            cityQuery = cityQuery & " INNER JOIN ZIP ON (dcz.ZIP = ZIP.ZIPCode)"
            cityQuery = cityQuery & " WHERE ZIP.Utility='" & Replace(util, "'", "''") & "' ORDER By City"
        Else
            cityQuery = cityQuery & " ORDER By City"
        End If

        rsCity = New ADODB.Recordset
        ' Execute returns its own recordset, which replaces the one created on the line above.
        rsCity = WorkingDatabase.Execute(cityQuery)

        While rsCity.EOF = False
            cmbCity.Items.Add(SafeCStr(rsCity.Fields("City")) & " " & SafeCStr(rsCity.Fields("Zip")))
            rsCity.MoveNext()
        End While

        rsCity.Close()

    End Sub

    ''' <summary>
    ''' Parses a combo entry and returns the Zone of the first DEERClimateZones row that matches, or
    ''' 0 when none does. Tokens are added to the name until one starts with "(", contains a digit,
    ''' or is "Area". A token with a digit becomes the ZIP to search by.
    ''' </summary>
    Protected Function LookupIzone(ByVal cityEntry As String) As Integer
        Dim cityRs As ADODB.Recordset
        Dim cityCmd As String
        Dim Result As String = "0"
        Dim cityArray() As String
        Dim cityNameOnly As String = ""

        Dim i As Short
        Dim cityStr As String = ""
        Dim field As String = ""
        Dim fieldValue As String = ""
        cityNameOnly = ""

        ' For example, "Morgan Hill 95037" gives the name "Morgan Hill 95037" and the ZIP "95037",
        ' so the search is by Zip. "Morgan Hill (CA)" stops at "(", leaves the ZIP empty, and the
        ' search is by City "Morgan Hill".
        cityArray = cityEntry.Split(" "c)
        cityNameOnly = cityArray(0)

        If (cityArray.Length >= 2) Then
            For i = 1 To cityArray.Length - 1
                'This code can handle cities with names like Morgan Hill (CA), and Morgan Hill 145, taking in account the parenthesis issue.

                If cityArray(i).StartsWith("(") Then
                    Exit For
                Else
                    If cityArray(i) Like "*[0-9]*" Then 'When name contains a number or a number and parethesis "(145)"
                        cityNameOnly &= " " & cityArray(i)
                        cityStr = cityArray(i) 'the variable cityStr contains the zip.
                        Exit For
                    Else 'When name has no numbers nor parenthesis.
                        If cityArray(i) = "Area" Then
                            Exit For
                        Else
                            cityNameOnly &= " " & cityArray(i)
                        End If
                    End If

                End If
            Next
        End If

        ' This cityStr is the local ZIP holder, not the shared field.
        If cityStr Like "*[0-9]*" Then
            cityCmd = "SELECT * FROM DEERClimateZones WHERE Zip='" & Replace(cityStr, "'", "''") & "' "
            field = "ZIP"
            fieldValue = cityStr
        Else
            cityCmd = "SELECT * FROM DEERClimateZones WHERE City='" & Replace(cityNameOnly, "'", "''") & "' "
            field = "City"
            fieldValue = cityNameOnly
        End If


        'This sql command grabs the Izone(weatherzone table Id value). iZone
        'values vary from 1-16.
        cityRs = New ADODB.Recordset
        cityRs.Open(cityCmd, WorkingDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)

        While cityRs.EOF = False
            ' Rows are matched exactly in code against the chosen field. Result is a string that
            ' the Integer return type converts.
            If cityRs.Fields(field).Value = fieldValue Then
                Result = cityRs.Fields("Zone").Value
                Exit While
            Else
                dczID = SafeCInt(cityRs.Fields("ID"))
                cityRs.MoveNext()
            End If
        End While
        cityRs.Close()
        Return Result

    End Function

    'Populate city DDL
    Protected Sub LoadZipsForCity(ByVal cityString As String)
        ' Like LoadZipsForZip, but it matches on the city name, adding one "City ZIP" entry per
        ' ZIP for that city.
        Dim rs1 As ADODB.Recordset
        Dim query1 As String
        Dim city As String

        query1 = "SELECT * FROM DEERClimateZones WHERE City='" & Replace(cityString, "'", "''") & "' "
        rs1 = New ADODB.Recordset
        rs1.Open(query1, WorkingDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
        While rs1.EOF = False
            city = rs1.Fields("City").Value
            If SafeCStr(rs1.Fields("City")) = cityString Then
                cmbCity.Items.Add(SafeCStr(rs1.Fields("City")) & " " & SafeCStr(rs1.Fields("ZIP")))
            End If

            rs1.MoveNext()
        End While

        rs1.Close()

    End Sub

    ''' <summary>
    ''' Any selection change, including one made in code, recomputes the zone and the peak label and
    ''' marks the form modified. Re-checking DEER eligibility fires CheckedChanged only if the box
    ''' was unchecked, and then the calculated kW is restored.
    ''' </summary>
    Private Sub cmbCity_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCity.SelectedIndexChanged
        'Save the city as well for DEER calcs
        If cmbCity.SelectedItem IsNot DBNull.Value Then

            cityStr = cmbCity.SelectedItem

            iZone = LookupIzone(cityStr)
            lblPeak.Text = ("Qualified demand savings must occur during the CPUC mandated peak demand period. The peak demand period is between 2:00 PM and 5:00 PM during the three day period from " & GetDemandHours(iZone) & ".")
        End If
        GlobalVars.bModified = True
        chkDEEREligible.Checked = True

    End Sub
    Private Sub txtJustify_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJustify.TextChanged
        GlobalVars.bModified = True
    End Sub
#End Region

    ''' <summary>
    ''' Applies the layout setting to ctrl and recurses. When disabling, it visits every descendant;
    ''' when enabling, it descends only into children that have children themselves, so leaf
    ''' children of an enabled container are left as they are.
    ''' </summary>
    Private Sub EnableScaleRecursive(ByVal ctrl As Control, ByVal enabled As Boolean)
        ScaleLayout1.SetEnabled(ctrl, enabled)
        ScaleLayout1.SetScaleMode(ctrl, AESC_LayoutEngine.ItemScaleMode.Undefined)

        Dim child As Control
        For Each child In ctrl.Controls
            If Not enabled OrElse child.Controls.Count > 0 Then
                EnableScaleRecursive(child, enabled)
            End If
        Next child

    End Sub
End Class
