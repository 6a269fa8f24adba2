' Stores existing and proposed injection molding machine data in the InjectionMolderMeasure table
' and computes energy, demand and incentive figures for a measure. Machine type is an enum that
' converts to and from display text. Each type maps to a rate that drives both the kWh and kW
' results. LoadInjectionMolderDetail and SaveInjectionMolderDetail move a tInjMolderInfo to and
' from the row for an ID. InjectionEnergySavings reads a filled tInjMolderInfo and writes its
' results to CALC_RESULTS and iIncentRv.
Option Strict Off
Option Explicit On

Imports ADODB

Module modCMInjMolder
	''' <summary>
	''' Unprefixed fields describe the existing (baseline) machines. Fields prefixed Pr describe the
	''' proposed ones. Each pair maps to a column and its Prop-prefixed twin.
	''' </summary>
	Public Structure tInjMolderInfo
		Dim Manufacturer As String
		Dim Model As String
		Dim Serial As String
		Dim Quantity As Short
        Dim Type As InjMolderType
		Dim Capacity As Double
        Dim ProdRate As Double
        Dim OpHours As Double
		Dim PrManufacturer As String
		Dim PrModel As String
		Dim PrSerial As String
		Dim PrQuantity As Short
        Dim PrType As InjMolderType
		Dim PrCapacity As Double
        Dim PrProdRate As Double
        Dim PrOpHours As Double
	End Structure


    Public Enum InjMolderType
        UNKNOWN = 0
        STANDARD_HYDRAULIC_MACHINE = 1
        VARIABLE_VOLUME_MACHINE = 2
        VARIABLE_SPEED_DRIVE_MACHINE = 3
        ALL_ELECTRIC_MACHINE = 4
    End Enum

    ''' <summary>
    ''' Only the four named types get their own text; UNKNOWN and any other value give "Unknown".
    ''' </summary>
    Public Function InjMolderTypeIDToStr(ByVal molderType As InjMolderType) As String

        Select Case molderType
            Case InjMolderType.STANDARD_HYDRAULIC_MACHINE
                InjMolderTypeIDToStr = "Standard Hydraulic Machine"
            Case InjMolderType.VARIABLE_VOLUME_MACHINE
                InjMolderTypeIDToStr = "Variable Volume Machine"
            Case InjMolderType.VARIABLE_SPEED_DRIVE_MACHINE
                InjMolderTypeIDToStr = "Variable Speed Drive Machine"
            Case InjMolderType.ALL_ELECTRIC_MACHINE
                InjMolderTypeIDToStr = "All Electric Machine"
            Case Else
                InjMolderTypeIDToStr = "Unknown"
        End Select

    End Function

    ''' <summary>
    ''' The match is exact and case-sensitive. Any text other than the four strings from
    ''' InjMolderTypeIDToStr maps to UNKNOWN.
    ''' </summary>
    Public Function InjMolderTypeStrToID(ByVal molderType As String) As InjMolderType

        Select Case molderType
            Case "Standard Hydraulic Machine"
                InjMolderTypeStrToID = InjMolderType.STANDARD_HYDRAULIC_MACHINE
            Case "Variable Volume Machine"
                InjMolderTypeStrToID = InjMolderType.VARIABLE_VOLUME_MACHINE
            Case "Variable Speed Drive Machine"
                InjMolderTypeStrToID = InjMolderType.VARIABLE_SPEED_DRIVE_MACHINE
            Case "All Electric Machine"
                InjMolderTypeStrToID = InjMolderType.ALL_ELECTRIC_MACHINE
            Case Else
                InjMolderTypeStrToID = InjMolderType.UNKNOWN
        End Select

    End Function

    ''' <summary>
    ''' UNKNOWN and any unlisted value fall through with no Case and return the Double default of 0.
    ''' That zeroes every kWh and kW figure computed from that side.
    ''' </summary>
    Public Function getInjMolderSavingsRate(ByRef iType As InjMolderType) As Double
        Select Case iType
            Case InjMolderType.STANDARD_HYDRAULIC_MACHINE
                getInjMolderSavingsRate = 0.93
            Case InjMolderType.VARIABLE_VOLUME_MACHINE
                getInjMolderSavingsRate = 0.53
            Case InjMolderType.VARIABLE_SPEED_DRIVE_MACHINE
                getInjMolderSavingsRate = 0.53
            Case InjMolderType.ALL_ELECTRIC_MACHINE
                getInjMolderSavingsRate = 0.2
        End Select
    End Function

    ''' <summary>
    ''' If no row has this ID, CurData is left exactly as the caller passed it.
    ''' </summary>
    Public Sub LoadInjectionMolderDetail(ByRef iID As Short, ByRef CurData As tInjMolderInfo)

        Dim szQuery As String
        Dim rs As Recordset

        rs = New Recordset

        szQuery = "SELECT * FROM InjectionMolderMeasure WHERE ID =" & iID
        ' Cursor type 2 and lock type 2, the same pair SaveInjectionMolderDetail uses.
        rs.Open(szQuery, WorkingDatabase, 2, 2)

        If Not rs.EOF Then
            With CurData
                .Manufacturer = CStr("" & rs.Fields("Manufacturer").Value)
                .Model = CStr("" & rs.Fields("ModelNum").Value)
                .Serial = CStr("" & rs.Fields("SerialNum").Value)
                .Quantity = CShort(SafeCInt(rs.Fields("QtyMachine").Value))
                .Type = CType(SafeCInt(rs.Fields("Type").Value), InjMolderType)
                .Capacity = SafeCDbl(rs.Fields("Capacity").Value)
                .ProdRate = SafeCDbl(rs.Fields("ProductionRate").Value)
                .OpHours = SafeCDbl(rs.Fields("OpHours").Value)
                .PrManufacturer = CStr("" & rs.Fields("PropManufacturer").Value)
                .PrModel = CStr("" & rs.Fields("PropModelNum").Value)
                .PrSerial = CStr("" & rs.Fields("PropSerialNum").Value)
                .PrQuantity = CShort(SafeCInt(rs.Fields("PropQtyMachine").Value))
                .PrType = CType(SafeCInt(rs.Fields("PropType").Value), InjMolderType)
                .PrCapacity = SafeCDbl(rs.Fields("PropCapacity").Value)
                .PrProdRate = SafeCDbl(rs.Fields("PropProductionRate").Value)
                .PrOpHours = SafeCDbl(rs.Fields("PropOpHours").Value)
            End With
        End If

        rs.Close()

    End Sub

    Public Sub SaveInjectionMolderDetail(ByRef iID As Short, ByRef CurData As tInjMolderInfo)

        Dim szQuery As String
        Dim rs As Recordset

        rs = New Recordset

        szQuery = "SELECT * FROM InjectionMolderMeasure WHERE ID =" & iID
        rs.Open(szQuery, WorkingDatabase, 2, 2)

        ' A missing row is inserted and keyed to iID; an existing row is overwritten column by
        ' column.
        If rs.EOF Then
            rs.AddNew()
            rs.Fields("ID").Value = iID
        End If


        rs.Fields("Manufacturer").Value = NonEmptyString(CurData.Manufacturer)
        rs.Fields("ModelNum").Value = NonEmptyString(CurData.Model)
        rs.Fields("SerialNum").Value = NonEmptyString(CurData.Serial)
        rs.Fields("QtyMachine").Value = CurData.Quantity
        rs.Fields("Type").Value = CurData.Type
        rs.Fields("Capacity").Value = CurData.Capacity
        rs.Fields("ProductionRate").Value = CurData.ProdRate
        rs.Fields("OpHours").Value = CurData.OpHours
        rs.Fields("PropManufacturer").Value = NonEmptyString(CurData.PrManufacturer)
        rs.Fields("PropModelNum").Value = NonEmptyString(CurData.PrModel)
        rs.Fields("PropSerialNum").Value = NonEmptyString(CurData.PrSerial)
        rs.Fields("PropQtyMachine").Value = CurData.PrQuantity
        rs.Fields("PropType").Value = CurData.PrType
        rs.Fields("PropCapacity").Value = CurData.PrCapacity
        rs.Fields("PropProductionRate").Value = CurData.PrProdRate
        rs.Fields("PropOpHours").Value = CurData.PrOpHours

        rs.Update()
        rs.Close()

    End Sub

    ''' <summary>
    ''' Throughput in pounds is multiplied by each type's rate to get baseline and proposed kWh.
    ''' Demand is the same calculation per hour. Savings are baseline minus proposed. The incentive
    ''' combines energy savings times fIncentRate with demand savings times PeakIncentive.
    ''' </summary>
    Public Sub InjectionEnergySavings(ByRef CurInfo As tInjMolderInfo, _
                                          ByRef fIncentRate As Double, ByRef PeakIncentive As Single, _
                                          ByRef iIncentRv As Double, ByVal iInstType As GlobalVars.InstallType, _
                                          ByRef Results As CalcResults.CALC_RESULTS)

        ' Purpose: Calculate energy savings for an injection molder measure
        Dim iIncentAT As Double 'Demand incentive
        Dim fEnergyIncent As Double 'Energy incentive
        Dim vTotalIncent As Object 'Incentive summed
        Dim iKwhSavingsRV As Double 'Annual kWh savings
        Dim venergy, vDemand As Double 'Annual energy savings, demand savings
        Dim iKwLimit As Double ' KW output threshold from screw drive motors
        Dim base_throughput, prop_throughput As Double 'Production throughputs, lbs/yr
        Dim hourly_throughput As Double 'Production throughput, lbs/hr
        Dim iQuantity As Double
        Dim base_rate As Double, prop_rate As Double
        Dim base_kwh As Double, prop_kwh As Double
        Dim base_kw, prop_kw As Double

        ' This threshold comes from the proposed capacity and is compared below against the
        ' baseline production rate. A proposed capacity of 200 gives 200 × 0.275 − 10 = 45.
        iKwLimit = CurInfo.PrCapacity * 0.275 - 10

        base_rate = SafeCDbl(getInjMolderSavingsRate(SafeCInt(CurInfo.Type)))
        prop_rate = SafeCDbl(getInjMolderSavingsRate(SafeCInt(CurInfo.PrType)))

        ' An install type other than the three handled leaves iQuantity and hourly_throughput at
        ' 0, so all energy and demand results come out 0.
        Select Case iInstType
            Case GlobalVars.InstallType.RETROFIT
                base_throughput = CurInfo.ProdRate * CurInfo.OpHours * CurInfo.Quantity
                prop_throughput = CurInfo.PrProdRate * CurInfo.PrOpHours * CurInfo.PrQuantity
                ' For a retrofit, the smaller of the baseline and proposed yearly throughputs is
                ' used. For example, baseline 100 × 4000 × 1 = 400000 against proposed 120 × 4000
                ' × 1 = 480000 selects 400000.
                If base_throughput <= prop_throughput Then
                    iQuantity = base_throughput
                    ' The hourly figure divides by the chosen side's hours only, so it still
                    ' includes the machine quantity. In the example, 400000 / 4000 gives 100. That
                    ' side's hours must be nonzero.
                    hourly_throughput = base_throughput / CurInfo.OpHours
                Else
                    iQuantity = prop_throughput
                    hourly_throughput = prop_throughput / CurInfo.PrOpHours
                End If
            ' For increased load or new installs, only the proposed production, hours and quantity
            ' are used.
            Case GlobalVars.InstallType.RETROFIT_INCREASED_LOAD, GlobalVars.InstallType.NEW_INSTALL
                iQuantity = CurInfo.PrProdRate * CurInfo.PrOpHours * CurInfo.PrQuantity
                hourly_throughput = CurInfo.PrProdRate * CurInfo.PrQuantity
        End Select

        ' Continuing the example with standard hydraulic (0.93) as baseline and all electric (0.2)
        ' as proposed: base_kwh = 400000 × 0.93 × 0.9 / 2.205 ≈ 151837, and prop_kwh ≈ 32653.
        base_kwh = iQuantity * base_rate * 0.9 / 2.205
        prop_kwh = iQuantity * prop_rate * 0.9 / 2.205

        venergy = base_kwh - prop_kwh
        ' Full savings count unless this is a plain retrofit whose baseline production rate is at
        ' or below iKwLimit; then only 80% counts. In the example, 100 > 45, so the full 119184
        ' kWh is kept.
        If CurInfo.ProdRate > iKwLimit Or Not (iInstType = GlobalVars.InstallType.RETROFIT) Then
            iKwhSavingsRV = venergy
        Else
            iKwhSavingsRV = venergy * 0.8
        End If

        fEnergyIncent = fIncentRate * iKwhSavingsRV


        ' Demand uses the hourly throughput without the 0.9 factor. In the example, base_kw = 100
        ' × 0.93 / 2.205 ≈ 42.18 and prop_kw ≈ 9.07, so the demand saving is about 33.11.
        base_kw = hourly_throughput * base_rate / 2.205
        prop_kw = hourly_throughput * prop_rate / 2.205
        vDemand = base_kw - prop_kw
        iIncentAT = PeakIncentive * vDemand

        vTotalIncent = fEnergyIncent + iIncentAT

        ' Baseline hours come from the existing machines, except for new installs, which have none
        ' and use the proposed hours.
        If iInstType <> GlobalVars.InstallType.NEW_INSTALL Then
            Results.dBaselineHourMod = CurInfo.OpHours
        Else
            Results.dBaselineHourMod = CurInfo.PrOpHours
        End If
        Results.dBaselineKW = Math.Round(base_kw, 1)
        Results.dBaselineKWH = Math.Round(base_kwh)

        Results.dBaselineTherms = 0

		Results.dProposedHourMod = CurInfo.PrOpHours
        Results.dProposedKW = Math.Round(prop_kw, 1)
        ' Proposed kWh is baseline minus the credited savings, not prop_kwh. When the 80% factor
        ' applies, it comes out higher than prop_kwh.
        Results.dProposedKWH = Math.Round(base_kwh - iKwhSavingsRV)
        Results.dProposedTherms = 0

        ' The summed incentive goes back through the ByRef iIncentRv; the Results fields carry the
        ' rounded kW and kWh figures.
        iIncentRv = vTotalIncent
    End Sub
End Module
