' Reads and writes pump-off controller measures in the working database and computes energy
' figures for one well's line item. LoadPOCMeasure fills a PumpOffControllerMeasure from a header
' table and a detail table keyed by measure ID. SavePOCMeasure writes it back, deleting every
' detail row first and renumbering the valid items from 1. The calculation functions chain
' together: GetVolumetricEfficiency feeds GetPercentageRuntime, which GetPostEnergyConsumption
' scales against the baseline from GetAveragePowerDemand and GetBaselineEnergyConsumption.
Imports CALRENEX.DatabaseFuncs

Module PumpOffControllerFuncs

Public Structure PumpOffControllerItem
    Dim ProdWellID As String
    Dim AvgDailyProd As Double
    Dim AnnualHours As Short
    Dim Diameter As Double
    Dim StrokeLength As Double
    Dim StrokesPerMinute As Double
    Dim MotorHP As Double

    Sub Initialize()
    End Sub
End Structure

Public Enum M2POCReturn
    M2POC_OK
    M2POC_CANCEL
    M2POC_INVALID
    M2POC_ERROR
End Enum

Public Structure PumpOffControllerMeasure
    Dim MeasType As GlobalVars.MeasureType
    Dim WellsPerField As Short
    <VBFixedArray(20)> Dim LineItems() As PumpOffControllerItem

    Sub Initialize()
        WellsPerField = 20
        ReDim LineItems(WellsPerField)
    End Sub
End Structure

Public Sub LoadPOCMeasure(ByRef iID As Short, ByRef MeasureData As PumpOffControllerMeasure)
    Dim sSQL As String

    Dim Rst As ADODB.Recordset

    Dim iMeasureType As Short
    Dim iLineItem As Short

    iMeasureType = LookupMeasureType(iID)

    'Initialize passed record
    MeasureData.Initialize()

    ' Resets WellsPerField to 1 right after Initialize set it to 20, so a missing header row
    ' leaves a single blank line item. MeasType is reset by neither call, so the caller's prior
    ' value then decides the type check below.
    ClearPumpOffControllerMeasure(MeasureData)

    'Get header info
    sSQL = "SELECT * FROM PumpOffControllerMeasure WHERE ID=" & iID

    Rst = WorkingDatabase.Execute(sSQL)

    If Not Rst.EOF Then
        MeasureData.WellsPerField = CShort(Utils.SafeCInt(Rst.Fields("WellsPerField")))
        MeasureData.MeasType = Utils.SafeCInt(Rst.Fields("MeasureTypeID"))
    End If
    Rst.Close()

    ' ReDim without Preserve discards the array ClearPumpOffControllerMeasure built and allocates
    ' indexes 0 to WellsPerField with default values.
    ReDim MeasureData.LineItems(MeasureData.WellsPerField)

    Dim TypeIsOK As Boolean

    TypeIsOK = (GlobalVars.MeasureType.TYPE_PUMP_OFF_CONTROL = MeasureData.MeasType Or _
                GlobalVars.MeasureType.TYPE_GENERAL = MeasureData.MeasType)
    'Get information from the detail table if, the measure type is correct
    If TypeIsOK Then
        sSQL = "SELECT * FROM PumpOffControllerDetail WHERE ID=" & iID & " ORDER BY LineItem"

        Rst = WorkingDatabase.Execute(sSQL)

        Do While Not Rst.EOF
            iLineItem = CShort(Rst.Fields("LineItem").Value)

            ' Detail rows whose LineItem exceeds the header's WellsPerField are silently skipped.
            If iLineItem <= MeasureData.WellsPerField Then
                MeasureData.LineItems(iLineItem).ProdWellID = Utils.SafeCStr(Rst.Fields("ProdWellID"))
                MeasureData.LineItems(iLineItem).AvgDailyProd = Utils.SafeCDbl(Rst.Fields("AvgDailyProd"))
                ' The HoursPerDay column is stored in AnnualHours. CShort rounds the Double and
                ' overflows above 32767.
                MeasureData.LineItems(iLineItem).AnnualHours = CShort(Utils.SafeCDbl(Rst.Fields("HoursPerDay")))
                MeasureData.LineItems(iLineItem).Diameter = Utils.SafeCDbl(Rst.Fields("Diameter"))
                MeasureData.LineItems(iLineItem).StrokeLength = Utils.SafeCDbl(Rst.Fields("StrokeLength"))
                MeasureData.LineItems(iLineItem).StrokesPerMinute = Utils.SafeCDbl(Rst.Fields("StrokesPerMinute"))
                MeasureData.LineItems(iLineItem).MotorHP = Utils.SafeCDbl(Rst.Fields("MotorHP"))
            End If
            Rst.MoveNext()
        Loop
        Rst.Close()
    Else
        'Type is incorrect, so delete all records in the detail table
        sSQL = "DELETE FROM PumpOffControllerDetail WHERE ID=" & iID
        WorkingDatabase.Execute(sSQL)
    End If
End Sub

Public Sub SavePOCMeasure(ByRef iID As Short, ByRef MeasureData As PumpOffControllerMeasure)
    Dim sSQL As String

    Dim Rst As New ADODB.Recordset

    Dim iLineItem As Short
    Dim iItemCount As Short

    'Update the header record
    sSQL = "SELECT * FROM PumpOffControllerMeasure WHERE ID=" & iID
    Rst.Open(sSQL, WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

    ' Creates the header row when none exists for this ID.
    If Rst.EOF Then
        Rst.AddNew()
        Rst.Fields("ID").Value = iID
    End If

    Rst.Fields("WellsPerField").Value = MeasureData.WellsPerField
    ' The type is always written as pump-off control, whatever MeasType holds.
    Rst.Fields("MeasureTypeID").Value = GlobalVars.MeasureType.TYPE_PUMP_OFF_CONTROL

    Rst.Update()
    Rst.Close()

    'Clean up all detail records
    sSQL = "DELETE FROM PumpOffControllerDetail WHERE ID=" & iID
    WorkingDatabase.Execute(sSQL)

    iItemCount = 1
    For iLineItem = 1 To MeasureData.WellsPerField
        sSQL = "SELECT * FROM PumpOffControllerDetail WHERE ID=" & iID & " AND LineItem=" & iLineItem
        Rst.Open(sSQL, WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        If isValidMeasure(MeasureData.LineItems(iLineItem)) = False Then
            'Blank any information that maybe there for this line item
            If Rst.EOF = False Then
                Rst.Delete()
            End If
        Else
            If Rst.EOF Then
                Rst.AddNew()
                Rst.Fields("ID").Value = iID
                ' LineItem takes the running count, not the loop index, which compacts the list.
                ' For example, if items 1 and 3 are valid and 2 is not, they are stored as 1 and
                ' 2.
                Rst.Fields("LineItem").Value = iItemCount
            End If

            Rst.Fields("ProdWellID").Value = MeasureData.LineItems(iLineItem).ProdWellID
            Rst.Fields("AvgDailyProd").Value = MeasureData.LineItems(iLineItem).AvgDailyProd
            Rst.Fields("HoursPerDay").Value = MeasureData.LineItems(iLineItem).AnnualHours
            Rst.Fields("Diameter").Value = MeasureData.LineItems(iLineItem).Diameter
            Rst.Fields("StrokeLength").Value = MeasureData.LineItems(iLineItem).StrokeLength
            Rst.Fields("StrokesPerMinute").Value = MeasureData.LineItems(iLineItem).StrokesPerMinute
            Rst.Fields("MotorHP").Value = MeasureData.LineItems(iLineItem).MotorHP

            Rst.Update()

            iItemCount += 1
        End If
        Rst.Close()
    Next iLineItem
End Sub

Public Sub ClearPumpOffControllerMeasure(ByRef Measure As PumpOffControllerMeasure)
    Dim iLineItem As Short

    Measure.WellsPerField = 1

    ReDim Measure.LineItems(Measure.WellsPerField)

    For iLineItem = 1 To Measure.WellsPerField
        With Measure.LineItems(iLineItem)
            .ProdWellID = ""
            .AvgDailyProd = 0
            .AnnualHours = 0
            .Diameter = 0
            .StrokeLength = 0
            .StrokesPerMinute = 0
            .MotorHP = 0
        End With
    Next iLineItem
End Sub

''' <summary>
''' True only when all six numeric fields are positive. ProdWellID is not checked.
''' </summary>
Public Function isValidMeasure(ByRef Measure As PumpOffControllerItem) As Boolean
    isValidMeasure = ((Measure.AvgDailyProd > 0) And _
                      (Measure.AnnualHours > 0) And _
                      (Measure.Diameter > 0) And _
                      (Measure.StrokeLength > 0) And _
                      (Measure.StrokesPerMinute > 0) And _
                      (Measure.MotorHP > 0))
End Function

Public Function GetAveragePowerDemand(ByRef MotorHP As Double) As Double
    ' 0.746 converts horsepower to kilowatts. For example, 100 hp gives 74.6 × 0.2 / 0.75 = 19.89.
    GetAveragePowerDemand = 0.746 * MotorHP * 0.2 / 0.75
End Function

Public Function GetBaselineEnergyConsumption(ByRef AveragePowerDemand As Double, ByRef AnnualHours As Double) As Double
    ' For example, 19.89 × 8760 hours gives about 174,266.
    GetBaselineEnergyConsumption = AveragePowerDemand * AnnualHours
End Function

Public Function GetPostEnergyConsumption(ByRef PercentageRuntime As Double, ByRef BaselineEnergyConsumption As Double) As Double
    Dim Percentage As Double

    ' A linear fit on runtime. For example, a runtime of 50 gives 20.76 + 45.35 = 66.11 percent of
    ' the baseline.
    Percentage = 20.76 + 0.907 * PercentageRuntime

    GetPostEnergyConsumption = (Percentage / 100) * BaselineEnergyConsumption
End Function

Public Function GetPostPowerDemand(BaselineDemand As Double, _
                                   BaselineUsage As Double, _
                                   ProposedUsage As Double) As Double
    ' The usage ratio plus 0.062 scales the baseline demand. For example, a ratio of 0.66 gives
    ' 0.722 × demand. A zero BaselineUsage yields Infinity or NaN.
    GetPostPowerDemand = (0.062 + ProposedUsage / BaselineUsage) * BaselineDemand
End Function


Public Function GetPercentageRuntime(ByRef VolumetricEfficiency As Double) As Double
    ' For example, an efficiency of 60 gives 8.336 + 57.36 = 65.696.
    GetPercentageRuntime = 8.336 + 0.956 * VolumetricEfficiency
End Function

Public Function GetVolumetricEfficiency(ByRef Item As PumpOffControllerItem) As Double
    Dim ReservoirRate As Double

    ' For example, Diameter 2, StrokeLength 48 and StrokesPerMinute 10 give 4/576 × 3.14 × 4 × 10
    ' × 0.17810 × 1440, which is about 223.7.
    ReservoirRate = ((Item.Diameter ^ 2) / 576) * 3.14 * (Item.StrokeLength / 12) * Item.StrokesPerMinute * 0.1780952380952381 * (60 * 24)
    ' With AvgDailyProd 100, that example gives about 44.7 percent. A zero dimension makes the
    ' rate zero and the result Infinity or NaN.
    GetVolumetricEfficiency = ((Item.AvgDailyProd) / ReservoirRate) * 100
End Function

End Module
