' Loads and saves a prescribed measure of up to 20 line items, each held in the slot matching its
' stored LineItem number. LoadPMMeasure resets the structure and reads the detail rows joined to
' measure information, filtered by the default utility and the submittal stage. It then recomputes
' each incentive and replaces savings with building-type figures where a breakdown row exists.
' SavePMMeasure walks the same 20 slots and inserts, updates or deletes detail rows, so slot
' number and stored LineItem stay equal. ClearPrescribedMeasure resets one slot or all of them,
' and LoadPMMeasure calls it after Initialize has sized the array.
Option Strict Off
Option Explicit On

Imports Engage_API
Imports Engage_API_UserControls
Imports Engage_API_DataControls

Module PrescribedMeasuresFuncs
    ''' <summary>
    ''' Rows whose measure is not allowed for the default utility are dropped by the WHERE clause,
    ''' so their slots stay cleared with MeasureIndex 0, and saving the same structure back under
    ''' that ID would delete those rows.
    ''' </summary>
    Public Sub LoadPMMeasure(ByRef iID As Short, ByRef MeasureData As PrescribedMeasure)
        'returns all with their prescriptive amounts
        Dim strSQL As String
        Dim i As Short
        Dim liID As Short
        Dim rsTemp As ADODB.Recordset
        Dim iUtil As String

        With MeasureData
            ' Initialize allocates the array with bounds 0 to 20 (slot 0 unused), and the clear
            ' that follows gives each string field an empty string instead of Nothing.
            .Initialize()

            ClearPrescribedMeasure(MeasureData)

            ' The filter is appended directly to the WHERE clause, so each case starts with "
            ' AND"; any other utility gets no filter and sees every measure.
            Select Case iDefaultUtility
                Case Utility.PGE
                    iUtil = " AND AllowPGE=TRUE"
                Case Utility.BELRAVEL
                    iUtil = " AND AllowBELRAVEL=TRUE"
                Case Utility.SDGE
                    iUtil = " AND AllowSDGE=TRUE"
                Case Else
                    iUtil = ""
            End Select

            ' In the calculator state, or below the install submittal level, measures flagged
            ' IROnly are excluded too; e.g. PGE in calc state gives " AND AllowPGE=TRUE AND
            ' IROnly=FALSE".
            If (iAppState = ApplicationState.APP_CALC Or iSubmitLevel < SubmittalLevel.SUBMIT_INSTALL) Then
                iUtil = iUtil & " AND IROnly=FALSE"
            End If

            strSQL = "SELECT pmd.LineItem, pmd.MeasureTypeID, pmd.MeasureIndex, pmd.Quantity, pmd.TotalCost, pmd.BuildingType, pmi.MeasureID & ': ' & pmi.MeasureName AS Name, pmi.Incentive as UnitPrice, pmi.Unit AS UnitDesc, pmi.Units AS UnitsDesc, pmi.PeakDemandReduction, pmi.kWhSavings, pmi.ThermsSavings " &
                     "FROM PrescribedMeasureDetail pmd, PrescribedMeasureInformation pmi " &
                     "WHERE pmd.ID=" & iID & " AND pmd.MeasureIndex=pmi.ID" & iUtil & " " &
                     "ORDER BY pmd.LineItem"

            rsTemp = WorkingDatabase.Execute(strSQL)

            Do Until rsTemp.EOF
                ' The stored LineItem is used directly as the slot index, so it must lie between 1
                ' and 20.
                liID = rsTemp.Fields("LineItem").Value

                With .LineItems(liID)
                    .MeasureTypeID = SafeCInt(rsTemp.Fields("MeasureTypeID"))
                    .MeasureIndex = SafeCInt(rsTemp.Fields("MeasureIndex"))

                    .MeasureName = SafeCStr(rsTemp.Fields("Name"))

                    .UnitPrice = SafeCDbl(rsTemp.Fields("UnitPrice"))
                    .UnitDesc = SafeCStr(rsTemp.Fields("UnitDesc"))
                    .UnitsDesc = SafeCStr(rsTemp.Fields("UnitsDesc"))

                    .EnergySavings = SafeCDbl(rsTemp.Fields("kWhSavings"))
                    .DemandReduction = SafeCDbl(rsTemp.Fields("PeakDemandReduction"))
                    .ThermSavings = SafeCDbl(rsTemp.Fields("ThermsSavings"))

                    .Quantity = SafeCInt(rsTemp.Fields("Quantity"))

                    ' Incentive is recomputed from the current unit price rather than read back;
                    ' e.g. Quantity 4 at UnitPrice 25.5 gives 102.
                    .Incentive = .Quantity * .UnitPrice

                    .TotalCost = SafeCDbl(rsTemp.Fields("TotalCost"))

                    .BuildingType = SafeCStr(rsTemp.Fields("BuildingType"))

                End With

                rsTemp.MoveNext()
            Loop
            rsTemp.Close()

            'check for breakdowns
            For i = 1 To 20 Step 1
                ' The utility filter is reused with its Allow columns qualified as pmb columns,
                ' and quotes in BuildingType are doubled for the SQL literal; every slot is
                ' queried, empty ones included.
                strSQL = "SELECT pmb.* FROM PrescribedMeasureBuildings pmb, PrescribedMeasureInformation pmi WHERE pmb.MeasureID=pmi.MeasureID AND pmi.ID=" & CStr(.LineItems(i).MeasureIndex) & " AND BuildingType='" & Replace(.LineItems(i).BuildingType, "'", "''") & "'" & iUtil.Replace("Allow", "pmb.Allow")
                rsTemp = WorkingDatabase.Execute(strSQL)
                ' Only the first matching breakdown row is used; its savings overwrite the
                ' per-unit values read above, while price, quantity and incentive stay unchanged.
                If Not rsTemp.EOF Then
                    .LineItems(i).EnergySavings = SafeCDbl(rsTemp.Fields("kWhSavings"))
                    .LineItems(i).DemandReduction = SafeCDbl(rsTemp.Fields("PeakDemandReduction"))
                    .LineItems(i).ThermSavings = SafeCDbl(rsTemp.Fields("ThermsSavings"))
                End If
                rsTemp.Close()

            Next i
        End With

    End Sub

    Public Sub SavePMMeasure(ByRef iID As Short, ByRef MeasureData As PrescribedMeasure)
        Dim i As Short
        Dim rsTemp As New ADODB.Recordset
        Dim liID As Short

        'make sure it's the correct ID number
        liID = 1

        For i = 1 To 20
            ' A dynamic cursor with a pessimistic lock lets the row be deleted, added or edited in
            ' place and committed by Update.
            rsTemp.Open("SELECT * FROM PrescribedMeasureDetail WHERE ID=" & iID & " AND LineItem=" & i, WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)

            'remove if necessary
            If MeasureData.LineItems(i).MeasureIndex = 0 Then
                If Not rsTemp.EOF Then rsTemp.Delete()
            Else
                If rsTemp.EOF Then
                    ' A new row takes the slot number as its LineItem. With only slots 2 and 5
                    ' filled and no rows yet, they are stored as 2 and 5.
                    rsTemp.AddNew()

                    rsTemp.Fields("ID").Value = iID
                    rsTemp.Fields("LineItem").Value = i
                End If

                rsTemp.Fields("MeasureTypeID").Value = MeasureData.LineItems(i).MeasureTypeID
                rsTemp.Fields("MeasureIndex").Value = MeasureData.LineItems(i).MeasureIndex

                rsTemp.Fields("Name").Value = MeasureData.LineItems(i).MeasureName

                rsTemp.Fields("UnitPrice").Value = MeasureData.LineItems(i).UnitPrice
                rsTemp.Fields("UnitDesc").Value = MeasureData.LineItems(i).UnitDesc
                rsTemp.Fields("UnitsDesc").Value = MeasureData.LineItems(i).UnitsDesc

                rsTemp.Fields("PeakDemandReduction").Value = MeasureData.LineItems(i).DemandReduction
                rsTemp.Fields("kWhSavings").Value = MeasureData.LineItems(i).EnergySavings
                rsTemp.Fields("ThermsSavings").Value = MeasureData.LineItems(i).ThermSavings
                rsTemp.Fields("Quantity").Value = MeasureData.LineItems(i).Quantity
                rsTemp.Fields("Incentive").Value = MeasureData.LineItems(i).Incentive
                rsTemp.Fields("TotalCost").Value = MeasureData.LineItems(i).TotalCost
                rsTemp.Fields("BuildingType").Value = MeasureData.LineItems(i).BuildingType


                rsTemp.Update()

                liID = liID + 1
            End If
            rsTemp.Close()

        Next i


    End Sub

    ''' <summary>
    ''' With index above 0 only that slot is reset; the default -1, or 0, resets slots 1 to 20, and
    ''' because index is ByRef and reused as the loop counter, a variable passed for it is left at
    ''' 21 after a full clear.
    ''' </summary>
    Public Sub ClearPrescribedMeasure(ByRef Measure As PrescribedMeasure, Optional ByRef index As Short = -1)
        If index > 0 Then
            With Measure.LineItems(index)
                .MeasureTypeID = 0
                .MeasureIndex = 0
                .MeasureName = ""
                .MeasureDesc = ""
                .UnitPrice = 0
                .UnitDesc = ""
                .UnitsDesc = ""
                .EnergySavings = 0
                .DemandReduction = 0
                .ThermSavings = 0
                .Quantity = 0
                .Incentive = 0
                .TotalCost = 0
                .BuildingType = ""


            End With
        Else
            For index = 1 To 20 Step 1
                'do the lineitems as well
                With Measure.LineItems(index)
                    .MeasureTypeID = 0
                    .MeasureIndex = 0
                    .MeasureName = ""
                    .MeasureDesc = ""
                    .UnitPrice = 0
                    .UnitDesc = ""
                    .UnitsDesc = ""
                    .EnergySavings = 0
                    .DemandReduction = 0
                    .ThermSavings = 0
                    .Quantity = 0
                    .Incentive = 0
                    .TotalCost = 0
                    .BuildingType = ""

                End With
            Next index

        End If

    End Sub

    ''' <summary>
    ''' One line of a prescribed measure: identifiers, per-unit price and savings, and the quantity,
    ''' incentive and cost of the line.
    ''' </summary>
    Structure PrescribedMeasureItem
        Dim MeasureTypeID As Short
        Dim MeasureIndex As Integer
        Dim MeasureName As String
        Dim MeasureDesc As String
        Dim UnitDesc As String
        Dim UnitsDesc As String
        Dim UnitPrice As Double
        Dim EnergySavings As Double
        Dim DemandReduction As Double
        Dim ThermSavings As Double
        Dim Quantity As Integer
        Dim Incentive As Double
        Dim TotalCost As Double
        Dim BuildingType As String
        Public Sub Initialize()
        End Sub
    End Structure

    Structure PrescribedMeasure
        Dim MeasType As MeasureType
        ''' <summary>
        ''' VBFixedArray(20) and ReDim LineItems(20) both give bounds 0 to 20; this module only uses
        ''' 1 to 20.
        ''' </summary>
        <VBFixedArray(20)>
        Dim LineItems() As PrescribedMeasureItem 'each measure can have up to 20 lines for single entry
        Public Sub Initialize()
            ReDim LineItems(20)
        End Sub
    End Structure

    ''' <summary>
    ''' Holds the per-unit fields of a measure, without the quantity, incentive, cost or building
    ''' type of a line item.
    ''' </summary>
    Structure PrescribedMeasureInfo
        Dim ID As Integer
        Dim MeasureTypeID As Short
        Dim Name As String
        Dim Description As String
        Dim UnitDesc As String
        Dim UnitsDesc As String
        Dim UnitPrice As Double
        Dim EnergySavings As Double
        Dim DemandReduction As Double
        Dim ThermSavings As Double
    End Structure

End Module
