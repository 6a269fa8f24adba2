Option Strict Off
Option Explicit On

Imports ADODB
''' <summary>
''' Picks the prescriptive measure for one line item. Index 0 of each array is the existing
''' equipment and index 1 the new. Loads and saves the line, plus the extra cost and control fields,
''' in PeakLightingDetail and PeakLightingDetailCustom.
''' </summary>
Public Class PeakLightingInfo
    Inherits CalcLightingInfo

    'notes the total cost of the lighting project from the application
    Public TotalCost As Double
    'notes if the lighting project also implemented occupancy sensors
    Public HasOccupancySensor As Boolean
    'notes if the lighting project also implemented other control strategies
    Public HasOtherControl As Boolean
    'notes the cost associated with other control options
    Public ControlCost As Double

    Public Sub New()
        MyBase.New()
        ' nothing to do, but a constructor is required
    End Sub

    'check for Prescription affecting an improperly designed project, and add prescriptive measures accordingly
    'Prescription applies when installing improperly energy efficient lighting projects
    Public Sub ConvertToNormal(ByRef StdLightingInfo As CalcLightingInfo, ByRef IILightingInfo As ItemizedMeasureInfo)

        Dim DelampMeasureID As String
        Dim MeasureID As String

        Dim StdLampT As String
        Dim StdBallT As String
        Dim tmplampLength As Integer
        Dim StdlampLength As Integer
        Dim MaxLampLength As Integer

        Dim tmpLampsPerFix, tmpNumFixtures As Integer
        Dim StdLampsPerFix, StdNumFixtures As Integer

        Dim tmpWattsPerLamp As Double
        Dim tmpWattsPerFix As Double

        Dim rs As Recordset
        Dim i As Integer
        Dim NumTubesRemoved As Integer

        'get lamp and ballast types, wattage, and fixture type
        StdLampT = LookupLampType(LampType(0))
        ' Both type strings come from LampType, not BallastType. The branch chosen below depends
        ' on the new (index 1) lamp's description.
        StdBallT = LookupLampType(LampType(1))

        'set all measure IDs to "" initially
        MeasureID = ""
        DelampMeasureID = ""
        ' An empty MeasureID at the end means no prescriptive measure, and the line is copied
        ' through unchanged.
        NumTubesRemoved = 0

        ' StartsWith catches every "CF/" variant. The T8 branch also uses StartsWith, so
        ' "F/T8/PREM" lands there, while T5 needs an exact match.
        If StdBallT.StartsWith("CF/") Then 'compact fluorescents

            'get second lamp watts (for newly installed lamps, after mandatory changeout)
            tmpWattsPerLamp = LookupWattsPerLamp(WattsPerLamp(1))

            If StdLampT.Equals("I") Then ' If incandescent replacement
                ' The bands are inclusive and end on whole watts. A fractional value between bands
                ' (e.g. 13.5) or anything under 5 W matches none and leaves no measure. Below 27
                ' W, incandescent and mercury vapor share L-B1 and L-B2.
                If tmpWattsPerLamp >= 5 And tmpWattsPerLamp <= 13 Then _
                    MeasureID = "L-B1"

                If tmpWattsPerLamp >= 14 And tmpWattsPerLamp <= 26 Then _
                    MeasureID = "L-B2"

                If tmpWattsPerLamp >= 27 And tmpWattsPerLamp <= 65 Then _
                    MeasureID = "L-B3"

                If tmpWattsPerLamp >= 66 And tmpWattsPerLamp <= 90 Then _
                    MeasureID = "L-B4"

                If tmpWattsPerLamp > 90 Then _
                    MeasureID = "L-B5"
            ElseIf StdLampT.Equals("MV") Then ' If vapor replacement
                If tmpWattsPerLamp >= 5 And tmpWattsPerLamp <= 13 Then _
                    MeasureID = "L-B1"

                If tmpWattsPerLamp >= 14 And tmpWattsPerLamp <= 26 Then _
                    MeasureID = "L-B2"

                If tmpWattsPerLamp >= 27 And tmpWattsPerLamp <= 65 Then _
                    MeasureID = "L-B6"

                If tmpWattsPerLamp >= 66 And tmpWattsPerLamp <= 90 Then _
                    MeasureID = "L-B7"

                If tmpWattsPerLamp > 90 Then _
                    MeasureID = "L-B8"
            End If

        ElseIf StdBallT.StartsWith("F/T8") Then 'T-8 fluorescent lamps

            tmpLampsPerFix = LookupLampsPerFix(LampsPerFix(1))
            ' Unlike the compact fluorescent branch, the wattage here is the existing lamp's
            ' (index 0), used for the 400 W HID test.
            tmpWattsPerLamp = LookupWattsPerLamp(WattsPerLamp(0))
            tmplampLength = LookupTubeLength(LampLength(1))

            ' L-G1 is set first, so the block below overwrites it for any T12 HO/VHO lamp. Here
            ' L-G1 survives only for an existing 400 W HPS, MH or MV lamp.
            If (StdBallT.Equals("F/T8/PREM") And tmpLampsPerFix = 6) And _
                (StdLampT.Equals("F/T12/HO") Or StdLampT.Equals("F/T12/HO/ES") Or _
                StdLampT.Equals("F/T12/VHO") Or StdLampT.Equals("F/T12/VHO/ES") Or _
                ((StdLampT.Equals("HPS") Or StdLampT.Equals("MH") Or StdLampT.Equals("MV")) And tmpWattsPerLamp = 400)) Then

                MeasureID = "L-G1"

            End If

            If StdBallT.Equals("F/T8/PREM") And (StdLampT.Equals("F/T12") Or _
                StdLampT.Equals("F/T12/ES") Or StdLampT.Equals("F/T12/HO") Or _
                StdLampT.Equals("F/T12/HO/ES") Or StdLampT.Equals("F/T12/VHO") Or _
                StdLampT.Equals("F/T12/VHO/ES")) Then

                MeasureID = "L-D3-T8"

            ElseIf StdBallT.Equals("F/T8") And (StdLampT.Equals("F/T12") Or _
                StdLampT.Equals("F/T12/ES") Or StdLampT.Equals("F/T12/HO") Or _
                StdLampT.Equals("F/T12/HO/ES") Or StdLampT.Equals("F/T12/VHO") Or _
                StdLampT.Equals("F/T12/VHO/ES")) Then
                'delamping involved, as well; may only choose to install a single lamp in a two lamp scenario, 
                ' rather than install two lamps

                If tmplampLength = 24 Then
                    MeasureID = "L-D1-T8"
                ElseIf tmplampLength = 36 Then
                    MeasureID = "L-D2-T8"
                ElseIf tmplampLength = 96 Then
                    MeasureID = "L-D4-T8"
                End If
            End If

        ElseIf StdBallT.Equals("F/T5") Or StdBallT.Equals("F/T5/HO") Then 'T-5 fluorescent lamps, with 5/8" diameter

            tmpLampsPerFix = LookupLampsPerFix(LampsPerFix(1))
            tmpWattsPerLamp = LookupWattsPerLamp(WattsPerLamp(0))
            tmplampLength = LookupTubeLength(LampLength(1))

            ' The HID test is >= 400 here but = 400 in the T8 branch. For T12 HO/VHO, L-G1 stands
            ' only if the new tube length is not 22, 34, 46 or 94, since the block below
            ' overwrites it.
            If (tmpLampsPerFix = 4 Or tmpLampsPerFix = 6) And _
                (StdLampT.Equals("F/T12/HO") Or StdLampT.Equals("F/T12/HO/ES") _
                Or StdLampT.Equals("F/T12/VHO") Or StdLampT.Equals("F/T12/VHO/ES") Or _
                ((StdLampT.Equals("HPS") Or StdLampT.Equals("MH") Or StdLampT.Equals("MV")) And tmpWattsPerLamp >= 400)) Then

                MeasureID = "L-G1"

            End If

            If StdLampT.Equals("F/T12") Or StdLampT.Equals("F/T12/ES") Or _
                StdLampT.Equals("F/T12/HO") Or StdLampT.Equals("F/T12/HO/ES") Or _
                StdLampT.Equals("F/T12/VHO") Or StdLampT.Equals("F/T12/VHO/ES") Then

                'delamping involved in this scenario

                If tmplampLength = 22 Then
                    MeasureID = "L-D1-T5"
                ElseIf tmplampLength = 34 Then
                    MeasureID = "L-D2-T5"
                ElseIf tmplampLength = 46 Then
                    MeasureID = "L-D3-T5"
                ElseIf tmplampLength = 94 Then
                    MeasureID = "L-D4-T5"
                End If

            End If


        ElseIf StdBallT.Equals("MH") Or StdBallT.Equals("HPS") Then
            tmpWattsPerLamp = LookupWattsPerLamp(WattsPerLamp(1))

            If StdLampT.Equals("I") Or StdLampT.Equals("H") Then 'incandescent replacement
                ' Wattages over 400 W, or 0 and below, give no measure.
                If tmpWattsPerLamp > 0 And tmpWattsPerLamp <= 35 Then _
                    MeasureID = "L-E01"

                If tmpWattsPerLamp >= 36 And tmpWattsPerLamp <= 70 Then _
                    MeasureID = "L-E02"

                If tmpWattsPerLamp >= 71 And tmpWattsPerLamp <= 100 Then _
                    MeasureID = "L-E03"

                If tmpWattsPerLamp >= 101 And tmpWattsPerLamp <= 175 Then _
                    MeasureID = "L-E04"

                If tmpWattsPerLamp >= 176 And tmpWattsPerLamp <= 250 Then _
                    MeasureID = "L-E05"

                If tmpWattsPerLamp >= 251 And tmpWattsPerLamp <= 400 Then _
                    MeasureID = "L-E06"

            ElseIf StdLampT.Equals("MV") Then 'vapor replacement
                If tmpWattsPerLamp > 0 And tmpWattsPerLamp <= 35 Then _
                    MeasureID = "L-E07"

                If tmpWattsPerLamp >= 36 And tmpWattsPerLamp <= 70 Then _
                    MeasureID = "L-E08"

                If tmpWattsPerLamp >= 71 And tmpWattsPerLamp <= 100 Then _
                    MeasureID = "L-E09"

                If tmpWattsPerLamp >= 101 And tmpWattsPerLamp <= 175 Then _
                    MeasureID = "L-E10"

                If tmpWattsPerLamp >= 176 And tmpWattsPerLamp <= 250 Then _
                    MeasureID = "L-E11"

                If tmpWattsPerLamp >= 251 And tmpWattsPerLamp <= 400 Then _
                    MeasureID = "L-E12"
            End If

        ElseIf StdBallT.Equals("MH/PS") Then 'no 400W 320V pulse staring ballasts available, replace with
            '400W 460V constant wattage autotransformers
            tmpWattsPerLamp = LookupWattsPerLamp(WattsPerLamp(1))
            tmpWattsPerFix = LookupWattsPerLamp(WattsPerLamp(0))

            ' Requires a new lamp of at least 400 W, an existing MH lamp, and an index-0 wattage
            ' of at most 350 W.
            If (tmpWattsPerLamp >= 400 And (StdLampT.Equals("MH") And tmpWattsPerFix <= 350)) Then
                MeasureID = "L-H1" 'or MV for switch
            End If

        End If

        'check for lamp changeout scenario (i.e. delamping), account for reduced number of lamps installed
        If MeasureID.StartsWith("L-D") Then
            If (StdBallT.Equals("F/T8") Or StdBallT.Equals("F/T8/PREM")) Or (StdBallT.Equals("F/T5") _
                    Or StdBallT.Equals("F/T5/HO")) Then

                'show that energy is saved by delamping, if a second lamp is installed

                StdlampLength = LookupTubeLength(LampLength(0))
                tmplampLength = LookupTubeLength(LampLength(1))
                StdLampsPerFix = LookupLampsPerFix(LampsPerFix(0))
                tmpLampsPerFix = LookupLampsPerFix(LampsPerFix(1))
                ' This counts lamp-feet, not fixtures: each lamp is rounded up to whole feet.
                ' Example: 10 fixtures × 4 lamps × 48 in gives ceil(4) × 10 × 4 = 160. The same
                ' fixtures with 2 lamps give 80.
                StdNumFixtures = CInt(Math.Ceiling(StdlampLength / 12) * NumFixtures(0) * StdLampsPerFix)
                tmpNumFixtures = CInt(Math.Ceiling(tmplampLength / 12) * NumFixtures(1) * tmpLampsPerFix)

                'get largest lamp size
                MaxLampLength = Math.Max(StdlampLength, tmplampLength)

                ' A delamp credit is only given when the installed lamp-feet drop.
                If tmpNumFixtures < StdNumFixtures Then

                    If (StdLampT.Equals("F/T12") Or StdLampT.Equals("F/T12/ES") Or _
                            StdLampT.Equals("F/T12/HO") Or StdLampT.Equals("F/T12/HO/ES") Or _
                            StdLampT.Equals("F/T12/VHO") Or _
                            StdLampT.Equals("F/T12/VHO/ES")) Then

                        'assume, in delamping situations, that looked up base data is for the 
                        'delamped situation (multiply by remaining number of lamps)

                        If MaxLampLength = 94 Or MaxLampLength = 96 Then
                            DelampMeasureID = "L-D8"
                            ' Removed tubes are the lamp-feet drop divided by feet per tube. They
                            ' are capped at half the original tube count.
                            NumTubesRemoved = Math.Floor((StdNumFixtures - tmpNumFixtures) / 8)
                            NumTubesRemoved = Math.Min(NumTubesRemoved, StdNumFixtures / 8 * 0.5)
                        ElseIf MaxLampLength = 46 Or MaxLampLength = 48 Then
                            DelampMeasureID = "L-D7"
                            ' Example: (160 - 80) / 4 = 20 tubes, and the cap is 160 / 4 × 0.5 =
                            ' 20. The cap can be fractional, and storing it in the Integer rounds
                            ' it half-to-even.
                            NumTubesRemoved = Math.Floor((StdNumFixtures - tmpNumFixtures) / 4)
                            NumTubesRemoved = Math.Min(NumTubesRemoved, StdNumFixtures / 4 * 0.5)
                        ElseIf MaxLampLength = 34 Or MaxLampLength = 36 Then
                            DelampMeasureID = "L-D6"
                            NumTubesRemoved = Math.Floor((StdNumFixtures - tmpNumFixtures) / 3)
                            NumTubesRemoved = Math.Min(NumTubesRemoved, StdNumFixtures / 3 * 0.5)
                        ElseIf MaxLampLength = 22 Or MaxLampLength = 24 Then
                            DelampMeasureID = "L-D5"
                            ' A max length other than 22/24, 34/36, 46/48 or 94/96 sets no delamp
                            ' measure, so no credit is added.
                            NumTubesRemoved = Math.Floor((StdNumFixtures - tmpNumFixtures) / 2)
                            NumTubesRemoved = Math.Min(NumTubesRemoved, StdNumFixtures / 2 * 0.5)
                        End If
                    End If
                End If

            End If
        End If

        If (MeasureID = "") Then

            'no improprieties have been found here- simply copy over the data from the
            'control system to the ItemizedMeasurePrescriptiveInfo object, so as to send
            'the detected data back to the lighting project application
            'NOTE saving of header to different recordset handled in upper layer

            StdLightingInfo.AreaDesc = Me.AreaDesc
            StdLightingInfo.ControlType = Me.ControlType
            StdLightingInfo.LightingType = Me.LightingType
            StdLightingInfo.SpaceType = Me.SpaceType
            StdLightingInfo.UsageGroup = Me.UsageGroup
            StdLightingInfo.MaybeItemized = Me.MaybeItemized

            For i = 0 To 1

                ' standard lighting information for new conditions
                StdLightingInfo.NumFixtures(i) = Me.NumFixtures(i)
                StdLightingInfo.OpHours(i) = Me.OpHours(i)
                StdLightingInfo.LampType(i) = Me.LampType(i)
                StdLightingInfo.LampLength(i) = Me.LampLength(i)
                StdLightingInfo.BallastType(i) = Me.BallastType(i)
                StdLightingInfo.LampsPerFix(i) = Me.LampsPerFix(i)
                StdLightingInfo.WattsPerLamp(i) = Me.WattsPerLamp(i)
                StdLightingInfo.WattsPerFix(i) = Me.WattsPerFix(i)
                StdLightingInfo.CustomLampType(i) = Me.CustomLampType(i)
                StdLightingInfo.CustomLampLength(i) = Me.CustomLampLength(i)
                StdLightingInfo.CustomBallastType(i) = Me.CustomBallastType(i)
                StdLightingInfo.CustomLampsPerFix(i) = Me.CustomLampsPerFix(i)
                StdLightingInfo.CustomWattsPerLamp(i) = Me.CustomWattsPerLamp(i)

            Next

            ' initialize to default values
            IILightingInfo.MeasType = MeasureType.TYPE_GENERAL
            IILightingInfo.MeasureIndex = 0
            IILightingInfo.MeasureName = ""
            IILightingInfo.MeasureDesc = ""
            IILightingInfo.UnitPrice = 0.0#
            IILightingInfo.UnitDesc = ""
            IILightingInfo.UnitsDesc = ""
            IILightingInfo.EnergySavings = 0.0#
            IILightingInfo.DemandReduction = 0.0#
            IILightingInfo.ThermSavings = 0.0#
            IILightingInfo.Quantity = 0
            IILightingInfo.Incentive = 0

            ' this is set all the time
            IILightingInfo.TotalCost = Me.TotalCost

        Else

            'recommendation for prescriptive measures- no longer normal calculations
            'copy to ItemizedLightingInfo object
            'simply set normal-use information to default "0" values
            StdLightingInfo.AreaDesc = ""
            StdLightingInfo.ControlType = 0
            StdLightingInfo.LightingType = 0
            StdLightingInfo.SpaceType = 0
            StdLightingInfo.UsageGroup = ""
            StdLightingInfo.MaybeItemized = False

            For i = 0 To 1

                ' standard lighting information for new conditions
                StdLightingInfo.NumFixtures(i) = 0
                StdLightingInfo.OpHours(i) = 0.0#
                StdLightingInfo.LampType(i) = 0
                StdLightingInfo.LampLength(i) = 0
                StdLightingInfo.BallastType(i) = 0
                StdLightingInfo.LampsPerFix(i) = 0
                StdLightingInfo.WattsPerLamp(i) = 0
                StdLightingInfo.WattsPerFix(i) = 0.0#

                ' if any custom data specified, put that in place of the new standard
                ' value
                StdLightingInfo.CustomLampType(i) = ""
                StdLightingInfo.CustomLampLength(i) = ""
                StdLightingInfo.CustomBallastType(i) = ""
                StdLightingInfo.CustomLampsPerFix(i) = ""
                StdLightingInfo.CustomWattsPerLamp(i) = ""

            Next

            'get information regarding measure
            rs = WorkingDatabase.Execute("SELECT * FROM PrescribedMeasureInformation WHERE MeasureID='" & MeasureID & "'")

            'export lookup info back to the linked lighting project application table row
            IILightingInfo.MeasType = Utils.SafeCInt(rs.Fields("MeasureTypeID"))
            IILightingInfo.MeasureIndex = Utils.SafeCInt(rs.Fields("ID"))
            IILightingInfo.MeasureName = CStr(rs.Fields("MeasureName").Value)
            IILightingInfo.MeasureDesc = CStr(rs.Fields("MeasureDescription").Value)
            IILightingInfo.UnitPrice = Utils.SafeCDbl(rs.Fields("Incentive"))
            IILightingInfo.UnitDesc = CStr(rs.Fields("Unit").Value)
            IILightingInfo.UnitsDesc = CStr(rs.Fields("Units").Value)
            IILightingInfo.EnergySavings = Utils.SafeCDbl(rs.Fields("kWhSavings"))
            IILightingInfo.DemandReduction = Utils.SafeCDbl(rs.Fields("PeakDemandReduction"))
            IILightingInfo.ThermSavings = Utils.SafeCDbl(rs.Fields("ThermsSavings"))

            ' Quantity is the new fixture count, so the incentive scales with installed fixtures.
            IILightingInfo.Quantity = Me.NumFixtures(1)

            'incentive based on number of fixtures installed (standard single measure configuration)
            IILightingInfo.Incentive = IILightingInfo.UnitPrice * IILightingInfo.Quantity

            ' assumes costs are based on number of fixtures for both light and controls
            IILightingInfo.TotalCost = Me.TotalCost

            'delamping handled differently- add extra scenarios in case of delamping (number of removed T-8 lamps * eligible incentive)

            rs.Close()

            If (DelampMeasureID <> "") Then

                'get information regarding measure, connect with current measure
                rs = WorkingDatabase.Execute("SELECT * FROM PrescribedMeasureInformation WHERE MeasureID='" & DelampMeasureID & "'")

                ' Appended only after the base name was read, so the suffix stays on the combined
                ' measure.
                IILightingInfo.MeasureName &= ", with delamping"
                IILightingInfo.UnitPrice += Utils.SafeCDbl(rs.Fields("Incentive")) * NumTubesRemoved / NumFixtures(1)
                IILightingInfo.EnergySavings += Utils.SafeCDbl(rs.Fields("kWhSavings")) * NumTubesRemoved / NumFixtures(1)
                IILightingInfo.DemandReduction += Utils.SafeCDbl(rs.Fields("PeakDemandReduction")) * NumTubesRemoved / NumFixtures(1)
                IILightingInfo.Incentive += Utils.SafeCDbl(rs.Fields("Incentive")) * NumTubesRemoved

                rs.Close()

            End If

        End If

    End Sub

    ''' <summary>
    ''' All four lookups read the Description column of PeakLightingTableDefs by ID. The numeric
    ''' ones parse that text with SafeCInt or SafeCDbl.
    ''' </summary>
    Private Function LookupLampType(ByVal ID As Integer) As String

        Dim ReturnString As String
        Dim DisplayField As String
        Dim DataTable As String
        Dim Criteria As String
        Dim Conjunction As String
        Dim Conn As ADODB.Connection

        DisplayField = "Description"
        DataTable = "PeakLightingTableDefs"
        Criteria = "ID=" & ID
        Conjunction = ""
        Conn = Nothing

        ReturnString = LookupStringField(DisplayField, DataTable, Criteria, Conjunction, Conn)
        LookupLampType = ReturnString

    End Function

    Private Function LookupTubeLength(ByVal ID As Integer) As Integer

        Dim ReturnString As String
        Dim DisplayField As String
        Dim DataTable As String
        Dim Criteria As String
        Dim Conjunction As String
        Dim Conn As ADODB.Connection

        DisplayField = "Description"
        DataTable = "PeakLightingTableDefs"
        Criteria = "ID=" & ID
        Conjunction = ""
        Conn = Nothing

        ReturnString = LookupStringField(DisplayField, DataTable, Criteria, Conjunction, Conn)
        LookupTubeLength = Utils.SafeCInt(ReturnString)

    End Function

    Private Function LookupLampsPerFix(ByVal ID As Integer) As Integer

        Dim ReturnString As String
        Dim DisplayField As String
        Dim DataTable As String
        Dim Criteria As String
        Dim Conjunction As String
        Dim Conn As ADODB.Connection

        DisplayField = "Description"
        DataTable = "PeakLightingTableDefs"
        Criteria = "ID=" & ID
        Conjunction = ""
        Conn = Nothing

        ReturnString = LookupStringField(DisplayField, DataTable, Criteria, Conjunction, Conn)
        LookupLampsPerFix = Utils.SafeCInt(ReturnString)

    End Function

    Private Function LookupWattsPerLamp(ByVal ID As Integer) As Double

        Dim ReturnString As String
        Dim DisplayField As String
        Dim DataTable As String
        Dim Criteria As String
        Dim Conjunction As String
        Dim Conn As ADODB.Connection

        DisplayField = "Description"
        DataTable = "PeakLightingTableDefs"
        Criteria = "ID=" & ID
        Conjunction = ""
        Conn = Nothing

        ReturnString = LookupStringField(DisplayField, DataTable, Criteria, Conjunction, Conn)
        LookupWattsPerLamp = Utils.SafeCDbl(ReturnString)

    End Function

    ' For the specific ID and LineItem, load the data from the database
    Public Sub LoadFromDB(ByVal ID As Integer, ByVal LineItem As Integer, ByRef Conn As ADODB.Connection)

        Dim rs As Recordset

        ' First the standard data
        rs = Conn.Execute("SELECT * FROM PeakLightingDetail WHERE ID=" & ID & " AND LineItem=" & LineItem)
        ' The standard row is read through the Conn passed in.
        LoadStdFromRS(rs)
        rs.Close()

        ' Then the custom data
        rs = Conn.Execute("SELECT * FROM PeakLightingDetailCustom WHERE ID=" & Utils.SafeCStr(ID) & " AND LineItem=" & Utils.SafeCStr(LineItem))

        LoadCustFromRS(rs)
        rs.Close()

    End Sub

    ' For the specific ID and LineItem, save the data to the database
    Public Sub SaveToDB(ByVal ID As Integer, ByVal LineItem As Integer, ByRef Conn As ADODB.Connection)

        Dim rs As New Recordset

        ' First save the standard part of the information
        rs.Open("SELECT * FROM PeakLightingDetail WHERE ID=" & ID & " AND LineItem=" & LineItem, Conn, _
            CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
        ' LightingType -1 marks the line as removed. Its rows are deleted if present, and nothing
        ' is written.
        If LightingType = -1 Then
            If Not rs.EOF Then
                rs.Delete(AffectEnum.adAffectCurrent)
            End If
        Else
            ' With no existing row, a new one is added and keyed by ID and LineItem before the
            ' data fields are filled.
            If rs.EOF Then
                rs.AddNew()
                rs.Fields("ID").Value = ID
                rs.Fields("LineItem").Value = LineItem
            End If
            SaveStdToRS(rs)
            rs.Update()
        End If
        rs.Close()

        ' Then save the custom part of the information
        rs.Open("SELECT * FROM PeakLightingDetailCustom WHERE ID=" & ID & " AND LineItem=" & LineItem, Conn, _
            CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
        If LightingType = -1 Then
            If Not rs.EOF Then
                rs.Delete(AffectEnum.adAffectCurrent)
            End If
        Else
            If rs.EOF Then
                rs.AddNew()
                rs.Fields("ID").Value = ID
                rs.Fields("LineItem").Value = LineItem
            End If
            SaveCustToRS(rs)
            rs.Update()
        End If
        rs.Close()

    End Sub

    ' Load the standard (non-custom) data
    Public Overloads Sub LoadStdFromRS(ByRef rs As Recordset)

        ' The base class loads its fields first. An empty recordset resets the four fields here to
        ' zero or False.
        MyBase.LoadStdFromRS(rs)
        If rs.EOF Then
            TotalCost = 0.0#
            HasOccupancySensor = False
            HasOtherControl = False
            ControlCost = 0.0#
        Else
            TotalCost = Utils.SafeCDbl(rs.Fields("TotalCost"))
            ' The flags are stored as numbers, and any value above 0 reads as True.
            HasOccupancySensor = IIf(rs.Fields("HasOccupancySensor").Value > 0, True, False)
            HasOtherControl = IIf(rs.Fields("HasOtherControl").Value > 0, True, False)
            ControlCost = Utils.SafeCDbl(rs.Fields("ControlCost"))
        End If

    End Sub

    ' Load the custom data
    Public Overloads Sub LoadCustFromRS(ByRef rs As Recordset)

        MyBase.LoadCustFromRS(rs)

    End Sub
    ' Save the standard (non-custom) data
    Protected Overloads Sub SaveStdToRS(ByRef rs As Recordset)

        MyBase.SaveStdToRS(rs)
        rs.Fields("TotalCost").Value = TotalCost
        ' Written as 1 or 0 to match the > 0 test used when loading.
        rs.Fields("HasOccupancySensor").Value = IIf(HasOccupancySensor, 1, 0)
        rs.Fields("HasOtherControl").Value = IIf(HasOtherControl, 1, 0)
        rs.Fields("ControlCost").Value = ControlCost

    End Sub
    ' Save the custom data
    Protected Overloads Sub SaveCustToRS(ByRef rs As Recordset)

        MyBase.SaveCustToRS(rs)

    End Sub
End Class
