' Models the steam trap line items of one measure and estimates their therm savings.
' SteamTrapMeasure holds an array of SteamTrapItem objects and loads or saves them as rows of the
' SteamTrapMeasure table, keyed by ID and LineItem. Saved items are numbered 1, 2, 3 in array
' order. Each item's savings chain runs from the orifice-based leakage formula, through the
' per-trap minimum and the trap count, to annual therms and the incentive amount. flash67 exposes
' a native steam property routine declared from steam67.dll.
Imports System.Math
Imports ADODB
Imports CALRENEX.GlobalVars
Imports CALRENEX.DatabaseFuncs

Module SteamTrapMeasureFuncs

    ' "Not entered" markers of the line-item fields (the forms test for -32768 and "").
    Public Const EMPTY_INT As Integer = -32768
    Public Const EMPTY_DBL As Double = -32768
    Public Const EMPTY_STR As String = ""

    ''' <summary>
    ''' One line item. Its numeric fields start at the -32768 marker, so an untouched item reads as
    ''' not entered. Its string fields start as Nothing.
    ''' </summary>
    <System.Serializable()> Public Class SteamTrapItem
        Public SteamTrapType As String
        Public Location As String
        Public NumOfTraps As Integer = EMPTY_INT
        Public TotalRetrofitCost As Double = EMPTY_DBL
        Public SteamPressure As Double = EMPTY_DBL
        Public SteamTemperature As Double = EMPTY_DBL
        Public MakeupWaterTemperature As Double = EMPTY_DBL
        Public BoilerEfficiency As Double = EMPTY_DBL
        Public SteamSysAnnOps As Integer = EMPTY_INT
        ''' <summary>
        ''' Defaults to 0 here, but ClearItem sets it to -1, so a new item and a cleared item differ
        ''' in this field.
        ''' </summary>
        Public SteamPropertyEntryMethod As Short
        Public SteamEnthalpy As Double = EMPTY_DBL
        Public MakeupWaterEnthalpy As Double = EMPTY_DBL
        Public Manufacturer As String
        Public Model As String
        Public LineSize As Double = EMPTY_DBL
        Public OrificeSize As Double = EMPTY_DBL
        Public LeakageRate As Double = EMPTY_DBL
        ''' <summary>
        ''' Zero selects the no-recovery formula in AnnualThermsSavings; any other value selects the
        ''' recovered formula.
        ''' </summary>
        Public CondensateRecovered As Short
        Public SurveySource As String
        Public SurveyDate As String

        ''' <summary>
        ''' Every argument except action is ByRef, so the routine returns its results by writing
        ''' into the caller's variables; flash67 depends on this.
        ''' </summary>
        Private Declare Function steam67 Lib "steam67.dll" (ByRef temperature As Double, ByRef pressure As Double, ByRef quality As Double, ByRef weight As Double, ByRef enthalpy As Double, ByRef entropy As Double, ByRef saturation_temperature As Double, ByRef saturation_pressure As Double, ByRef degrees_superheat As Double, ByRef degrees_subcooling As Double, ByRef viscosity As Double, ByRef critical_velocity As Double, ByVal action As Long) As Long

        ''' <summary>
        ''' Resets every field to its not-entered value. SteamTrapMeasure.LoadFromDatabase calls it
        ''' for slots beyond the stored rows, so data left from an earlier load does not remain.
        ''' </summary>
        Public Sub ClearItem()
            SteamTrapType = EMPTY_STR
            Location = EMPTY_STR
            NumOfTraps = EMPTY_INT
            TotalRetrofitCost = EMPTY_DBL
            SteamPressure = EMPTY_DBL
            SteamTemperature = EMPTY_DBL
            MakeupWaterTemperature = EMPTY_DBL
            BoilerEfficiency = EMPTY_DBL
            SteamSysAnnOps = EMPTY_INT
            SteamPropertyEntryMethod = -1
            SteamEnthalpy = EMPTY_DBL
            MakeupWaterEnthalpy = EMPTY_DBL
            Manufacturer = EMPTY_STR
            Model = EMPTY_STR
            LineSize = EMPTY_DBL
            OrificeSize = EMPTY_DBL
            LeakageRate = EMPTY_DBL
            CondensateRecovered = 0
            SurveySource = EMPTY_STR
            SurveyDate = EMPTY_STR
        End Sub
        ''' <summary>
        ''' Reads the single row for this ID and line item. When no row matches, the fields keep
        ''' whatever values they already held; they are not cleared.
        ''' </summary>
        Public Sub LoadFromDatabase(ByRef iID As Short, ByVal LineItem As Integer)
            Dim sSQL As String
            Dim RS As Recordset
            sSQL = "SELECT * FROM SteamTrapMeasure WHERE ID=" & iID & " And LineItem=" & LineItem
            RS = WorkingDatabase.Execute(sSQL)

            If Not RS.EOF Then
                SteamTrapType = SafeCStr(RS.Fields("SteamTrapType"))

                Location = SafeCStr(RS.Fields("Location"))
                NumOfTraps = SafeCInt(RS.Fields("NumOfTraps"))
                TotalRetrofitCost = SafeCDbl(RS.Fields("TotalRetrofitCost"))
                SteamPressure = SafeCDbl(RS.Fields("SteamPressure"))
                SteamTemperature = SafeCDbl(RS.Fields("SteamTemperature"))
                MakeupWaterTemperature = SafeCDbl(RS.Fields("MakeupWaterTemperature"))
                BoilerEfficiency = SafeCDbl(RS.Fields("BoilerEfficiency"))
                SteamSysAnnOps = SafeCInt(RS.Fields("SteamSysAnnOps"))
                SteamPropertyEntryMethod = SafeCInt(RS.Fields("SteamPropertyEntryMethod"))
                SteamEnthalpy = SafeCDbl(RS.Fields("SteamEnthalpy"))
                MakeupWaterEnthalpy = SafeCDbl(RS.Fields("MakeupWaterEnthalpy"))
                Manufacturer = SafeCStr(RS.Fields("Manufacturer"))
                Model = SafeCStr(RS.Fields("Model"))
                LineSize = SafeCDbl(RS.Fields("LineSize"))
                OrificeSize = SafeCDbl(RS.Fields("OrificeSize"))
                LeakageRate = SafeCDbl(RS.Fields("LeakageRate"))
                CondensateRecovered = SafeCInt(RS.Fields("CondensateRecovered"))
                SurveySource = SafeCStr(RS.Fields("SurveySource"))
                SurveyDate = SafeCStr(RS.Fields("SurveyDate"))
            End If

            RS.Close()
        End Sub
        Public Sub SaveToDatabase(ByRef iID As Short, ByVal LineItem As Integer)
            Dim sSQL As String
            Dim Recordset As ADODB.Recordset = New ADODB.RecordsetClass

            sSQL = "SELECT * FROM SteamTrapMeasure WHERE ID=" & iID & " AND LineItem=" & LineItem
            ' A dynamic cursor with pessimistic locking lets the same recordset either add a new
            ' row or edit the existing one in place before Update.
            Recordset.Open(sSQL, WorkingDatabase, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)

            ' No matching row means a new line item. The key columns are set only here, since an
            ' existing row already carries them.
            If Recordset.EOF Then
                Recordset.AddNew()
                Recordset.Fields("ID").Value = iID
                Recordset.Fields("LineItem").Value = LineItem
            End If

            Recordset.Fields("SteamTrapType").Value = SteamTrapType

            Recordset.Fields("Location").Value = Location
            ' Not-entered markers such as -32768 are stored as ordinary values; nothing here
            ' converts them to nulls.
            Recordset.Fields("NumOfTraps").Value = NumOfTraps
            Recordset.Fields("TotalRetrofitCost").Value = TotalRetrofitCost
            Recordset.Fields("SteamPressure").Value = SteamPressure
            Recordset.Fields("SteamTemperature").Value = SteamTemperature
            Recordset.Fields("MakeupWaterTemperature").Value = MakeupWaterTemperature
            Recordset.Fields("BoilerEfficiency").Value = BoilerEfficiency
            Recordset.Fields("SteamSysAnnOps").Value = SteamSysAnnOps
            Recordset.Fields("SteamPropertyEntryMethod").Value = SteamPropertyEntryMethod
            Recordset.Fields("SteamEnthalpy").Value = SteamEnthalpy
            Recordset.Fields("MakeupWaterEnthalpy").Value = MakeupWaterEnthalpy
            Recordset.Fields("Manufacturer").Value = Manufacturer
            Recordset.Fields("Model").Value = Model
            Recordset.Fields("LineSize").Value = LineSize
            Recordset.Fields("OrificeSize").Value = OrificeSize
            Recordset.Fields("LeakageRate").Value = LeakageRate
            Recordset.Fields("CondensateRecovered").Value = CondensateRecovered
            Recordset.Fields("SurveySource").Value = SurveySource
            Recordset.Fields("SurveyDate").Value = SurveyDate
            ' Update commits either the new row or the edits to the existing row.
            Recordset.Update()
            Recordset.Close()
        End Sub
        ''' <summary>
        ''' Takes the smaller of the entered leakage rate and the orifice-based estimate. If
        ''' LeakageRate still holds the -32768 marker, that marker is the minimum. The rate is then
        ''' negative, and AnnualThermsSavings returns 0 for a positive trap count.
        ''' </summary>
        Public Function LeakageRatePerTrap() As Double
            LeakageRatePerTrap = Math.Min(LeakageRate, LeakageRateBasedManufOrificeSize())
        End Function
        ''' <summary>
        ''' Scales the per-trap rate by the trap count; for example, 206.1 per trap with 4 traps
        ''' gives 824.4.
        ''' </summary>
        Public Function TotalLeakageRate() As Double
            TotalLeakageRate = LeakageRatePerTrap() * NumOfTraps
        End Function
        ''' <summary>
        ''' Multiplies total leakage by annual operating hours and by the steam-minus-makeup
        ''' enthalpy difference, then divides by boiler efficiency × 100000. Example: total 200,
        ''' 8000 hours, enthalpy difference 1000, efficiency 0.8. With condensate recovered, 200 ×
        ''' 8000 × 1000 / 80000 = 20000. Without recovery, that figure is multiplied by (1 − 0.8),
        ''' giving 4000. The result is rounded to one decimal.
        ''' </summary>
        Public Function AnnualThermsSavings() As Double
            Dim dblTotalLeakageRate As Double, dblAnnualThermsSavings As Double

            dblTotalLeakageRate = TotalLeakageRate()

            ' A zero or negative total, including one produced by the -32768 markers, yields zero
            ' savings instead of a negative figure.
            If dblTotalLeakageRate = 0 Or dblTotalLeakageRate < 0 Then
                dblAnnualThermsSavings = 0
            Else
                If CondensateRecovered = 0 Then
                    dblAnnualThermsSavings = (1 - BoilerEfficiency) * dblTotalLeakageRate * SteamSysAnnOps * (SteamEnthalpy - MakeupWaterEnthalpy) / (BoilerEfficiency * 100000)
                Else
                    dblAnnualThermsSavings = dblTotalLeakageRate * SteamSysAnnOps * (SteamEnthalpy - MakeupWaterEnthalpy) / (BoilerEfficiency * 100000)
                End If
            End If

            AnnualThermsSavings = Math.Round(dblAnnualThermsSavings, 1)
        End Function
        ''' <summary>
        ''' Returns the same value as AnnualThermsSavings; EnergyIncentiveAmount calls it through
        ''' this name.
        ''' </summary>
        Public Function ThermsSavings() As Double
            ThermsSavings = AnnualThermsSavings()
        End Function
        ''' <summary>
        ''' Multiplies the rate that getMeasureIncentiveRate returns for the measure ID by the
        ''' rounded therm savings.
        ''' </summary>
        Public Function EnergyIncentiveAmount(ByRef iMeasID As Short) As Double
            Dim dblIncentiveRate As Double

            dblIncentiveRate = getMeasureIncentiveRate(iMeasID)
            EnergyIncentiveAmount = dblIncentiveRate * ThermsSavings()
        End Function
        ''' <summary>
        ''' The estimate is proportional to the squared orifice size and to steam pressure, and
        ''' inversely proportional to the square root of 460 plus the steam temperature.
        ''' SteamPressure has no empty-value guard, so a -32768 marker makes the estimate negative.
        ''' </summary>
        Public Function LeakageRateBasedManufOrificeSize() As Double
            Dim dblTemperature As Double

            ' An unentered temperature is treated as 0, so the divisor becomes the square root of
            ' 460. Adding -32768 would make the sum negative, and Math.Sqrt would return NaN.
            If SteamTemperature = EMPTY_DBL Then
                dblTemperature = 0
            Else
                dblTemperature = SteamTemperature
            End If

            ' The full orifice size is squared. Example: orifice 0.25, pressure 100,
            ' temperature 338 gives about 206.1.
            LeakageRateBasedManufOrificeSize = 2.51328 * (OrificeSize ^ 2) / 4 * SteamPressure * 0.4118 * 3600 / Math.Sqrt(460 + dblTemperature)
        End Function

        ''' <summary>
        ''' Runs the native routine with action 2, passing temperature, pressure, quality, enthalpy
        ''' and entropy in. It returns a 13-element array: indices 0 to 11 hold the twelve values in
        ''' declaration order as they stand after the call, and index 12 stays 0.
        ''' </summary>
        Public Function flash67(ByVal temperature As Double, ByVal pressure As Double, ByVal quality As Double, ByVal enthalpy As Double, ByVal entropy As Double) As Double()
            Dim x(0 To 12) As Double
            Dim weight As Double
            Dim saturation_temperature As Double
            Dim saturation_pressure As Double
            Dim degrees_superheat As Double
            Dim degrees_subcooling As Double
            Dim viscosity As Double
            Dim critical_velocity As Double
            Dim action As Long

            Dim nStatus As Long
            action = 2

            ' Any exception is swallowed, so a failed call still returns an array, built from
            ' whatever the variables hold at that point.
            Try
                nStatus = steam67(temperature, pressure, quality, weight, enthalpy, entropy, saturation_temperature, saturation_pressure, degrees_superheat, degrees_subcooling, viscosity, critical_velocity, action)


            Catch ex As Exception

            End Try

            x(0) = temperature
            x(1) = pressure
            x(2) = quality
            x(3) = weight
            x(4) = enthalpy
            x(5) = entropy
            x(6) = saturation_temperature
            x(7) = saturation_pressure
            x(8) = degrees_superheat
            x(9) = degrees_subcooling
            x(10) = viscosity
            x(11) = critical_velocity

            flash67 = x

        End Function

    End Class

    ''' <summary>
    ''' Holds the line items of one measure in a zero-based array; the default count is 20.
    ''' </summary>
    <System.Serializable()> Public Class SteamTrapMeasure
        Private m_NumSteamTrapTypes As Integer = 20
        Public Event NumSteamTrapChanged As EventHandler

        Private m_SteamTrapItem() As SteamTrapItem
        Public Event SteamTrapItemChanged As EventHandler

        Sub New()
            ' ReDim takes an upper bound, so the array has m_NumSteamTrapTypes + 1 slots. The loop
            ' creates items only for indices 0 to m_NumSteamTrapTypes − 1.
            ReDim m_SteamTrapItem(m_NumSteamTrapTypes)

            Dim iProgramCount As Short = 0
            Do While iProgramCount < m_NumSteamTrapTypes
                If m_SteamTrapItem(iProgramCount) Is Nothing Then
                    m_SteamTrapItem(iProgramCount) = New SteamTrapItem
                End If
                iProgramCount = iProgramCount + 1
            Loop
        End Sub

        Public Property NumSteamTrapTypes() As Integer
            Get
                NumSteamTrapTypes = m_NumSteamTrapTypes
            End Get
            Set(ByVal NewVal As Integer)
                ' The count is clamped to at least 1. ReDim Preserve keeps existing items, and
                ' shrinking drops those above the new upper bound. New items are created only in
                ' empty slots below the count, and then NumSteamTrapChanged is raised.
                m_NumSteamTrapTypes = NewVal

                If m_NumSteamTrapTypes < 1 Then m_NumSteamTrapTypes = 1

                ReDim Preserve m_SteamTrapItem(m_NumSteamTrapTypes)

                Dim iProgramCount As Integer = 0
                While iProgramCount < m_NumSteamTrapTypes
                    If m_SteamTrapItem(iProgramCount) Is Nothing Then
                        m_SteamTrapItem(iProgramCount) = New SteamTrapItem
                    End If
                    iProgramCount = iProgramCount + 1
                End While

                RaiseEvent NumSteamTrapChanged(Me, New System.EventArgs)
            End Set
        End Property
        ''' <summary>
        ''' Default indexer. Assigning a slot raises SteamTrapItemChanged, but changing fields of
        ''' the returned item raises nothing.
        ''' </summary>
        Default Public Property SteamTrapItem(ByVal Idx As Integer) As SteamTrapItem
            Get
                SteamTrapItem = m_SteamTrapItem(Idx)
            End Get
            Set(ByVal NewVal As SteamTrapItem)
                m_SteamTrapItem(Idx) = NewVal
                RaiseEvent SteamTrapItemChanged(Me, New System.EventArgs)
            End Set
        End Property
        ''' <summary>
        ''' Gives read-only access to the same slots and raises no event.
        ''' </summary>
        Public ReadOnly Property Item(ByVal Idx As Integer) As SteamTrapItem
            Get
                Item = m_SteamTrapItem(Idx)
            End Get
        End Property


        ''' <summary>
        ''' Assumes the stored line items are numbered 1 to n without gaps, which SaveToDatabase
        ''' maintains. Example: with 3 stored rows, slots 0 to 2 load line items 1 to 3, and slots 3
        ''' to 19 are cleared. Rows beyond the slot count are not loaded.
        ''' </summary>
        Public Sub LoadFromDatabase(ByRef iID As Short)
            Dim sSQL As String
            Dim i As Integer
            Dim RS As Recordset

            Dim iRecCount As Integer
            sSQL = "SELECT * FROM SteamTrapMeasure WHERE ID=" & iID & " AND LineItem > 0"
            RS = WorkingDatabase.Execute(sSQL)

            ' The recordset serves only to get a row count from CountRecords. It is closed before
            ' any item is loaded.
            If Not RS.EOF Then iRecCount = CountRecords(RS)
            RS.Close()

            For i = 0 To m_NumSteamTrapTypes - 1
                If i < iRecCount Then
                    SteamTrapItem(i).LoadFromDatabase(iID, i + 1)
                Else
                    SteamTrapItem(i).ClearItem()
                End If
            Next i

        End Sub
        ''' <summary>
        ''' Saves only slots that have a trap type, renumbering them consecutively from 1. It then
        ''' deletes stored rows from the next free number upward, removing rows left from an
        ''' earlier, longer list. Example: if slots 0 and 2 have a type and slot 1 is empty, they
        ''' save as line items 1 and 2, and rows with LineItem 3 or more are deleted.
        ''' </summary>
        Public Sub SaveToDatabase(ByRef iID As Short)
            Dim i As Integer
            Dim sSQL As String
            Dim Recordset As ADODB.Recordset
            Dim iLineItem As Integer = 1

            For i = 0 To m_NumSteamTrapTypes - 1
                ' An item whose type is Nothing also counts as empty, because VB string comparison
                ' treats Nothing as equal to an empty string.
                If SteamTrapItem(i).SteamTrapType <> EMPTY_STR Then
                    Me.SteamTrapItem(i).SaveToDatabase(iID, iLineItem)
                    iLineItem = iLineItem + 1
                End If
            Next i

            sSQL = "DELETE * FROM SteamTrapMeasure WHERE ID = " & iID & " AND LineItem >= " & iLineItem
            Recordset = WorkingDatabase.Execute(sSQL)
        End Sub
    End Class
End Module
