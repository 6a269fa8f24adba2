Option Strict Off
Option Explicit On

Module EconoCycle
	
	''' <summary>
	''' One record of the EconoCycleDetail table; Size is stored in the RatedCap column and EffUnits
	''' in the effType column.
	''' </summary>
	Structure EconoCycleInfo
		Dim Size As Double
		Dim NumUnits As Short
		Dim EffUnits As Short
		Dim Efficiency As Double
		Dim SysType As Short
		Dim Modulating As Short
		Dim EconoType As Short
	End Structure
	
	
	''' <summary>
	''' Looks up the StandardEff value of the CoolSystemType row whose ID matches iEffType, and
	''' returns 0 when no such row exists.
	''' </summary>
	Public Function getMinimumEff(ByRef iEffType As Short) As Double
		Dim Rs As ADODB.Recordset
		Dim dOut As Double
		
		dOut = 0
		Rs = WorkingDatabase.Execute("SELECT StandardEff FROM CoolSystemType WHERE ID=" & CStr(iEffType))
		If Not Rs.EOF Then
			dOut = Rs.Fields("StandardEff").Value
		End If
		Rs.Close()
		getMinimumEff = dOut
	End Function
	
	''' <summary>
	''' Fills CurData from the EconoCycleDetail row with this ID. When no row exists, CurData is
	''' reset to a new structure, so every field reads as zero.
	''' </summary>
	Public Sub LoadEconoCycleDetail(ByRef iID As Short, ByRef CurData As EconoCycleInfo)
		Dim Rs As ADODB.Recordset
		Dim sSQL As String
		
		Rs = New ADODB.Recordset
		
		sSQL = "SELECT * FROM EconoCycleDetail WHERE ID=" & CStr(iID)
		
		Rs = WorkingDatabase.Execute(sSQL)
		
		If Rs.EOF Then
			CurData = New EconoCycleInfo
		Else
        CurData.Size = SafeCDbl(Rs.Fields("RatedCap"))
        CurData.NumUnits = SafeCInt(Rs.Fields("NumUnits"))
        CurData.Efficiency = SafeCDbl(Rs.Fields("Efficiency"))
        CurData.EffUnits = SafeCDbl(Rs.Fields("effType"))
        CurData.SysType = SafeCInt(Rs.Fields("SysType"))
        CurData.Modulating = SafeCInt(Rs.Fields("Modulating"))
        CurData.EconoType = SafeCInt(Rs.Fields("EconoType"))
		End If
		Rs.Close()
	End Sub
	
	''' <summary>
	''' Writes CurData back to the row with this ID. It uses a pessimistic lock on a dynamic cursor,
	''' so the one call either updates that row or inserts it.
	''' </summary>
	Public Sub SaveEconoCycleDetail(ByRef iID As Short, ByRef CurData As EconoCycleInfo, Optional ByRef iScreenNum As Short = 0)
		Dim hvac_Rs As ADODB.Recordset
		Dim sSQL As String
		
		hvac_Rs = New ADODB.Recordset
		
		sSQL = "SELECT * FROM EconoCycleDetail WHERE ID=" & CStr(iID)
		
		hvac_Rs.Open(sSQL, WorkingDatabase, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
		
		' With no matching row, a new record is added and given the requested ID before the seven
		' value columns are written.
		If hvac_Rs.EOF Then
			hvac_Rs.AddNew()
			hvac_Rs.Fields("ID").Value = iID
		End If
		
		hvac_Rs.Fields("RatedCap").Value = CurData.Size
		hvac_Rs.Fields("NumUnits").Value = CurData.NumUnits
		hvac_Rs.Fields("Efficiency").Value = CurData.Efficiency
		hvac_Rs.Fields("effType").Value = CurData.EffUnits
		hvac_Rs.Fields("SysType").Value = CurData.SysType
		hvac_Rs.Fields("Modulating").Value = CurData.Modulating
		hvac_Rs.Fields("EconoType").Value = CurData.EconoType
		Select Case iScreenNum
			Case 1
		End Select
		' Commits either the edit or the new record.
		hvac_Rs.Update()
		
		hvac_Rs.Close()
	End Sub
End Module
