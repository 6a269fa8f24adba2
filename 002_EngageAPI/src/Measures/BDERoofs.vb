' Defines two building-envelope measures. Each one holds its inputs as DataItem objects keyed by
' DEERProto names, and most of those items are tied to a MeasureRun. Each constructor creates its
' items and then calls LoadDataSource, which passes True to each item's own LoadDataSource.
' BDE_CoolRoof keeps separate roof color, absorptance and emittance items for the existing,
' program (Max) and proposed cases. It also checks area and the 0 to 1 ranges in Validate.
' BDE_RoofCeilingInsulation keeps one overall R-value item per run and reads them through a
' default indexed property.
Imports EngageAPI.Data

Namespace Measures

    ''' <summary>
    ''' Represents the DEER BDE_CoolRoof measure.
    ''' </summary>
    Public Class BDE_CoolRoof
        Inherits Measure

        ' store reference to project
        Private m_Project As BuildingProject

        ' MeasureRun.Min for Min
        Dim m_FltRoofAreaDflt1 As DataItemFlt

        ' MeasureRun.Max for Max
        Dim m_FltRoofAreaDflt2 As DataItemFlt

        ''' <summary>
        ''' Validate checks the roof area against m_FltMaxMeasureArea, which acts as its upper
        ''' bound.
        ''' </summary>
        Dim m_FltRoofArea As DataItemFlt
        Dim m_FltMaxMeasureArea As DataItemFlt
        ''' <summary>
        ''' WithEvents lets Handles clauses attach to events raised by these items.
        ''' </summary>
        Private WithEvents m_StrRoofColorProgram As DataItemStr

        Private WithEvents m_ListExistingRoofColor As DataItemList
        Private WithEvents m_FltExistingAbsorptance As DataItemFlt
        Private WithEvents m_FltExistingEmittance As DataItemFlt

        Private WithEvents m_ListProgramRoofColor As DataItemList
        Private WithEvents m_FltProgramAbsorptance As DataItemFlt
        Private WithEvents m_FltProgramEmittance As DataItemFlt

        Private WithEvents m_ListProposedRoofColor As DataItemList
        Private WithEvents m_FltProposedAbsorptance As DataItemFlt
        Private WithEvents m_FltProposedEmittance As DataItemFlt

        ''' <summary>
        ''' Creates new BDE_CoolRoof measure.
        ''' </summary>
        ''' <param name="Project">Associated project object.</param>
        Public Sub New(ByRef Project As BuildingProject)

            ' The base constructor receives the category and ID before any items are created, so
            ' m_Rule is available to the item constructors below.
            MyBase.New(MeasureCategory.BuildingEnvelope, MeasureID.ID_BDE_CoolRoof)

            ' store reference to project
            m_Project = Project

            ' Both default roof-area items share one key and differ only by run (Min or Max). Each
            ' field is passed to AddDataItem along with a new item. LoadDataSource dereferences
            ' these fields at the end of this constructor, so AddDataItem must leave them set.
            AddDataItem(m_FltRoofAreaDflt1, _
                New DataItemFlt("DEERProto:RoofAreaDflt", m_Rule, Nothing, Nothing, MeasureRun.Min))
            AddDataItem(m_FltRoofAreaDflt2, _
                New DataItemFlt("DEERProto:RoofAreaDflt", m_Rule, Nothing, Nothing, MeasureRun.Max))
            AddDataItem(m_FltMaxMeasureArea, _
                New DataItemFlt("DEERProto:MaxMeasureArea", m_Rule))
            AddDataItem(m_FltRoofArea, _
                New DataItemFlt("DEERProto:RoofArea", m_Rule))
            AddDataItem(m_ListExistingRoofColor, _
                New DataItemList("DEERProto:RoofColor", m_Rule, Nothing, Nothing, Nothing, _
                                 False, True))
            ' The existing color list is passed as the third constructor argument, so this value
            ' is linked to the color item of the same case.
            AddDataItem(m_FltExistingAbsorptance, _
                New DataItemFlt("DEERProto:RoofAbsorp", m_Rule, m_ListExistingRoofColor, _
                                Nothing, Nothing, 3))
            AddDataItem(m_FltExistingEmittance, _
                New DataItemFlt("DEERProto:RoofEmiss", m_Rule, m_ListExistingRoofColor, _
                                Nothing, Nothing, 3))
            ' The program color is a string item for the Max run, even though a list item with the
            ' same key and run follows it.
            AddDataItem(m_StrRoofColorProgram, _
                New DataItemStr("DEERProto:RoofColor", m_Rule, _
                                Nothing, Nothing, MeasureRun.Max))
            AddDataItem(m_ListProgramRoofColor, _
                New DataItemList("DEERProto:RoofColor", m_Rule, Nothing, Nothing, _
                                 MeasureRun.Max, False, True))
            ' Program absorptance and emittance take the string item m_StrRoofColorProgram as
            ' their third argument, not m_ListProgramRoofColor.
            AddDataItem(m_FltProgramAbsorptance, _
                New DataItemFlt("DEERProto:RoofAbsorp", m_Rule, m_StrRoofColorProgram, _
                                Nothing, MeasureRun.Max, 3))
            AddDataItem(m_FltProgramEmittance, _
                New DataItemFlt("DEERProto:RoofEmiss", m_Rule, m_StrRoofColorProgram, _
                                Nothing, MeasureRun.Max, 3))
            AddDataItem(m_ListProposedRoofColor, _
                New DataItemList("DEERProto:RoofColor", m_Rule, Nothing, Nothing, MeasureRun.Proposed, _
                                 False, True))
            AddDataItem(m_FltProposedAbsorptance, _
                New DataItemFlt("DEERProto:RoofAbsorp", m_Rule, m_ListProposedRoofColor, _
                                Nothing, MeasureRun.Proposed, 3))
            AddDataItem(m_FltProposedEmittance, _
                New DataItemFlt("DEERProto:RoofEmiss", m_Rule, m_ListProposedRoofColor, _
                                Nothing, MeasureRun.Proposed, 3))

            ' This runs last so that every field assigned above exists. It dispatches to this
            ' class's override.
            LoadDataSource()

        End Sub

#Region " Property definitions "

        ''' <summary>
        ''' These properties return the items themselves, so callers read and write values through
        ''' them.
        ''' </summary>
        Public ReadOnly Property StrRoofColorProgram() As DataItemStr
            Get
                Return m_StrRoofColorProgram
            End Get
        End Property
        Public ReadOnly Property FltRoofArea() As DataItemFlt
            Get
                Return m_FltRoofArea
            End Get
        End Property
        Public ReadOnly Property ExistingRoofColor() As DataItemList
            Get
                Return m_ListExistingRoofColor
            End Get
        End Property
        Public ReadOnly Property ExistingAbsorptance() As DataItemFlt
            Get
                Return m_FltExistingAbsorptance
            End Get
        End Property
        Public ReadOnly Property ExistingEmittance() As DataItemFlt
            Get
                ' A stored -1 is replaced by 0.8 when the value is read, and the item is written,
                ' not just the returned value. For example, Value = -1 becomes 0.8, and Validate
                ' then sees 0.8 and passes. If this getter is never read, Validate still sees -1
                ' and throws.
                If m_FltExistingEmittance.Value = -1 Then _
                    m_FltExistingEmittance.Value = 0.8
                Return m_FltExistingEmittance
            End Get
        End Property
        Public ReadOnly Property ProgramRoofColor() As DataItemList
            Get
                Return m_ListProgramRoofColor
            End Get
        End Property
        Public ReadOnly Property ProgramAbsorptance() As DataItemFlt
            Get
                Return m_FltProgramAbsorptance
            End Get
        End Property
        Public ReadOnly Property ProgramEmittance() As DataItemFlt
            Get
                ' Same -1 to 0.8 substitution as the existing emittance getter. Validate does not
                ' range-check program values.
                If m_FltProgramEmittance.Value = -1 Then _
                    m_FltProgramEmittance.Value = 0.8
                Return m_FltProgramEmittance
            End Get
        End Property
        Public ReadOnly Property ProposedRoofColor() As DataItemList
            Get
                Return m_ListProposedRoofColor
            End Get
        End Property
        Public ReadOnly Property ProposedAbsorptance() As DataItemFlt
            Get
                Return m_FltProposedAbsorptance
            End Get
        End Property
        Public ReadOnly Property ProposedEmittance() As DataItemFlt
            Get
                ' Same -1 to 0.8 substitution, written back into the proposed emittance item.
                If m_FltProposedEmittance.Value = -1 Then _
                    m_FltProposedEmittance.Value = 0.8
                Return m_FltProposedEmittance
            End Get
        End Property

#End Region

        ' BDE_CoolRoof has no enabled parameters
        Public Overrides Sub RefreshEnabledStatus(ByRef sender As DataItem)

        End Sub

        ''' <summary>
        ''' Validates this <c>Measure</c>
        ''' </summary>
        Public Overrides Sub Validate()

            ' The base checks run first, so their exceptions come before the area and range
            ' messages below.
            MyBase.Validate()

            ' Area must be positive and strictly below the maximum. With a maximum of 10000, an
            ' area of 9999 passes while 10000 or 0 throws.
            If m_FltRoofArea.Value <= 0 Then _
                Throw New DataValidationException("Roof area must be greater than 0")
            ' The message shows the maximum's Text rather than its numeric Value.
            If m_FltRoofArea.Value >= m_FltMaxMeasureArea.Value Then _
                Throw New DataValidationException( _
                    "Roof area must be less than overall facility area of " & _
                    m_FltMaxMeasureArea.Text & " ft2")

            ' Bounds are inclusive, so 0 and 1 pass while 1.01 or -0.01 throws. VB And evaluates
            ' both comparisons.
            If Not (m_FltExistingAbsorptance.Value >= 0 And _
                    m_FltExistingAbsorptance.Value <= 1) Then _
            Throw New DataValidationException("Existing Absorptance value must be " & _
                "between 0 and 1")
            If Not (m_FltProposedAbsorptance.Value >= 0 And _
                    m_FltProposedAbsorptance.Value <= 1) Then _
            Throw New DataValidationException("Proposed Absorptance value must be " & _
                "between 0 and 1")
            ' This reads the field directly, so a -1 still stored here (because the property
            ' getter was never read) fails the check.
            If Not (m_FltExistingEmittance.Value >= 0 And _
                    m_FltExistingEmittance.Value <= 1) Then _
            Throw New DataValidationException("Existing Emittance value must be " & _
                "between 0 and 1")
            If Not (m_FltProposedEmittance.Value >= 0 And _
                    m_FltProposedEmittance.Value <= 1) Then _
            Throw New DataValidationException("Proposed Emittance value must be " & _
                "between 0 and 1")

        End Sub

        ''' <summary>
        ''' Loads the data source for each <c>DataItem</c> this <c>Measure</c> contains.
        ''' </summary>
        Public Overrides Sub LoadDataSource()

            ' Only the area and color items are loaded here. Absorptance and emittance items are
            ' not loaded directly.
            m_FltRoofAreaDflt1.LoadDataSource(True)
            m_FltRoofAreaDflt2.LoadDataSource(True)
            m_FltMaxMeasureArea.LoadDataSource(True)
            m_FltRoofArea.LoadDataSource(True)
            m_ListExistingRoofColor.LoadDataSource(True)
            m_StrRoofColorProgram.LoadDataSource(True)
            m_ListProgramRoofColor.LoadDataSource(True)
            m_ListProposedRoofColor.LoadDataSource(True)
            ' The call passes Nothing as sender, and the override above has an empty body.
            Me.RefreshEnabledStatus(Nothing)

        End Sub

    End Class

    ''' <summary>
    ''' Represents the DEER BDE_RoofCeilingInsulation measure.
    ''' </summary>
    Public Class BDE_RoofCeilingInsulation
        Inherits Measure

        Dim m_FltRoofArea As DataItemFlt
        ''' <summary>
        ''' The array's upper bound is the value of MeasureRun.Proposed, so the array is indexed
        ''' directly by run.
        ''' </summary>
        Dim m_RayFltRoofOverallRVal(MeasureRun.Proposed) As DataItemFlt

        ''' <summary>
        ''' Creates new BDE_RoofCeilingInsulation measure.
        ''' </summary>
        Public Sub New()

            MyBase.New(MeasureCategory.BuildingEnvelope, MeasureID.ID_BDE_RoofCeilingInsulation)

            ' Items are created directly here, without AddDataItem, unlike in BDE_CoolRoof.
            m_FltRoofArea = New DataItemFlt("DEERProto:RoofArea", m_Rule)

            For Run As MeasureRun = MeasureRun.Min To MeasureRun.Proposed
                ' One R-value item is created per run from Min through Proposed, all sharing one
                ' key and differing only by run.
                m_RayFltRoofOverallRVal(Run) = New DataItemFlt("DEERProto:RoofOverallRVal", m_Rule, Nothing, Nothing, Run)
            Next
            ' The area and every run slot are filled before this call, and LoadDataSource
            ' dereferences each of them.
            LoadDataSource()

        End Sub

#Region " Property definitions "

        Public ReadOnly Property FltRoofArea() As DataItemFlt
            Get
                Return m_FltRoofArea
            End Get
        End Property
        ''' <summary>
        ''' As the default property, it lets callers write measure(run). A run outside the array
        ''' bounds raises IndexOutOfRangeException.
        ''' </summary>
        Default Public ReadOnly Property RayFltRoofOverallRVal(ByVal Run As MeasureRun) As DataItemFlt
            Get
                Return m_RayFltRoofOverallRVal(Run)
            End Get
        End Property

#End Region

        ' BDE_RoofCeilingInsulation has no enabled parameters
        Public Overrides Sub RefreshEnabledStatus(ByRef sender As DataItem)

        End Sub

        ''' <summary>
        ''' Validates this <c>Measure</c>
        ''' </summary>
        Public Overrides Sub Validate()

            ' Only the base checks apply, and no area or R-value range is checked.
            MyBase.Validate()

        End Sub

        ''' <summary>
        ''' Loads the data source for each <c>DataItem</c> this <c>Measure</c> contains.
        ''' </summary>
        Public Overrides Sub LoadDataSource()

            ' The load order matches creation order: area first, then each run from Min through
            ' Proposed.
            m_FltRoofArea.LoadDataSource(True)
            For Run As MeasureRun = MeasureRun.Min To MeasureRun.Proposed
                m_RayFltRoofOverallRVal(Run).LoadDataSource(True)
            Next

        End Sub

    End Class

End Namespace
