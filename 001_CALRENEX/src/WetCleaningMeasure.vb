' Estimates electricity savings for a wet cleaning measure from one monthly demand figure and one
' monthly energy figure. Every calculated value lives in a single results object that all the
' methods share. LoadFromDatabase fills that object and the two monthly inputs. CalcSavings
' overwrites the savings fields from those inputs and the incentive rate. SaveToDatabase writes
' the results object first and then the inputs to the measure's own row. No setter recalculates,
' so call CalcSavings after loading or changing inputs.
Imports ADODB

Friend Class WetCleaningMeasure
  Private Const EXISTING As Short = 0
  Private Const PROPOSED As Short = 1
  Private Const KWH_SAVINGS_MULTIPLIER As Double = 0.22
  Private Const KW_SAVINGS_MULTIPLIER As Double = 0.434

  Private m_MonthlyKWh As Double
  Private m_MonthlyKW As Double
  Private m_Age As Integer
  Private m_IncentiveRate As Double
  ''' <summary>
  ''' Each method creates this object if it is Nothing. Results() hands out this same instance, so
  ''' changes a caller makes to it show up here.
  ''' </summary>
  Private m_Results As CalcResults.CALC_RESULTS2

  Public Event MonthlyKWhChanged As EventHandler
  Public Event MonthlyKWChanged As EventHandler
  Public Event YearBuiltChanged As EventHandler

  Public Sub New()
    m_Results = New CalcResults.CALC_RESULTS2
  End Sub

  Public Property MonthlyKWh() As Double
    Get
      Return m_MonthlyKWh
    End Get
    Set(ByVal Value As Double)
      ' The event fires on every assignment, even when the value does not change, and nothing is
      ' recalculated.
      m_MonthlyKWh = Value
      RaiseEvent MonthlyKWhChanged(Me, New EventArgs())
    End Set
  End Property

  Public Property MonthlyKW() As Double
    Get
      Return m_MonthlyKW
    End Get
    Set(ByVal Value As Double)
      m_MonthlyKW = Value
      RaiseEvent MonthlyKWChanged(Me, New EventArgs())
    End Set
  End Property

  Public ReadOnly Property YearBuilt() As Integer
    Get
      Return m_Results.YearBuilt
    End Get
  End Property

  Public Property IncentiveRate() As Double
    Get
      Return m_IncentiveRate
    End Get
    Set(ByVal Value As Double)
      m_IncentiveRate = Value
    End Set
  End Property

  Public ReadOnly Property HasEarlyRetirement() As Boolean
    Get
      Return m_Results.HasEarlyRetirement
    End Get
  End Property

  Public Function Results() As CalcResults.CALC_RESULTS2
    Return m_Results
  End Function

  Public Sub SaveToDatabase(ByVal ID As Integer, ByVal Conn As ADODB.Connection)
    Dim rs As Recordset

    If m_Results Is Nothing Then m_Results = New CalcResults.CALC_RESULTS2

    ' Shared results are written before the measure row. The row is only updated if it already
    ' exists, so a missing row leaves the two inputs unsaved without raising an error.
    Call m_Results.SaveMeasureResults(ID, Conn)

    'Save measure specific results
    rs = New Recordset
    rs.Open("SELECT * FROM WetCleaningMeasure WHERE ID=" & ID, Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
    If Not rs.EOF Then
      rs.Fields("MonthlyKW").Value = m_MonthlyKW
      rs.Fields("MonthlyKWh").Value = m_MonthlyKWh
      rs.Update()
    End If
    rs.Close()
  End Sub

  Public Sub LoadFromDatabase(ByVal ID As Integer, ByVal Conn As ADODB.Connection)
    Dim rs As Recordset

    If m_Results Is Nothing Then m_Results = New CalcResults.CALC_RESULTS2
    Call m_Results.LoadMeasureResults(ID, Conn)
    ' Early retirement is switched off on every load, whatever value was stored.
    m_Results.HasEarlyRetirement = False
    rs = Conn.Execute("SELECT * FROM WetCleaningMeasure WHERE ID=" & ID)
    If Not rs.EOF Then
      m_MonthlyKW = SafeCDbl(rs.Fields("MonthlyKW"))
      m_MonthlyKWh = SafeCDbl(rs.Fields("MonthlyKWh"))
    Else
      m_MonthlyKW = 0
      m_MonthlyKWh = 0
    End If
    rs.Close()
  End Sub

  Public Sub CalcSavings()
    If m_Results Is Nothing Then m_Results = New CalcResults.CALC_RESULTS2
    m_Results.BaselineTherms = 0
    m_Results.BaselineHourFL = 0
    m_Results.BaselineHourMod = 0
    m_Results.ProposedTherms = 0
    m_Results.ProposedHourFL = 0
    m_Results.ProposedHourMod = 0
    ' Example: 10 kW and 1,000 kWh a month give a baseline of 10.0 kW and 12,000 kWh a year. The
    ' proposed values are 5.7 kW (10 × 0.566, rounded to one place) and 9,360 kWh (12,000 × 0.78),
    ' so 4.3 kW and 2,640 kWh are saved. Math.Round sends halves to the even neighbour.
    m_Results.BaselineKW = System.Math.Round(m_MonthlyKW, 1)
    m_Results.BaselineKWH = System.Math.Round(m_MonthlyKWh * 12.0#)

    m_Results.ProposedKW = System.Math.Round(m_MonthlyKW * (1.0# - KW_SAVINGS_MULTIPLIER), 1)
    m_Results.ProposedKWH = System.Math.Round((m_MonthlyKWh * 12.0#) * (1.0# - KWH_SAVINGS_MULTIPLIER))
    m_Results.SavedKW = m_Results.BaselineKW - m_Results.ProposedKW
    m_Results.SavedKWH = m_Results.BaselineKWH - m_Results.ProposedKWH
    m_Results.SavedTherms = 0
    ' The incentive depends only on saved kWh. At a rate of 0.05, the example above earns 132.
    m_Results.Incentive = m_Results.SavedKWH * m_IncentiveRate
    m_Results.StandardKW = 0
    m_Results.StandardKWH = 0
    m_Results.StandardTherms = 0

    ' With a remaining life of 8 in a qualifying project year, the example gives 2,640 × 7 =
    ' 18,480 kWh and a bonus of 132 × 7 = 924. A life of 5 or less, or a later project year,
    ' zeroes all three values.
    If m_Results.RemainingLife > 5 And GlobalVars.iProjectYear < 2005 Then
      m_Results.EarlyRetirementKWH = m_Results.SavedKWH * (m_Results.RemainingLife - 1)
      m_Results.EarlyRetirementTherms = 0
      m_Results.EarlyRetirementBonus = m_Results.Incentive * (m_Results.RemainingLife - 1)
    Else
      m_Results.EarlyRetirementKWH = 0
      m_Results.EarlyRetirementTherms = 0
      m_Results.EarlyRetirementBonus = 0
    End If
  End Sub
End Class
