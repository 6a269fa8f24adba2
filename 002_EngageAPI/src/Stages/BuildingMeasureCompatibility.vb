' Builds a table of which supported measures fit each building type, vintage and HVAC system
' combination, and writes it to CSV files along with the code and name lists it walked. The stage
' holds three DataItemList objects (building type, vintage, HVAC system) plus a measure list.
' DataDump calls LoadDataSource, then drives the lists by setting SelectedItem on each in turn.
' For every combination it re-runs the rule list "Msr_ProtoSelectionPostInput" before reading back
' the measure list and the DataItemInt entries in m_SupportedMeasures. Results build up in nested
' SortedList objects and are written out only after every combination has been visited.
Option Explicit On 

Imports EngageAPI.Base
Imports EngageAPI.Data

Imports System.ComponentModel
Imports System.IO

Namespace Stages

	Public Class BuildingMeasureCompatibility
		Inherits BuildingStage

		''' <summary>
		''' ID_HVC_HEChillersVSD is defined as ID_HVC_HEChillers, so both names carry 516 and an
		''' enum value of 516 cannot tell them apart; converting it back to a name yields just one
		''' of the two.
		''' </summary>
		Enum SupportedMeasures
            ID_GDL_LSHGCWindows = 505
            ID_HVC_HEChillers = 516
            ID_HVC_HEChillersVSD = ID_HVC_HEChillers
            ID_HVS_HEAirAC = 518
            ID_HVS_HEAirHP = 520
            ID_HVM_AirSideEcon = 521
            ID_HVM_VSDTowerFans = 525
            ID_HVM_VAVRetrofit = 527
        End Enum

#Region "Class Data Members - auto generated code - edit with caution..."

        Private WithEvents m_ListBuildingType As DataItemList
        Private WithEvents m_ListVintage As DataItemList
        Private WithEvents m_ListMeasureList As DataItemList
        Private WithEvents m_ListHVACSystem As DataItemList

        Private WithEvents m_MSR_LSHGCWindows As DataItemInt
        Private WithEvents m_MSR_HEChillers As DataItemInt
        Private WithEvents m_MSR_HEAirAC As DataItemInt
        Private WithEvents m_MSR_HEAirHP As DataItemInt
        Private WithEvents m_MSR_AirSideEcon As DataItemInt
        Private WithEvents m_MSR_VSDTowerFans As DataItemInt
        Private WithEvents m_MSR_VAVRetrofit As DataItemInt

#End Region

		''' <summary>
		''' Holds the DataItemInt entries DataDump checks for each combination; an entry whose Value
		''' is 0 marks the current combination as compatible and is grouped by its Instance. The
		''' constructor creates it empty.
		''' </summary>
		Dim m_SupportedMeasures As Collections.ArrayList
#Region " Engage Collections Provided to Wizpage "

        Public ReadOnly Property ListBuildingType() As DataItemList
            Get
                Return m_ListBuildingType
            End Get
        End Property
        Public ReadOnly Property ListVintage() As DataItemList
            Get
                Return m_ListVintage
            End Get
        End Property
		Public ReadOnly Property ListHVACSystem() As DataItemList
			Get
				Return m_ListHVACSystem
			End Get
		End Property

#End Region

        ''' <summary>
        ''' Turns all three lists on whenever change processing is active; the sender is ignored and
        ''' m_ListMeasureList is not touched.
        ''' </summary>
        Public Overrides Sub RefreshEnabledStatus(ByRef sender As DataItem)
            If Not IsChangeProcessingSuspended Then
                m_ListBuildingType.Enabled = True
                m_ListVintage.Enabled = True
                m_ListHVACSystem.Enabled = True
            End If

        End Sub

        Public Overrides Sub Validate()
            MyBase.Validate()

        End Sub
        ''' <summary>
        ''' Only the building type list is loaded here. The enabled state is refreshed after
        ''' ResumeChangeProcessing because RefreshEnabledStatus does nothing while processing is
        ''' suspended.
        ''' </summary>
        Public Overrides Sub LoadDataSource()
            SuspendChangeProcessing()

            m_ListBuildingType.LoadDataSource(True)

            ResumeChangeProcessing()

            RefreshEnabledStatus(Nothing)
        End Sub

        Public Sub New(ByVal StageRule As String, ByRef Project As BuildingProject)
            MyBase.New(StageRule, Project)

            'base tables
            m_ListBuildingType = New DataItemList("EngageDEER:BuildingType", StageRule, Nothing)
            m_ListVintage = New DataItemList("DEERProto:Vintage", StageRule, Nothing)
            ' The HVAC list gets the building type list as its third argument, the same position
            ' the measure stages use to tie a measure list to its category list; DataDump selects
            ' a building type before walking the HVAC entries.
            m_ListHVACSystem = New DataItemList("DEERProto:HVAC", StageRule, m_ListBuildingType)
            m_ListMeasureList = New DataItemList("DEERProto:MeasureList", StageRule, Nothing)

            m_SupportedMeasures = New Collections.ArrayList

        End Sub

        ''' <summary>
        ''' Nests the loops building type, then vintage, then HVAC system, and skips entries whose
        ''' iValue is 0 at each level. All loops finish before any file is opened. Each CSV is
        ''' opened with append set to False, so earlier output in the fixed folder is overwritten.
        ''' </summary>
        Public Sub DataDump()
            LoadDataSource()

            Dim List As Hashtable = New Hashtable
            Dim Type As StreamWriter
            Dim ListHVACSystem As Hashtable = New Hashtable
            Dim ListVintage As Hashtable = New Hashtable
            Dim ListMeasureCategory As Hashtable = New Hashtable
            Dim ListMeasure As Hashtable = New Hashtable

            Dim sli As DataValues
            Dim li As DataValues
            Dim hv As DataValues
            Dim msr As DataValues
            Dim i As Integer
            Dim str As String

            Dim m As DataItemInt

            Dim SortedHVACByVintage As SortedList
            Dim SortedMeasureByHVAC As SortedList
            Dim SortedVintageBySBldg As SortedList
            Dim SortedBldgBySupportedMsr As SortedList = New SortedList

            Dim d As DictionaryEntry
            Dim str2 As DictionaryEntry
            Dim sd As DictionaryEntry
            Dim mm As DictionaryEntry
            Dim fd As DictionaryEntry
            Dim e As DictionaryEntry
            Dim g As DictionaryEntry
            Dim f As DictionaryEntry
            Dim h As DictionaryEntry


            ' Populate lists. 
            For Each sli In m_ListBuildingType
                If sli.iValue = 0 Then
                    Continue For
                End If

                ' Keyed by the string form of iValue, so a repeated code overwrites the earlier
                ' name instead of adding a row; the vintage and HVAC tables behave the same way.
                List(sli.iValue.ToString()) = sli.sValue

                ' Select building and get list of type
                m_ListBuildingType.SelectedItem = sli

                ' Vintages are walked in full under every building type, so ListVintage is
                ' rewritten once per building type with the same keys.
                For Each li In m_ListVintage
                    If li.iValue = 0 Then
                        Continue For
                    End If

                    ListVintage(li.iValue.ToString()) = li.sValue

                    ' Select Vintage
                    m_ListVintage.SelectedItem = li

                    For Each hv In m_ListHVACSystem
                        If hv.iValue = 0 Then
                            Continue For
                        End If

                        ListHVACSystem(hv.iValue.ToString()) = hv.sValue

                        ' Select HVAC System
                        m_ListHVACSystem.SelectedItem = hv

                        ' Find HVAC System Avaiable for this Bldg/Vintagee
                        API.RuleProcEvalList("Msr_ProtoSelectionPostInput")

                        ' Only the measure list entry with iValue 0 is acted on: it is selected,
                        ' the supported measures are checked, and Exit For leaves the loop, so
                        ' later entries are never visited.
                        For Each msr In m_ListMeasureList
                            i = msr.iValue
                            str = msr.sValue

                            If msr.iValue = 0 Then
                                ' Select measure list item
                                m_ListMeasureList.SelectedItem = msr

                                For Each m In m_SupportedMeasures
                                    ' Each hit creates any missing level on demand. For example,
                                    ' Instance X under building 3, vintage 2 and HVAC 5 becomes
                                    ' the path X, 3, 2, 5 through the four nested lists.
                                    If m.Value = 0 Then

                                        If Not SortedBldgBySupportedMsr.ContainsKey(m.Instance) Then
                                            SortedBldgBySupportedMsr.Add(m.Instance, New SortedList)
                                        End If

                                        SortedVintageBySBldg = CType(SortedBldgBySupportedMsr(m.Instance), SortedList)

                                        If Not SortedVintageBySBldg.Contains(sli.iValue) Then
                                            SortedVintageBySBldg.Add(sli.iValue, New SortedList)
                                        End If

                                        SortedHVACByVintage = CType(SortedVintageBySBldg(sli.iValue), SortedList)

                                        If Not SortedHVACByVintage.Contains(li.iValue) Then
                                            SortedHVACByVintage.Add(li.iValue, New SortedList)
                                        End If

                                        SortedMeasureByHVAC = CType(SortedHVACByVintage(li.iValue), SortedList)

                                        If Not SortedMeasureByHVAC.Contains(hv.iValue) Then
                                            ' The innermost SortedList acts as a set: only the
                                            ' HVAC key matters and the value is Nothing, so repeat
                                            ' visits add nothing.
                                            SortedMeasureByHVAC.Add(hv.iValue, Nothing)
                                        End If
                                    End If
                                Next
                                Exit For
                            End If
                        Next

                    Next
                Next
            Next

            'Write Output
            Type = My.Computer.FileSystem.OpenTextFileWriter("C:\EngageTables\MsrCompatibility.csv", False)
            ' Writes one row per leaf of the nested lists, in ascending key order at each level
            ' because SortedList sorts by key; the path X, 3, 2, 5 prints as "X, 3, 2, 5".
            ' AutoFlush is set only on this writer.
            Type.AutoFlush = True
            Type.WriteLine("Measure, BuildingType, Vintage, HVACSystem")
            For Each d In SortedBldgBySupportedMsr
                SortedVintageBySBldg = CType(d.Value, SortedList)

                For Each sd In SortedVintageBySBldg
                    SortedHVACByVintage = CType(sd.Value, SortedList)
                    For Each mm In SortedHVACByVintage
                        SortedMeasureByHVAC = CType(mm.Value, SortedList)
                        For Each fd In SortedMeasureByHVAC
                            Type.WriteLine(d.Key.ToString & ", " & _
                                            sd.Key.ToString & ", " & _
                                            mm.Key.ToString & ", " & _
                                            fd.Key.ToString)
                        Next
                    Next
                Next
            Next
            Type.Close()

            'Write Output
            Type = My.Computer.FileSystem.OpenTextFileWriter("C:\EngageTables\BuildingType.csv", False)
            ' Hashtable enumeration order is not defined, so rows in this and the following code
            ' lists come out in no fixed order, one "code, name" pair per line.
            For Each str2 In List
                Type.WriteLine(str2.Key.ToString & ", " & str2.Value.ToString)
            Next
            Type.Close()

            'Write Output
            Type = My.Computer.FileSystem.OpenTextFileWriter("C:\EngageTables\Vintage.csv", False)
            For Each e In ListVintage
                Type.WriteLine(e.Key.ToString & ", " & e.Value.ToString)
            Next
            Type.Close()

            'Write Output
            Type = My.Computer.FileSystem.OpenTextFileWriter("C:\EngageTables\HVACSystem.csv", False)
            For Each h In ListHVACSystem
                Type.WriteLine(h.Key.ToString & ", " & h.Value.ToString)
            Next
            Type.Close()

            'Write Output
            Type = My.Computer.FileSystem.OpenTextFileWriter("C:\EngageTables\MeasureCategory.csv", False)
            For Each f In ListMeasureCategory
                Type.WriteLine(f.Key.ToString & ", " & f.Value.ToString)
            Next
            Type.Close()

            'Write Output
            Type = My.Computer.FileSystem.OpenTextFileWriter("C:\EngageTables\Measure.csv", False)
            For Each g In ListMeasure
                Type.WriteLine(g.Key.ToString & ", " & g.Value.ToString)
            Next
            Type.Close()
		End Sub

	End Class
End Namespace
