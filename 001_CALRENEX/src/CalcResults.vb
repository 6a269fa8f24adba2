' Wraps the calculator's result structure in a class that rounds each quantity to a fixed
' accuracy, derives savings as baseline minus proposed, and stores everything in one row of the
' Measure table through ADO. Callers either push a fresh CALC_RESULTS through BaseResults, which
' recomputes the three saved totals, or fill the object with LoadMeasureResults. They then edit it
' through the properties and write it back with SaveMeasureResults using the same ID. Demand and
' therms keep one decimal and kWh whole units throughout. Early-retirement amounts are held apart
' from the saved totals in memory and folded back into them only in the stored row.
Option Explicit On

Public Module CalcResults

    ' This sub-module contains the CalcResults class, which serves as our 
    ' wrapper for the Ticon API calculations
    Public Class CALC_RESULTS2

        ' BaseResults holds the values returned by the API
        Private m_BaseResults As New CALC_RESULTS

        ' Reference our internal variables to the API returned values, but limit
        ' the values to the appropriate accuracy
        Private m_SavedKW As Double
        ''' <summary>
        ''' Together with m_SavedKW these hold savings that can be set apart from the baseline and
        ''' proposed values. After a load with early retirement they exclude the early-retirement
        ''' share and may be negative until read through the clamping getters.
        ''' </summary>
        Private m_SavedKWH As Double
        Private m_SavedTherms As Double

        ''' <summary>
        ''' Holds the incentive without the early-retirement bonus after a load; only the property
        ''' setter clamps it at zero, a load does not.
        ''' </summary>
        Private m_Incentive As Double
        Private m_YearBuilt As Integer
        Private m_YearRebuilt As Integer
        Private m_UsefulLife As Integer
        Private m_RemainingLife As Integer

        ''' <summary>
        ''' Both flags share the single EarlyRetirement column as bit values 1 and 2, decoded in
        ''' LoadMeasureResults and packed again in SaveMeasureResults.
        ''' </summary>
        Private m_HasEarlyRetirement As Boolean
        Private m_HasUpstream As Boolean

        ' Replacement internal variables which are not sent to or returned by
        ' the API
        Private m_EarlyRetirementKWH As Double
        ''' <summary>
        ''' A load sets these from the row only when m_HasEarlyRetirement is set and zeroes all
        ''' three otherwise; the properties can also set them directly.
        ''' </summary>
        Private m_EarlyRetirementTherms As Double
        Private m_EarlyRetirementBonus As Double

        ''' <summary>
        ''' Loads fill these straight from the row without rounding; the rounding happens only
        ''' through the properties.
        ''' </summary>
        Private m_StandardKW As Double
        Private m_StandardKWH As Double
        Private m_StandardTherms As Double

        Private m_ProjectName As String

        ''' <summary>
        ''' Zeroes every energy and hour value and empties the project name. The year, life and both
        ''' flag fields are left as they were, so a cleared object still reports its earlier
        ''' early-retirement and upstream settings.
        ''' </summary>
        Public Sub ClearResults()
            m_BaseResults.dBaselineKW = 0
            m_BaseResults.dBaselineKWH = 0
            m_BaseResults.dBaselineTherms = 0
            m_BaseResults.dBaselineHourFL = 0
            m_BaseResults.dBaselineHourMod = 0
            m_BaseResults.dProposedKW = 0
            m_BaseResults.dProposedKWH = 0
            m_BaseResults.dProposedTherms = 0
            m_BaseResults.dProposedHourFL = 0
            m_BaseResults.dProposedHourMod = 0

            m_SavedKW = 0
            m_SavedKWH = 0
            m_SavedTherms = 0

            m_Incentive = 0
            m_EarlyRetirementKWH = 0
            m_EarlyRetirementTherms = 0
            m_EarlyRetirementBonus = 0

            m_StandardKW = 0
            m_StandardKWH = 0
            m_StandardTherms = 0

            m_ProjectName = ""
            m_BaseResults.dInteractiveKw = 0
            m_BaseResults.dInteractiveKwh = 0
            m_BaseResults.dInteractiveTherms = 0
        End Sub

        ''' <summary>
        ''' Copies field by field from another instance, reading its private members directly. As in
        ''' ClearResults, the years, lives and the two flags are not copied. Passing Nothing throws
        ''' NullReferenceException at the first read.
        ''' </summary>
        Public Sub CopyResults(ByVal src As CALC_RESULTS2)
            m_BaseResults.dBaselineKW = src.m_BaseResults.dBaselineKW
            m_BaseResults.dBaselineKWH = src.m_BaseResults.dBaselineKWH
            m_BaseResults.dBaselineTherms = src.m_BaseResults.dBaselineTherms
            m_BaseResults.dBaselineHourFL = src.m_BaseResults.dBaselineHourFL
            m_BaseResults.dBaselineHourMod = src.m_BaseResults.dBaselineHourMod
            m_BaseResults.dProposedKW = src.m_BaseResults.dProposedKW
            m_BaseResults.dProposedKWH = src.m_BaseResults.dProposedKWH
            m_BaseResults.dProposedTherms = src.m_BaseResults.dProposedTherms
            m_BaseResults.dProposedHourFL = src.m_BaseResults.dProposedHourFL
            m_BaseResults.dProposedHourMod = src.m_BaseResults.dProposedHourMod
            m_SavedKW = src.m_SavedKW
            m_SavedKWH = src.m_SavedKWH
            m_SavedTherms = src.m_SavedTherms
            m_Incentive = src.m_Incentive
            m_EarlyRetirementKWH = src.m_EarlyRetirementKWH
            m_EarlyRetirementTherms = src.m_EarlyRetirementTherms
            m_EarlyRetirementBonus = src.m_EarlyRetirementBonus
            m_StandardKW = src.m_StandardKW
            m_StandardKWH = src.m_StandardKWH
            m_StandardTherms = src.m_StandardTherms
            m_ProjectName = src.m_ProjectName
            m_BaseResults.dInteractiveKw = src.m_BaseResults.dInteractiveKw
            m_BaseResults.dInteractiveKwh = src.m_BaseResults.dInteractiveKwh
            m_BaseResults.dInteractiveTherms = src.m_BaseResults.dInteractiveTherms
        End Sub

        Public Property ProjectName() As String
            Get
                Return m_ProjectName
            End Get
            Set(ByVal value As String)
                m_ProjectName = value
            End Set
        End Property

        ' BaseResults is an interface to the internal variable m_BaseResults 
        ' which is a structure that is used to pass values to and from the 
        ' Ticon calculator
        Public Property BaseResults() As CALC_RESULTS
            Get
                ' CALC_RESULTS is a structure, so this returns a copy; changing a field on it has
                ' no effect here unless the copy is assigned back through the setter.
                Return m_BaseResults
            End Get
            Set(ByVal value As CALC_RESULTS)
                ' Assigning replaces the whole structure, interactive values included, and
                ' recomputes all three saved values, overwriting any savings set earlier.
                ' Early-retirement amounts are not subtracted here.
                m_BaseResults = value
                ' Each side is rounded before subtracting: baseline 12.34 and proposed 10.26
                ' become 12.3 and 10.3, giving 2.0. A proposed value above baseline clamps the
                ' result to 0. Math.Round rounds halves to even, so 2.25 becomes 2.2.
                m_SavedKW = Math.Max(0, Math.Round(m_BaseResults.dBaselineKW, 1) - Math.Round(m_BaseResults.dProposedKW, 1))
                ' kWh is rounded to whole units first, so baseline 1000.4 and proposed 1200 give
                ' Max(0, 1000 - 1200) = 0.
                m_SavedKWH = Math.Max(0, Math.Round(m_BaseResults.dBaselineKWH) - Math.Round(m_BaseResults.dProposedKWH))
                m_SavedTherms = Math.Max(0, Math.Round(m_BaseResults.dBaselineTherms, 1) - Math.Round(m_BaseResults.dProposedTherms, 1))
            End Set
        End Property

        ' The accuracy levels for each returned value are determined by historical
        ' data.  The simplest way to tell what the limitations are is to search
        ' CalcResults.vb for "Round"
        Public Property BaselineKW() As Double
            Get
                ' Rounding happens both on read and on write, because LoadMeasureResults puts
                ' database values straight into the structure fields without passing through these
                ' setters.
                Return Math.Round(m_BaseResults.dBaselineKW, 1)
            End Get
            Set(ByVal value As Double)
                m_BaseResults.dBaselineKW = Math.Round(value, 1)
            End Set
        End Property

        Public Property BaselineKWH() As Double
            Get
                ' With no digits given, Math.Round rounds halves to even, so 2.5 kWh becomes 2 and
                ' 3.5 becomes 4.
                Return Math.Round(m_BaseResults.dBaselineKWH)
            End Get
            Set(ByVal value As Double)
                m_BaseResults.dBaselineKWH = Math.Round(value)
            End Set
        End Property

        Public Property BaselineTherms() As Double
            Get
                Return Math.Round(m_BaseResults.dBaselineTherms, 1)
            End Get
            Set(ByVal value As Double)
                m_BaseResults.dBaselineTherms = Math.Round(value, 1)
            End Set
        End Property

        Public Property BaselineHourMod() As Double
            Get
                ' Hour values pass through unrounded in both directions.
                Return m_BaseResults.dBaselineHourMod
            End Get
            Set(ByVal value As Double)
                m_BaseResults.dBaselineHourMod = value
            End Set
        End Property

        Public Property BaselineHourFL() As Double
            Get
                Return m_BaseResults.dBaselineHourFL
            End Get
            Set(ByVal value As Double)
                m_BaseResults.dBaselineHourFL = value
            End Set
        End Property

        Public Property ProposedKW() As Double
            Get
                Return Math.Round(m_BaseResults.dProposedKW, 1)
            End Get
            Set(ByVal value As Double)
                m_BaseResults.dProposedKW = Math.Round(value, 1)
            End Set
        End Property

        Public Property ProposedKWH() As Double
            Get
                Return Math.Round(m_BaseResults.dProposedKWH)
            End Get
            Set(ByVal value As Double)
                m_BaseResults.dProposedKWH = Math.Round(value)
            End Set
        End Property

        Public Property ProposedTherms() As Double
            Get
                Return Math.Round(m_BaseResults.dProposedTherms, 1)
            End Get
            Set(ByVal value As Double)
                m_BaseResults.dProposedTherms = Math.Round(value, 1)
            End Set
        End Property

        Public Property ProposedHourMod() As Double
            Get
                Return m_BaseResults.dProposedHourMod
            End Get
            Set(ByVal value As Double)
                m_BaseResults.dProposedHourMod = value
            End Set
        End Property

        Public Property ProposedHourFL() As Double
            Get
                Return m_BaseResults.dProposedHourFL
            End Get
            Set(ByVal value As Double)
                m_BaseResults.dProposedHourFL = value
            End Set
        End Property

        Public Property SavedKW() As Double
            Get
                ' Clamping on read as well as on write covers values that reach m_SavedKW without
                ' the setter, such as a loaded total with early retirement subtracted.
                Return Math.Round(Math.Max(0, m_SavedKW), 1)
            End Get
            Set(ByVal value As Double)
                m_SavedKW = Math.Round(Math.Max(0, value), 1)
            End Set
        End Property

        Public Property SavedKWH() As Double
            Get
                Return Math.Round(Math.Max(0, m_SavedKWH))
            End Get
            Set(ByVal value As Double)
                m_SavedKWH = Math.Round(Math.Max(0, value))
            End Set
        End Property

        Public Property SavedTherms() As Double
            Get
                Return Math.Round(Math.Max(0, m_SavedTherms), 1)
            End Get
            Set(ByVal value As Double)
                m_SavedTherms = Math.Round(Math.Max(0, value), 1)
            End Set
        End Property

        Public Property Incentive() As Double
            Get
                ' Incentive must not be passed for BELRAVEL super projects
                If bBELRAVELSuper And iDefaultUtility = Utility.BELRAVEL Then
                    Return 0
                Else
                    ' The getter returns m_Incentive as stored, so a value reduced by the bonus in
                    ' LoadMeasureResults can read as negative here.
                    Return m_Incentive
                End If
            End Get
            Set(ByVal value As Double)
                ' Negative incentives become 0 on assignment.
                m_Incentive = Math.Max(0, value)
            End Set
        End Property

        Public Property YearBuilt() As Integer
            Get
                Return m_YearBuilt
            End Get
            Set(ByVal value As Integer)
                m_YearBuilt = value
            End Set
        End Property
        Public Property YearRebuilt() As Integer
            Get
                Return m_YearRebuilt
            End Get
            Set(ByVal value As Integer)
                m_YearRebuilt = value
            End Set
        End Property
        Public Property UsefulLife() As Integer
            Get
                Return m_UsefulLife
            End Get
            Set(ByVal value As Integer)
                m_UsefulLife = value
            End Set
        End Property
        Public Property RemainingLife() As Integer
            Get
                Return m_RemainingLife
            End Get
            Set(ByVal value As Integer)
                m_RemainingLife = value
            End Set
        End Property

        Public Property HasEarlyRetirement() As Boolean
            Get
                Return m_HasEarlyRetirement
            End Get
            Set(ByVal value As Boolean)
                m_HasEarlyRetirement = value
            End Set
        End Property

        Public Property HasUpstream() As Boolean
            Get
                Return m_HasUpstream
            End Get
            Set(ByVal value As Boolean)
                m_HasUpstream = value
            End Set
        End Property

        Public Property EarlyRetirementKWH() As Double
            Get
                ' Like the other kWh values, kept to whole units.
                Return Math.Round(m_EarlyRetirementKWH)
            End Get
            Set(ByVal value As Double)
                m_EarlyRetirementKWH = Math.Round(value)
            End Set
        End Property

        Public Property EarlyRetirementTherms() As Double
            Get
                Return Math.Round(m_EarlyRetirementTherms, 1)
            End Get
            Set(ByVal value As Double)
                m_EarlyRetirementTherms = Math.Round(value, 1)
            End Set
        End Property

        Public Property EarlyRetirementBonus() As Double
            Get
                ' The bonus is neither rounded nor clamped on read or write.
                Return m_EarlyRetirementBonus
            End Get
            Set(ByVal value As Double)
                m_EarlyRetirementBonus = value
            End Set
        End Property

        Public Property StandardKW() As Double
            Get
                Return Math.Round(m_StandardKW, 1)
            End Get
            Set(ByVal value As Double)
                m_StandardKW = Math.Round(value, 1)
            End Set
        End Property

        Public Property StandardKWH() As Double
            Get
                Return Math.Round(m_StandardKWH)
            End Get
            Set(ByVal value As Double)
                m_StandardKWH = Math.Round(value)
            End Set
        End Property

        Public Property StandardTherms() As Double
            Get
                Return Math.Round(m_StandardTherms, 1)
            End Get
            Set(ByVal value As Double)
                m_StandardTherms = Math.Round(value, 1)
            End Set
        End Property

        Public Property InteractiveEffectsKw() As Double
            Get
                ' The interactive values live inside the structure, so a BaseResults assignment
                ' replaces them too, but they are not counted in the saved totals.
                Return Math.Round(m_BaseResults.dInteractiveKw, 1)
            End Get
            Set(ByVal value As Double)
                m_BaseResults.dInteractiveKw = Math.Round(value, 1)
            End Set
        End Property

        Public Property InteractiveEffectsKwh() As Double
            Get
                Return Math.Round(m_BaseResults.dInteractiveKwh)
            End Get
            Set(ByVal value As Double)
                m_BaseResults.dInteractiveKwh = Math.Round(value)
            End Set
        End Property

        Public Property InteractiveEffectsTherms() As Double
            Get
                Return Math.Round(m_BaseResults.dInteractiveTherms, 1)
            End Get
            Set(ByVal value As Double)
                m_BaseResults.dInteractiveTherms = Math.Round(value, 1) 'Round doubles to value 
            End Set
        End Property

        ''' <summary>
        ''' Reads the Measure row whose ID matches iID and overwrites the object's fields from it;
        ''' if no row matches, nothing changes. The Finally block closes the recordset even when a
        ''' field read throws. The short ID is widened with CInt and joined into the SQL text.
        ''' </summary>
        Public Sub LoadMeasureResults(ByRef iID As Short, ByVal CurDB As ADODB.Connection)
            Dim tempHasEarlyRetirement As Integer
            Dim rec As New ADODB.Recordset
            ' Opened with a dynamic cursor and pessimistic locking, the same as in
            ' SaveMeasureResults, although this method only reads.
            rec.Open("SELECT * FROM Measure WHERE ID=" & CInt(iID), CurDB, ADODB.CursorTypeEnum.adOpenDynamic, _
                     ADODB.LockTypeEnum.adLockPessimistic)

            Try
            If Not rec.EOF Then

                m_ProjectName = rec.Fields("Name").Value
                ' Values go straight into the fields, bypassing the rounding and clamping in the
                ' properties.
                m_BaseResults.dBaselineKW = rec.Fields("BaselineKW").Value
                m_BaseResults.dBaselineKWH = rec.Fields("BaselineKWh").Value
                m_BaseResults.dBaselineTherms = rec.Fields("BaselineTherm").Value
                m_BaseResults.dBaselineHourMod = rec.Fields("BaselineHours").Value
                m_BaseResults.dBaselineHourFL = rec.Fields("BaselineHoursFL").Value
                m_BaseResults.dProposedKW = rec.Fields("ProposedKW").Value
                m_BaseResults.dProposedKWH = rec.Fields("ProposedKWh").Value
                m_BaseResults.dProposedTherms = rec.Fields("ProposedTherm").Value
                m_BaseResults.dProposedHourMod = rec.Fields("ProposedHours").Value
                m_BaseResults.dProposedHourFL = rec.Fields("ProposedHoursFL").Value

                m_SavedKW = rec.Fields("SavedKW").Value
                m_SavedKWH = rec.Fields("SavedKWh").Value
                m_SavedTherms = rec.Fields("SavedTherm").Value

                m_Incentive = rec.Fields("Incentive").Value
                m_YearBuilt = rec.Fields("YearBuilt").Value
                m_YearRebuilt = rec.Fields("YearRebuilt").Value
                m_UsefulLife = rec.Fields("Life").Value
                m_RemainingLife = rec.Fields("RemainingLife").Value
                ' EarlyRetirement is a bit field: 1 marks early retirement and 2 marks upstream. A
                ' stored 3 sets both flags, and a 2 sets only upstream.
                tempHasEarlyRetirement = rec.Fields("EarlyRetirement").Value
                m_StandardKW = rec.Fields("StandardKW").Value
                m_StandardKWH = rec.Fields("StandardKWh").Value
                m_StandardTherms = rec.Fields("StandardTherm").Value

                ' And works bitwise on the integer here, and IIf turns any non-zero result into
                ' True.
                m_HasEarlyRetirement = IIf(tempHasEarlyRetirement And &H1, True, False)
                m_HasUpstream = IIf(tempHasEarlyRetirement And &H2, True, False)

                ' The row holds totals that include early retirement, so subtracting keeps only
                ' the standard part in memory. Example: SavedKWh 1500 with EarlyRetirementKWh 300
                ' leaves m_SavedKWH at 1200, and SaveMeasureResults adds the 300 back to store
                ' 1500.
                If m_HasEarlyRetirement Then
                    m_EarlyRetirementKWH = rec.Fields("EarlyRetirementKWh").Value
                    m_EarlyRetirementTherms = rec.Fields("EarlyRetirementTherm").Value
                    m_EarlyRetirementBonus = rec.Fields("EarlyRetirementBonus").Value

                    m_SavedKWH -= m_EarlyRetirementKWH
                    m_SavedTherms -= m_EarlyRetirementTherms
                    m_Incentive -= m_EarlyRetirementBonus
                Else
                    ' Clears amounts left from an earlier load so that a later save does not add
                    ' them back in.
                    m_EarlyRetirementKWH = 0
                    m_EarlyRetirementTherms = 0
                    m_EarlyRetirementBonus = 0
                End If

                ' The interactive columns are read through SafeCDbl rather than assigned directly
                ' like the columns above.
                m_BaseResults.dInteractiveKw = SafeCDbl(rec.Fields("InteractiveKw"))
                m_BaseResults.dInteractiveKwh = SafeCDbl(rec.Fields("InteractiveKwh"))
                m_BaseResults.dInteractiveTherms = SafeCDbl(rec.Fields("InteractiveTherm"))
            End If

            Finally
                rec.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Writes the object's state back to the existing Measure row for iID and commits it with
        ''' Update. If no row matches, nothing is written and no row is added. The column mapping
        ''' mirrors LoadMeasureResults, so a load followed by a save restores the same totals.
        ''' </summary>
        Public Sub SaveMeasureResults(ByRef iID As Short, ByVal CurDB As ADODB.Connection)
            Dim rec As New ADODB.Recordset
            rec.Open("SELECT * FROM Measure WHERE ID=" & CInt(iID), CurDB, ADODB.CursorTypeEnum.adOpenDynamic, _
                     ADODB.LockTypeEnum.adLockPessimistic)

            If Not rec.EOF Then
                rec.Fields("BaselineKW").Value = m_BaseResults.dBaselineKW
                rec.Fields("BaselineKWh").Value = m_BaseResults.dBaselineKWH
                rec.Fields("BaselineTherm").Value = m_BaseResults.dBaselineTherms
                rec.Fields("BaselineHours").Value = m_BaseResults.dBaselineHourMod
                rec.Fields("BaselineHoursFL").Value = m_BaseResults.dBaselineHourFL
                rec.Fields("ProposedKW").Value = m_BaseResults.dProposedKW
                rec.Fields("ProposedKWh").Value = m_BaseResults.dProposedKWH
                rec.Fields("ProposedTherm").Value = m_BaseResults.dProposedTherms
                rec.Fields("ProposedHours").Value = m_BaseResults.dProposedHourMod
                rec.Fields("ProposedHoursFL").Value = m_BaseResults.dProposedHourFL
                ' SavedKW goes through the property, so it is written rounded to one decimal and
                ' clamped at zero.
                rec.Fields("SavedKW").Value = Math.Max(0, Me.SavedKW)
                rec.Fields("StandardKW").Value = m_StandardKW
                rec.Fields("StandardKWh").Value = m_StandardKWH
                rec.Fields("StandardTherm").Value = m_StandardTherms

                ' Adds the early-retirement amounts back into the saved and incentive totals,
                ' undoing the subtraction done on load, and also writes the separate
                ' early-retirement columns.
                If m_HasEarlyRetirement Then
                    ' Example: m_SavedKWH 1200.4 rounds to 1200, and adding 300 early-retirement
                    ' kWh gives 1500. The clamp applies to the sum, so the early-retirement amount
                    ' can offset a negative standard part.
                    rec.Fields("SavedKWh").Value = Math.Max(0, Math.Round(m_SavedKWH) + m_EarlyRetirementKWH)
                    rec.Fields("SavedTherm").Value = Math.Max(0, Math.Round(m_SavedTherms, 1) + m_EarlyRetirementTherms)
                    ' m_Incentive is read directly, bypassing the Incentive getter, so the BELRAVEL
                    ' super-project rule is applied again here.
                    rec.Fields("Incentive").Value = IIf(bBELRAVELSuper And iDefaultUtility = Utility.BELRAVEL, 0, _
                                                        Math.Max(0, (m_Incentive + m_EarlyRetirementBonus)))
                    rec.Fields("EarlyRetirementKWh").Value = m_EarlyRetirementKWH
                    rec.Fields("EarlyRetirementTherm").Value = m_EarlyRetirementTherms
                    rec.Fields("EarlyRetirementBonus").Value = m_EarlyRetirementBonus
                Else
                    ' Without early retirement the clamped, rounded property values are written,
                    ' and the three early-retirement columns are set to 0.
                    rec.Fields("SavedKWh").Value = Math.Max(0, Me.SavedKWH)
                    rec.Fields("SavedTherm").Value = Math.Max(0, Me.SavedTherms)
                    rec.Fields("Incentive").Value = IIf(bBELRAVELSuper And iDefaultUtility = Utility.BELRAVEL, 0, _
                                                        Math.Max(0, m_Incentive))
                    rec.Fields("EarlyRetirementKWh").Value = 0
                    rec.Fields("EarlyRetirementTherm").Value = 0
                    rec.Fields("EarlyRetirementBonus").Value = 0
                End If
                ' Packs the two flags into one integer, the reverse of the decode in
                ' LoadMeasureResults: both set gives 1 + 2 = 3.
                rec.Fields("EarlyRetirement").Value = IIf(m_HasEarlyRetirement, 1, 0) + IIf(m_HasUpstream, 2, 0)


                rec.Fields("YearBuilt").Value = m_YearBuilt
                rec.Fields("YearRebuilt").Value = m_YearRebuilt
                ' A life of zero leaves the stored Life column as it was instead of overwriting
                ' it.
                If m_UsefulLife <> 0 Then
                    rec.Fields("Life").Value = m_UsefulLife
                End If

                rec.Fields("RemainingLife").Value = m_RemainingLife

                rec.Fields("InteractiveKw").Value = m_BaseResults.dInteractiveKw
                rec.Fields("InteractiveKwh").Value = m_BaseResults.dInteractiveKwh
                rec.Fields("InteractiveTherm").Value = m_BaseResults.dInteractiveTherms
                ' All the field assignments above reach the database only through this Update.
                rec.Update()
            End If

            rec.Close()
        End Sub

    End Class

    ' This structure is used to hold those outputs from the API that are utilized
    ' by the CCT program
    Structure CALC_RESULTS

        ' Outputs
        'Baseline results
        Dim dBaselineKW As Double
        ''' <summary>
        ''' A value type, so each holder keeps its own copy. CALC_RESULTS2 wraps one and rounds
        ''' these fields when they are read or set through its properties.
        ''' </summary>
        Dim dBaselineKWH As Double
        Dim dBaselineTherms As Double

        ' Equivalent full load hours needed for Ticon IV screens
        Dim dBaselineHourMod As Double
        ''' <summary>
        ''' HourMod maps to the BaselineHours column and HourFL to BaselineHoursFL; the proposed
        ''' pair maps the same way.
        ''' </summary>
        Dim dBaselineHourFL As Double

        'Proposed results
        Dim dProposedKW As Double
        Dim dProposedKWH As Double
        Dim dProposedTherms As Double

        ' Equivalent full load hours needed for Ticon IV screens
        Dim dProposedHourMod As Double
        Dim dProposedHourFL As Double

        'Interactive effects savings
        Dim dInteractiveKw As Double
        ''' <summary>
        ''' These are saved in their own Measure columns and do not enter the saved totals that
        ''' CALC_RESULTS2 computes.
        ''' </summary>
        Dim dInteractiveKwh As Double
        Dim dInteractiveTherms As Double

    End Structure

End Module
