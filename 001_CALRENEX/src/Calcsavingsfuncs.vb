Option Strict Off
Option Explicit On

Module CalcSavingsFuncs

    '=======================================================================================
    '   Code for "Calculated Savings" program.
    '
    '   This file contains the variable definition and functions (subs) for
    '   the Calculated Savings feature of the program.  This feature operates on
    '   a per-measure basis.
    '
    '=======================================================================================

    Public Enum M2CSReturn
        M2CS_OK = 0
        M2CS_CANCEL
        M2CS_INVALID
        M2CS_ERROR
    End Enum

    '=======================================================================================
    '   Types for storing data
    '=======================================================================================

    Structure CalcSavingsItem
        ''' <summary>
        ''' Index 1 holds the existing condition and index 2 the proposed one. Slot 0 is never read
        ''' or written here. These arrays exist only after Initialize has run, so each item needs
        ''' Initialize before it is cleared or loaded.
        ''' </summary>
        <VBFixedArray(2)> Dim EquipCodeID() As Short
        <VBFixedArray(2)> Dim Quantity() As Short
        <VBFixedArray(2)> Dim Demand() As Double
        Dim Hours As Double

        Sub Initialize()
            ReDim EquipCodeID(2)
            ReDim Quantity(2)
            ReDim Demand(2)
        End Sub
    End Structure


    Structure CalcSavingsMeasure
        Dim MeasType As MeasureType
        Dim BldgType As Short
        Dim City As Short
        ''' <summary>
        ''' Line items are addressed 1 to 20 by their stored LineItem number. Slot 0 is unused.
        ''' </summary>
        <VBFixedArray(20)> Dim LineItems() As CalcSavingsItem

        ''' <summary>
        ''' Only sizes the line item array. Each item's own arrays still need that item's
        ''' Initialize.
        ''' </summary>
        Sub Initialize()
            ReDim LineItems(20)
        End Sub
    End Structure

    '=======================================================================================
    '   Function to load a single Calculated Savings measure.
    '=======================================================================================
    Public Sub LoadCSMeasure(ByRef iID As Short, ByRef MeasureData As CalcSavingsMeasure)
        Dim iLine As Short
        Dim sSQL As String
        Dim rs As ADODB.Recordset
        Dim MeasType As Short

        ' Clear the variables
        Call ClearCalcSavingsMeasure(MeasureData)

        ' First load the Measure type
        sSQL = "SELECT * FROM CalcMeasure WHERE ID=" & iID
        rs = WorkingDatabase.Execute(sSQL)
        If Not rs.EOF Then
            MeasureData.BldgType = CShort(SafeCInt(rs.Fields("BuildingType")))
            MeasureData.City = CShort(SafeCInt(rs.Fields("City")))
            MeasType = CShort(SafeCInt(rs.Fields("MeasureTypeID")))
        End If
        rs.Close()

        ' Load line items into appropriate spot if measure types match
        If MeasType = MeasureData.MeasType Then
            sSQL = "SELECT * FROM CalcDetail WHERE ID=" & iID & " ORDER BY LineItem"
            rs = WorkingDatabase.Execute(sSQL)
            While Not rs.EOF
                ' The stored LineItem number is used directly as an index, so it must be 0 to 20
                ' or the next line throws.
                iLine = CShort(rs.Fields("LineItem").Value)
                MeasureData.LineItems(iLine).EquipCodeID(1) = CShort(SafeCInt(rs.Fields("EquipCodeE")))
                MeasureData.LineItems(iLine).Quantity(1) = CShort(SafeCInt(rs.Fields("QuantityE")))
                ' Demand comes from the saved values here, not from the lookup tables. Only
                ' Measured2CalcSavings calls LoadCSDemand.
                MeasureData.LineItems(iLine).Demand(1) = SafeCDbl(rs.Fields("DemandE"))
                MeasureData.LineItems(iLine).EquipCodeID(2) = CShort(SafeCInt(rs.Fields("EquipCodeP")))
                MeasureData.LineItems(iLine).Quantity(2) = CShort(SafeCInt(rs.Fields("QuantityP")))
                MeasureData.LineItems(iLine).Demand(2) = SafeCDbl(rs.Fields("DemandP"))

                ' Load the annual hours information
                Call LoadCSHours(MeasureData, iLine)

                ' Get the next line item
                rs.MoveNext()
            End While
            rs.Close()
        Else
            ' Measure type changed - delete all data for this measure
            sSQL = "DELETE FROM CalcDetail WHERE ID=" & iID
            ' This removes every saved line item for the measure. It runs when the caller's
            ' measure type differs from the stored one.
            WorkingDatabase.Execute(sSQL)
        End If

    End Sub

    '=======================================================================================
    '   Function to load annual hours information (if available)
    '=======================================================================================
    Public Sub LoadCSHours(ByRef MeasureData As CalcSavingsMeasure, ByRef iLine As Short)
        Dim sSQL As String
        Dim rs As ADODB.Recordset

        ' Lighting hours depend only on building type. HVAC and VSD hours also depend on the
        ' proposed equipment code and the weather zone of the city.
        Select Case MeasureData.MeasType
            Case MeasureType.TYPE_LIGHTING
                sSQL = "SELECT AnnualHours FROM LightingHoursCS WHERE BldgType=" & MeasureData.BldgType
            Case MeasureType.TYPE_HVAC
                sSQL = "SELECT AnnualHours FROM HVACTableCS h, BuildingTypeCS c, HVACDescriptionCS d, WeatherZone w"
                sSQL = sSQL & " WHERE h.BldgLetter=c.LetterCode AND"
                sSQL = sSQL & " c.ID=" & MeasureData.BldgType & " AND"
                sSQL = sSQL & " h.EquipmentCode=d.EquipmentCode AND"
                sSQL = sSQL & " d.ID=" & MeasureData.LineItems(iLine).EquipCodeID(2) & " AND"
                sSQL = sSQL & " h.City=w.ZoneID AND"
                sSQL = sSQL & " w.ID=" & MeasureData.City
            Case MeasureType.TYPE_VSD
                sSQL = "SELECT AnnualHours FROM VSDTableCS h, BuildingTypeCS c, VSDDescriptionCS d, WeatherZone w"
                sSQL = sSQL & " WHERE h.BldgLetter=c.LetterCode AND"
                sSQL = sSQL & " c.ID=" & MeasureData.BldgType & " AND"
                sSQL = sSQL & " h.EquipmentCode=d.EquipmentCode AND"
                sSQL = sSQL & " d.ID=" & MeasureData.LineItems(iLine).EquipCodeID(2) & " AND"
                sSQL = sSQL & " h.City=w.ZoneID AND"
                sSQL = sSQL & " w.ID=" & MeasureData.City
        End Select

        If Trim$(sSQL) <> "" Then
            rs = WorkingDatabase.Execute(sSQL)
        End If

        ' Only the first matching row is used. No match gives zero hours rather than an error.
        If Not rs.EOF Then
            MeasureData.LineItems(iLine).Hours = SafeCDbl(rs.Fields("AnnualHours"))
        Else
            MeasureData.LineItems(iLine).Hours = 0
        End If

        rs.Close()

    End Sub

    '=======================================================================================
    '   Function to load annual demand information
    '=======================================================================================
    Public Sub LoadCSDemand(ByRef MeasureData As CalcSavingsMeasure, ByRef iLine As Short)
        Dim sSQL As String
        Dim rs As ADODB.Recordset

        ' Any other measure type leaves Demand unchanged.
        Select Case MeasureData.MeasType
            Case MeasureType.TYPE_LIGHTING
                ' Pick up both existing and proposed conditions
                ' Existing
                sSQL = "SELECT kWPerFixture FROM LightingTableCS WHERE ID=" & MeasureData.LineItems(iLine).EquipCodeID(1)
                rs = WorkingDatabase.Execute(sSQL)
                If Not rs.EOF Then
                    MeasureData.LineItems(iLine).Demand(1) = SafeCDbl(rs.Fields("kWPerFixture"))
                Else
                    MeasureData.LineItems(iLine).Demand(1) = 0
                End If
                rs.Close()

                ' Proposed
                sSQL = "SELECT kWPerFixture FROM LightingTableCS WHERE ID=" & MeasureData.LineItems(iLine).EquipCodeID(2)
                rs = WorkingDatabase.Execute(sSQL)
                If Not rs.EOF Then
                    MeasureData.LineItems(iLine).Demand(2) = SafeCDbl(rs.Fields("kWPerFixture"))
                Else
                    MeasureData.LineItems(iLine).Demand(2) = 0
                End If
                rs.Close()

            Case MeasureType.TYPE_HVAC
                ' For HVAC, one row gives both demands, keyed on the proposed code alone. The
                ' existing code plays no part.
                sSQL = "SELECT OldKW, NewKW FROM HVACTableCS h, BuildingTypeCS c, HVACDescriptionCS d, WeatherZone w"
                sSQL = sSQL & " WHERE h.BldgLetter=c.LetterCode AND"
                sSQL = sSQL & " c.ID=" & MeasureData.BldgType & " AND"
                sSQL = sSQL & " h.EquipmentCode=d.EquipmentCode AND"
                sSQL = sSQL & " d.ID=" & MeasureData.LineItems(iLine).EquipCodeID(2) & " AND"
                sSQL = sSQL & " h.City=w.ZoneID AND"
                sSQL = sSQL & " w.ID=" & MeasureData.City
                rs = WorkingDatabase.Execute(sSQL)
                If Not rs.EOF Then
                    ' OldKW to Existing, NewKW to Proposed
                    MeasureData.LineItems(iLine).Demand(1) = SafeCDbl(rs.Fields("OldKW"))
                    MeasureData.LineItems(iLine).Demand(2) = SafeCDbl(rs.Fields("NewKW"))
                Else
                    MeasureData.LineItems(iLine).Demand(1) = 0
                    MeasureData.LineItems(iLine).Demand(2) = 0
                End If
                rs.Close()

            Case MeasureType.TYPE_VSD
                ' For VSD, one row gives both demands, keyed on the proposed code alone, as for
                ' HVAC.
                sSQL = "SELECT OldKW, NewKW FROM VSDTableCS h, BuildingTypeCS c, VSDDescriptionCS d, WeatherZone w"
                sSQL = sSQL & " WHERE h.BldgLetter=c.LetterCode AND"
                sSQL = sSQL & " c.ID=" & MeasureData.BldgType & " AND"
                sSQL = sSQL & " h.EquipmentCode=d.EquipmentCode AND"
                sSQL = sSQL & " d.ID=" & MeasureData.LineItems(iLine).EquipCodeID(2) & " AND"
                sSQL = sSQL & " h.City=w.ZoneID AND"
                sSQL = sSQL & " w.ID=" & MeasureData.City
                rs = WorkingDatabase.Execute(sSQL)
                If Not rs.EOF Then
                    ' OldKW to Existing, NewKW to Proposed
                    MeasureData.LineItems(iLine).Demand(1) = SafeCDbl(rs.Fields("OldKW"))
                    MeasureData.LineItems(iLine).Demand(2) = SafeCDbl(rs.Fields("NewKW"))
                Else
                    MeasureData.LineItems(iLine).Demand(1) = 0
                    MeasureData.LineItems(iLine).Demand(2) = 0
                End If
                rs.Close()
        End Select
    End Sub

    '========================================================================================
    '   Save one calculated savings worksheet to the database
    '========================================================================================
    Public Sub SaveCSMeasure(ByRef iID As Short, ByRef MeasureData As CalcSavingsMeasure)
        Dim iLine As Short
        Dim sSQL As String
        Dim rs As ADODB.Recordset

        rs = New ADODB.Recordset
        ' First save the measure type info
        sSQL = "SELECT * FROM CalcMeasure WHERE ID=" & iID
        ' Inserts the header row if it is missing, otherwise overwrites it. Hours are never saved
        ' and are looked up again on load.
        rs.Open(sSQL, WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
        If rs.EOF Then
            rs.AddNew()
            rs.Fields("ID").Value = iID
        End If
        rs.Fields("BuildingType").Value = MeasureData.BldgType
        rs.Fields("City").Value = MeasureData.City
        rs.Fields("MeasureTypeID").Value = MeasureData.MeasType
        rs.Update()
        rs.Close()

        For iLine = 1 To 20
            sSQL = "SELECT * FROM CalcDetail WHERE ID=" & iID & " AND LineItem=" & iLine
            ' The same Recordset object is reopened for each line, so it must be closed at the end
            ' of every pass.
            rs.Open(sSQL, WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)

            ' A line counts as empty when neither code is 1 or more. That includes the -1 codes
            ' that Measured2CalcSavings leaves for unmatched equipment, so such lines are deleted
            ' rather than saved.
            If MeasureData.LineItems(iLine).EquipCodeID(1) < 1 And _
                    MeasureData.LineItems(iLine).EquipCodeID(2) < 1 Then
                ' The line item has now been cleared.  Delete it if it exists in the DB
                If Not rs.EOF Then
                    rs.Delete()
                End If
            Else
                ' A valid line item

                If rs.EOF Then
                    ' ID and LineItem are set only on insert. Existing rows keep their key.
                    rs.AddNew()
                    rs.Fields("ID").Value = iID
                    rs.Fields("LineItem").Value = iLine
                End If

                rs.Fields("EquipCodeE").Value = MeasureData.LineItems(iLine).EquipCodeID(1)
                rs.Fields("QuantityE").Value = MeasureData.LineItems(iLine).Quantity(1)
                rs.Fields("DemandE").Value = MeasureData.LineItems(iLine).Demand(1)
                rs.Fields("EquipCodeP").Value = MeasureData.LineItems(iLine).EquipCodeID(2)
                rs.Fields("QuantityP").Value = MeasureData.LineItems(iLine).Quantity(2)
                rs.Fields("DemandP").Value = MeasureData.LineItems(iLine).Demand(2)
                rs.Update()

            End If

            rs.Close()
        Next

    End Sub

    '=======================================================================================
    '   Clears the Calculated Savings measure data
    '=======================================================================================
    Public Sub ClearCalcSavingsMeasure(ByRef CalcMeasure As CalcSavingsMeasure)
        Dim iLine As Short

        ' MeasType is deliberately kept. The arrays are sized here before they are cleared.
        CalcMeasure.Initialize()
        CalcMeasure.BldgType = 0
        CalcMeasure.City = 0
        For iLine = 1 To 20
            CalcMeasure.LineItems(iLine).Initialize()
            CalcMeasure.LineItems(iLine).EquipCodeID(1) = 0
            CalcMeasure.LineItems(iLine).Quantity(1) = 0
            CalcMeasure.LineItems(iLine).Demand(1) = 0
            CalcMeasure.LineItems(iLine).EquipCodeID(2) = 0
            CalcMeasure.LineItems(iLine).Quantity(2) = 0
            CalcMeasure.LineItems(iLine).Demand(2) = 0
            CalcMeasure.LineItems(iLine).Hours = 0
        Next
    End Sub

    '========================================================================================
    '   Function to lookup building letter
    '========================================================================================
    Public Function LookupBldgLetter(ByRef iBldgType As Short) As String
        Dim sTmp As String
        Dim rs As ADODB.Recordset
        Dim sSQL As String

        sSQL = "SELECT LetterCode FROM BuildingTypeCS WHERE ID=" & iBldgType
        rs = WorkingDatabase.Execute(sSQL)

        ' Returns an empty string when the building type has no row.
        If Not rs.EOF Then
            sTmp = CStr(rs.Fields("LetterCode").Value)
        Else
            sTmp = ""
        End If

        rs.Close()

        LookupBldgLetter = sTmp

    End Function

    '========================================================================================
    '   Function to translate between Measured and Calculated Savings format.
    '
    '   CURRENT STRATEGY: Most equipment codes are straight copies.  Exceptions are HVAC
    '       and Lighting, in which case we'll simply copy the old equipment codes until
    '       we come up with something better.
    '========================================================================================
    Public Function Measured2CalcSavings(ByRef iID As Short, ByRef MeasureData As CalcSavingsMeasure) As M2CSReturn
        Dim MeasureType As MeasureType
        Dim rs As ADODB.Recordset
        Dim sSQL As String
        Dim iLine As Short
        Dim sEquipCode As String
        Dim dHP As Double

        Dim CurrentItem As Short

        ' Later assignments win. In the HVAC and VSD paths, M2CS_ERROR from the building lookup
        ' replaces M2CS_INVALID.
        Measured2CalcSavings = M2CSReturn.M2CS_OK

        Call ClearCalcSavingsMeasure(MeasureData)

        ' For any type other than the three handled, the function returns OK. MeasType stays as
        ' passed in and every line is empty, so the final loop does nothing.
        MeasureType = LookupMeasureType(iID)

        If MeasureType = MeasureType.TYPE_LIGHTING Then

            ' NOTE: We are copying lighting information based on just the
            '    equipment code.  So if a user has used a non-standard
            '    lighting configuration, there is no way of "backing out"
            '    the proper configuration data.
            ' Although the ID numbers of the building are generally the same, there is
            '    no guarantee that this will always be true.  Thus, we'll go
            '    ahead and display this information for the user to pick from.

            ' Get the existing condition equipment code
            MeasureData.MeasType = MeasureType.TYPE_LIGHTING
            sSQL = "SELECT lt.EquipmentCode, ld.NumFixturesE, ld.LineItem"
            sSQL = sSQL & " FROM LightingTable lt, LightingDetail ld"
            ' A line whose existing lamp configuration has no exact LightingTable match gets no
            ' row here. Its existing code stays 0.
            sSQL = sSQL & " WHERE ld.ID=" & iID & " AND ld.LampTypeIDE=lt.LampTypeID"
            sSQL = sSQL & " AND ld.LampLengthIDE=lt.TubeLengthID AND ld.BallastTypeIDE=lt.BallastTypeID"
            sSQL = sSQL & " AND ld.LampsPerFixIDE=lt.LampsPerFixID AND ld.WattsPerLampIDE=lt.WattsPerLampID"
            rs = WorkingDatabase.Execute(sSQL)
            While Not rs.EOF
                ' Line item number
                CurrentItem = CShort(rs.Fields("LineItem").Value)

                ' Existing equipment code
                sEquipCode = CStr(rs.Fields("EquipmentCode").Value)
                ' Apostrophes are doubled so the code can sit inside a SQL string literal. A
                ' result below 1 is treated as no code by the checks and by SaveCSMeasure.
                MeasureData.LineItems(CurrentItem).EquipCodeID(1) = LookupIntegerField("ID", "LightingTableCS", "EquipmentCode='" & Replace(sEquipCode, "'", "''") & "'", -1, Nothing)

                ' Existing Quantity
                MeasureData.LineItems(CurrentItem).Quantity(1) = CShort(rs.Fields("NumFixturesE").Value)

                ' Get the next line item
                rs.MoveNext()
            End While
            rs.Close()

            ' Get the proposed condition equipment code
            sSQL = "SELECT lt.EquipmentCode, ld.NumFixturesP, ld.LineItem"
            sSQL = sSQL & " FROM LightingTable lt, LightingDetail ld"
            ' Proposed values use the P columns and a separate query, so one side of a line can be
            ' filled while the other is empty.
            sSQL = sSQL & " WHERE ld.ID=" & iID & " AND ld.LampTypeIDP=lt.LampTypeID"
            sSQL = sSQL & " AND ld.LampLengthIDP=lt.TubeLengthID AND ld.BallastTypeIDP=lt.BallastTypeID"
            sSQL = sSQL & " AND ld.LampsPerFixIDP=lt.LampsPerFixID AND ld.WattsPerLampIDP=lt.WattsPerLampID"
            rs = WorkingDatabase.Execute(sSQL)
            While Not rs.EOF
                ' Line item number
                CurrentItem = CShort(rs.Fields("LineItem").Value)

                ' Proposed equipment code
                sEquipCode = CStr(rs.Fields("EquipmentCode").Value)
                MeasureData.LineItems(CurrentItem).EquipCodeID(2) = LookupIntegerField("ID", "LightingTableCS", "EquipmentCode='" & Replace(sEquipCode, "'", "''") & "'", -1, Nothing)

                ' Proposed Quantity
                MeasureData.LineItems(CurrentItem).Quantity(2) = CShort(rs.Fields("NumFixturesP").Value)

                ' Get the next line item
                rs.MoveNext()
            End While
            rs.Close()

            ' Default the city code to zero
            MeasureData.City = 0

            ' Load building type selection form
            sSQL = "SELECT Name FROM BuildingTypeCS ORDER BY Name"
            rs = WorkingDatabase.Execute(sSQL)

            ' Only show the input form if we need to
            If Not rs.EOF Then
                Dim ComboRetVal As Short
                Dim sRetVal As String

                ComboRetVal = GetComboInputDB("Select Building Type that is closest to your building.", "", rs, frmLighting3.DefInstance, "", sRetVal)

                ' Any result other than 1 counts as a cancel. The data is still converted, with
                ' building type 1, but the caller gets M2CS_CANCEL.
                If ComboRetVal = 1 Then
                    ' If we got a selection from the list, translate the result
                    MeasureData.BldgType = LookupIntegerField("ID", "BuildingTypeCS", "Name='" & Replace(sRetVal, "'", "''") & "'", 1, Nothing)
                Else
                    ' Otherwise, default to first type
                    MeasureData.BldgType = 1
                    Measured2CalcSavings = M2CSReturn.M2CS_CANCEL
                End If
            Else
                MeasureData.BldgType = 1
            End If
            rs.Close()

        ElseIf MeasureType = MeasureType.TYPE_HVAC Then
            MeasureData.MeasType = MeasureType.TYPE_HVAC

            sSQL = "SELECT ct.EquipmentCode, hv.NumUnits, hv.RatedCap FROM CoolSystemType ct, HVACMeasure hm, HVACDetail hv"
            sSQL = sSQL & " WHERE hm.ID=" & iID & " AND hm.HVACDetail=hv.ID AND ct.ID=hv.UnitType"
            rs = WorkingDatabase.Execute(sSQL)
            If Not rs.EOF Then
                sEquipCode = CStr(rs.Fields("EquipmentCode").Value)
                MeasureData.LineItems(1).EquipCodeID(2) = LookupIntegerField("ID", "HVACDescriptionCS", "EquipmentCode='" & Replace(sEquipCode, "'", "''") & "'", -1, Nothing)
                ' Quantity is units times rated capacity, for example 4 units at 12.5 gives 50.
                ' CShort rounds half to even and throws above 32767.
                MeasureData.LineItems(1).Quantity(2) = CShort(rs.Fields("NumUnits").Value * rs.Fields("RatedCap").Value)

                ' Also store current eq code and quantity.
                MeasureData.LineItems(1).EquipCodeID(1) = MeasureData.LineItems(1).EquipCodeID(2)
                MeasureData.LineItems(1).Quantity(1) = MeasureData.LineItems(1).Quantity(2)
            End If
            rs.Close()

            ' If we couldn't get an valid value for the proposed unit type, then invalidate
            If MeasureData.LineItems(1).EquipCodeID(2) < 1 Then
                Measured2CalcSavings = M2CSReturn.M2CS_INVALID
            End If

            ' Now we need to translate the building type and city
            sSQL = "SELECT btc.ID, bd.City FROM HVACMeasure hm, BuildingDetail bd, BuildingTypeCS btc"
            sSQL = sSQL & " WHERE hm.ID=" & iID & " AND bd.ID=hm.BuildingDetail"
            ' The building type is mapped through OriginalBldgType. If no BuildingTypeCS row maps
            ' to it, nothing is returned and the result is M2CS_ERROR.
            sSQL = sSQL & " AND btc.OriginalBldgType=bd.BldgType"
            rs = WorkingDatabase.Execute(sSQL)
            If Not rs.EOF Then
                MeasureData.BldgType = CShort(rs.Fields("ID").Value)
                MeasureData.City = CShort(rs.Fields("City").Value)
            Else
                Measured2CalcSavings = M2CSReturn.M2CS_ERROR
            End If
            rs.Close()

        ElseIf MeasureType = MeasureType.TYPE_VSD Then
            MeasureData.MeasType = MeasureType.TYPE_VSD

            sSQL = "SELECT vm.NumMotors, md.HP FROM VSDMeasure vm, MotorDetails md"
            sSQL = sSQL & " WHERE vm.ID=" & iID & " AND vm.MotorDetail=md.ID"
            rs = WorkingDatabase.Execute(sSQL)
            If Not rs.EOF Then
                dHP = CDbl(rs.Fields("HP").Value)
                ' Horsepower is bucketed into the lower bound of its band. For example, 9.9 gives
                ' "5", 15 gives "10", 49 gives "20", and 50 or more gives "50".
                If dHP < 10 Then
                    sEquipCode = "5"
                ElseIf dHP < 20 Then
                    sEquipCode = "10"
                ElseIf dHP < 50 Then
                    sEquipCode = "20"
                Else
                    sEquipCode = "50"
                End If
                ' These codes are fixed digits, so no quote escaping is needed.
                MeasureData.LineItems(1).EquipCodeID(2) = LookupIntegerField("ID", "VSDDescriptionCS", "EquipmentCode='" & sEquipCode & "'", -1, Nothing)
                ' Quantity is total horsepower. For example, 3 motors at 7.5 HP gives 22.5, which
                ' CShort rounds to 22.
                MeasureData.LineItems(1).Quantity(2) = CShort(rs.Fields("NumMotors").Value * rs.Fields("HP").Value)

                ' Also store current eq code and quantity.
                MeasureData.LineItems(1).EquipCodeID(1) = MeasureData.LineItems(1).EquipCodeID(2)
                MeasureData.LineItems(1).Quantity(1) = MeasureData.LineItems(1).Quantity(2)
            End If
            rs.Close()

            ' If we couldn't get an valid value for the proposed equip code, then invalidate
            If MeasureData.LineItems(1).EquipCodeID(2) < 1 Then
                Measured2CalcSavings = M2CSReturn.M2CS_INVALID
            End If

            ' Now we need to translate the building type and city
            sSQL = "SELECT btc.ID, bd.City FROM VSDMeasure vm, BuildingDetail bd, BuildingTypeCS btc"
            sSQL = sSQL & " WHERE vm.ID=" & iID & " AND bd.ID=vm.BuildingDetail"
            sSQL = sSQL & " AND btc.OriginalBldgType=bd.BldgType"
            rs = WorkingDatabase.Execute(sSQL)
            If Not rs.EOF Then
                MeasureData.BldgType = CShort(rs.Fields("ID").Value)
                MeasureData.City = CShort(rs.Fields("City").Value)
            Else
                Measured2CalcSavings = M2CSReturn.M2CS_ERROR
            End If
            rs.Close()
        End If

        ' Now run through and retrieve hours and demand values based on current data
        For iLine = 1 To 20
            If MeasureData.LineItems(iLine).EquipCodeID(1) > 0 Or MeasureData.LineItems(iLine).EquipCodeID(2) > 0 Then
                Call LoadCSHours(MeasureData, iLine)
                Call LoadCSDemand(MeasureData, iLine)
            End If
        Next
    End Function
End Module
