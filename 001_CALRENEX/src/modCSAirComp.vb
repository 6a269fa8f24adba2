''' <summary>
''' Reads and writes the compressor details of one measure and answers lookups against the working
''' database for them. LoadAirCompCSData and SaveAirCompCSData move an AirCompCSInfo to and from the
''' AirCompressorMeasure row with the same ID. The lookup functions query the CompType and
''' AnnOpHours tables by ID and read the compressor type's pressure table.
''' AirCompCSGetClosestPressureTo relies on AirCompCSType2Table to find that table when none is
''' passed. Every query goes through GlobalVars.WorkingDatabase, so it must be open before any of
''' these run.
''' </summary>
Module modCSAirComp
    ''' <summary>
    ''' Each field matches one column of AirCompressorMeasure, and LoadAirCompCSData and
    ''' SaveAirCompCSData copy them one to one.
    ''' </summary>
    Public Structure AirCompCSInfo
        Dim iNumUnits As Short
        Dim iCompType As Short
        Dim iCompControl As Short
        Dim fMotorHP As Single
        Dim fOpPressure As Single
        Dim iShifts As Short
    End Structure

    Public Structure AirCompCSRes
        Dim fFLBHP100 As Single
        Dim fFLCorrBHP As Single
        Dim fPLBHP100 As Single
        Dim fPLFlow As Single
        Dim fKW As Single
        Dim fAnnKWh As Single
    End Structure

    ''' <summary>
    ''' If CompType has no row for iCompType, both limits stay 0, so only a pressure of exactly 0
    ''' passes. With limits 80 and 125, a pressure of 100 returns True and 130 returns False,
    ''' because both limits are inclusive.
    ''' </summary>
    Public Function AirCompCSValidPressure( _
      ByRef fOpPressure As Single, _
      ByRef iCompType As Short _
      ) As Boolean
        Dim rsCompType As ADODB.Recordset
        Dim fMinPressure As Double, fMaxPressure As Double
        Dim sSQL As String

        ' Build SQL.
        sSQL = "SELECT MinPressure, MaxPressure FROM CompType WHERE ID =" & iCompType

        ' Open recordset.
        rsCompType = GlobalVars.WorkingDatabase.Execute(sSQL)

        If Not rsCompType.EOF Then
            ' Read data.
            fMinPressure = CDbl(rsCompType.Fields("MinPressure").Value)
            fMaxPressure = CDbl(rsCompType.Fields("MaxPressure").Value)
        End If
        rsCompType.Close()

        ' Return result.
        AirCompCSValidPressure = (fOpPressure >= fMinPressure And fOpPressure <= fMaxPressure)

    End Function

    ''' <summary>
    ''' Reads only the row with ID 1 and treats each column whose name RptCrit2ID turns into a
    ''' nonzero number as a pressure heading. Returns 0 if there is no such column.
    ''' </summary>
    Public Function AirCompCSGetClosestPressureTo( _
      ByRef fOpPressure As Single, _
      ByRef iCompType As Short, _
      Optional ByRef sUseTable As String = "" _
      ) As Short
        Dim rsLookup As ADODB.Recordset
        Dim i As Short, iThisPrs As Short
        Dim iClosestPrs As Short
        Dim sSQL As String, sTable As String

        ' Get the table.
        sTable = sUseTable
        ' An explicit table name takes precedence, and the CompType lookup is only a fallback.
        If sTable = "" Then sTable = modCSAirComp.AirCompCSType2Table(iCompType)

        ' Build SQL.
        sSQL = "SELECT * FROM " & sTable & " WHERE ID = 1"

        ' Open recordset.
        rsLookup = GlobalVars.WorkingDatabase.Execute(sSQL)

        ' For each pressure in the table...
        ' ? Always assumes pressures in table are in increasing order.
        For i = 0 To rsLookup.Fields.Count - 1
            iThisPrs = ReportFuncs.RptCrit2ID(rsLookup.Fields(i).Name)

            ' If this is a pressure...
            If iThisPrs <> 0 Then
                ' If first pressure or fOpPressure closer to ThisPrs then...
                If iClosestPrs = 0 _
                  Or System.Math.Abs(fOpPressure - iThisPrs) <= System.Math.Abs(fOpPressure - iClosestPrs) Then
                    ' Assume this pressure.
                    iClosestPrs = iThisPrs
                Else
                    ' If closest pressure was already found then bail.
                    Exit For
                End If
            End If
        Next

        rsLookup.Close()

        ' Return result.
        AirCompCSGetClosestPressureTo = iClosestPrs

    End Function

    ''' <summary>
    ''' The return type is not declared, so the result is an Object, and it stays Nothing when
    ''' CompType has no matching row.
    ''' </summary>
    Public Function bAirCompCSTypeUsesPressure( _
      ByRef iCompType As Short _
      )
        Dim rsCompType As ADODB.Recordset = New ADODB.Recordset
        Dim sSQL As String

        ' Build SQL.
        sSQL = "SELECT bCSUsesPressure FROM CompType WHERE ID =" & iCompType

        ' Open recordset.
        rsCompType = GlobalVars.WorkingDatabase.Execute(sSQL)

        If Not rsCompType.EOF Then
            ' Read data.
            bAirCompCSTypeUsesPressure = CBool(rsCompType.Fields("bCSUsesPressure").Value)
        End If
        rsCompType.Close()

    End Function

    ''' <summary>
    ''' Maps control codes 1 to 4 to column-name fragments. Any other code leaves sControl
    ''' unassigned, so the result is Nothing.
    ''' </summary>
    Public Function AirCompCSControl2FieldName( _
      ByRef iCompControl As Short _
      ) As String
        Dim sControl As String

        Select Case iCompControl
            Case 1
                sControl = "InValwO"
            Case 2
                sControl = "InValW"
            Case 3
                sControl = "Geo"
            Case 4
                sControl = "LdUn"
        End Select

        ' Return result.
        AirCompCSControl2FieldName = sControl

    End Function

    ''' <summary>
    ''' iShifts is used directly as the row ID in AnnOpHours. With no matching row the untyped
    ''' result stays Nothing, and callers must cope with that.
    ''' </summary>
    Public Function AirCompCSHoursPerYear( _
      ByRef iShifts As Short _
      )
        Dim rsLookup As ADODB.Recordset = New ADODB.Recordset
        Dim sSQL As String

        ' Build SQL.
        sSQL = "SELECT AnnOpHours FROM AnnOpHours WHERE ID =" & iShifts

        ' Open recordset.
        rsLookup = GlobalVars.WorkingDatabase.Execute(sSQL)

        If Not rsLookup.EOF Then
            ' Read data.
            AirCompCSHoursPerYear = Utils.SafeCDbl(rsLookup.Fields("AnnOpHours"))
        End If

        rsLookup.Close()

    End Function

    ''' <summary>
    ''' Prefixing "" turns the field value into a String. If there is no CompType row, the function
    ''' returns an unassigned String instead.
    ''' </summary>
    Public Function AirCompCSType2Table( _
      ByRef iCompType As Short _
      ) As String
        Dim rsLookup As ADODB.Recordset = New ADODB.Recordset

        ' Open recordset.
        rsLookup = GlobalVars.WorkingDatabase.Execute("SELECT sTable FROM CompType WHERE ID =" & iCompType)

        If Not rsLookup.EOF Then
            ' Read data.
            AirCompCSType2Table = "" & rsLookup.Fields("sTable").Value
        End If
        rsLookup.Close()

    End Function

    ''' <summary>
    ''' Fills the caller's structure in place through ByRef. If there is no row for iMeasID, CurData
    ''' keeps whatever values it already had.
    ''' </summary>
    Public Sub LoadAirCompCSData( _
      ByRef iMeasID As Short, _
      ByRef CurData As AirCompCSInfo _
      )
        Dim rsCurComp As ADODB.Recordset
        Dim sSQL As String

        ' Build SQL.
        sSQL = "SELECT * FROM AirCompressorMeasure WHERE ID =" & iMeasID

        ' Open recordset.
        rsCurComp = GlobalVars.WorkingDatabase.Execute(sSQL)

        ' If record found then...
        If Not rsCurComp.EOF Then
            ' Read data.
            CurData.iNumUnits = rsCurComp.Fields("NumUnits").Value
            CurData.iCompType = rsCurComp.Fields("CompType").Value
            CurData.iCompControl = rsCurComp.Fields("CompControl").Value
            CurData.fMotorHP = rsCurComp.Fields("MotorHP").Value
            CurData.fOpPressure = rsCurComp.Fields("OpPressure").Value
            ' NumShifts goes through Utils.SafeCLng, while the other columns are assigned directly
            ' and converted implicitly to the field types.
            CurData.iShifts = Utils.SafeCLng(rsCurComp.Fields("NumShifts"))
        End If
        rsCurComp.Close()

    End Sub

    ''' <summary>
    ''' Writes CurData into the row for iMeasID, adding the row first if it does not exist. A
    ''' dynamic cursor with optimistic locking is used so the recordset can be updated.
    ''' </summary>
    Public Sub SaveAirCompCSData(ByRef iMeasID As Short, ByRef CurData As AirCompCSInfo, Optional ByRef iScreenNum As Short = 0)

        Dim rsCurComp As New ADODB.Recordset
        rsCurComp.Open("SELECT * FROM AirCompressorMeasure WHERE ID =" & iMeasID, GlobalVars.WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        ' If no record exists then create one.
        If rsCurComp.EOF Then
            ' ID is set only on a new row, because an existing row already has it.
            rsCurComp.AddNew()
            rsCurComp.Fields("ID").Value = iMeasID
        End If

        ' Write data.
        rsCurComp.Fields("NumUnits").Value = CurData.iNumUnits
        rsCurComp.Fields("CompType").Value = CurData.iCompType
        rsCurComp.Fields("CompControl").Value = CurData.iCompControl
        rsCurComp.Fields("MotorHP").Value = CurData.fMotorHP
        rsCurComp.Fields("OpPressure").Value = CurData.fOpPressure
        rsCurComp.Fields("NumShifts").Value = CurData.iShifts
        ' Update commits both a changed row and a newly added one.
        rsCurComp.Update()
        rsCurComp.Close()

    End Sub

End Module
