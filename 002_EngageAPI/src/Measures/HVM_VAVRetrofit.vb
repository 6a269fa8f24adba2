' Builds the VAV retrofit measure as a set of data items: supply fan type lists and perimeter and
' core minimum flow values for base and measure cases, their labels, and a 20-row fan motor table
' of power and count with two sum items. The constructor creates the items and chains each motor
' row to the row after it. It attaches the sums to row 0, ties the two sums to each other, and
' then calls LoadDataSource. LoadDataSource loads values with change processing suspended and then
' calls RefreshEnabledStatus, which enables or disables the twelve measure items depending on
' whether the power sum is above zero.
Namespace Measures
Public Class HVM_VAVRetrofit
    Inherits Measure

    ''' <summary>
    ''' Sets the fan motor table to 20 rows, indexed 0 to 19. MaxIndex is kept by hand as MaxSize
    ''' minus 1, so the two values must change together.
    ''' </summary>
    Private Enum FanMotorTable
        MaxSize = 20
        MaxIndex = 19
    End Enum

    ''' <summary>
    ''' Every data item must exist before the final LoadDataSource call, because that call and
    ''' RefreshEnabledStatus use the fields directly and would fail on Nothing.
    ''' </summary>
    Public Sub New()
        MyBase.New(MeasureCategory.HVACMiscellaneous, MeasureID.ID_HVM_VAVRetrofit)

        '--------------------------------------
        'Find Perimeter and Core parameters
        m_LblMsrSupFanTypeBase = New EngageAPI.Data.DataItemStatic("Supply Fan Type:")
        m_LblMsrVAVMinFlw = New EngageAPI.Data.DataItemStatic("VAV Minimum Flow:")
        m_LblMsrPerimVAVMinFlw2 = New EngageAPI.Data.DataItemStatic("Perimeter Zones:")
        m_LblMsrCoreVAVMinFlw2 = New EngageAPI.Data.DataItemStatic("Core Zones:")

        ' These are the base-case items. The perimeter and core float items pass 0 in the argument
        ' that the motor loop fills with the row index.
        AddDataItem(m_LstMsrSupFanTypeBase, New EngageAPI.Data.DataItemList("DEERProto:MsrSupFanTypeBase", m_Rule))
        AddDataItem(m_FltMsrPerimVAVMinFlw1, New EngageAPI.Data.DataItemFlt("DEERProto:MsrPerimVAVMinFlw", m_Rule, Nothing, 0, 0, 1))
        AddDataItem(m_FltMsrCoreVAVMinFlw1, New EngageAPI.Data.DataItemFlt("DEERProto:MsrCoreVAVMinFlw", m_Rule, Nothing, 0, 0, 1))

        m_LblMsrPerimVAVMinFlw1 = New EngageAPI.Data.DataItemStatic("Perimeter Zones:")
        m_LblMsrCoreVAVMinFlw1 = New EngageAPI.Data.DataItemStatic("Core Zones:")
        AddDataItem(m_LstMsrSupFanTypeMsr, New EngageAPI.Data.DataItemList("DEERProto:MsrSupFanTypeMsr", m_Rule))
        ' The measure-case items reuse the same keys as the base-case perimeter and core items.
        ' They differ only in that row argument, 1 instead of 0, so each key holds two values.
        AddDataItem(m_FltMsrPerimVAVMinFlw2, New EngageAPI.Data.DataItemFlt("DEERProto:MsrPerimVAVMinFlw", m_Rule, Nothing, 0, 1, 1))
        AddDataItem(m_FltMsrCoreVAVMinFlw2, New EngageAPI.Data.DataItemFlt("DEERProto:MsrCoreVAVMinFlw", m_Rule, Nothing, 0, 1, 1))

        '---------------------------------------------------------------------------------------
        'Motor table sum calculations            
        m_LblVMtr_CountSum = New EngageAPI.Data.DataItemStatic("Total Fan Motor Count:")
        m_LblVMtr_HPxCntSum = New EngageAPI.Data.DataItemStatic("Total Fan Motor Power:")

        ' These hold the row built in the previous pass. They start as Nothing, so the first row
        ' built, row 19, gets no next item.
        Dim NextMtrCount As System.ComponentModel.INotifyPropertyChanged = Nothing
        Dim NextMtrPower As System.ComponentModel.INotifyPropertyChanged = Nothing
        ' The loop runs from 19 down to 0, so row idx+1 already exists when row idx is created and
        ' given it. At idx = 18 the next items are row 19's; at idx = 0 they are row 1's. Reading
        ' m_IntMtrCount(idx + 1) back depends on AddDataItem having filled that field.
        For idx As Int16 = FanMotorTable.MaxIndex To 0 Step -1
            If idx < FanMotorTable.MaxIndex Then
                NextMtrCount = m_IntMtrCount(idx + 1)
                NextMtrPower = m_FltMtrPower(idx + 1)
            End If

            AddDataItem(m_FltMtrPower(idx), New EngageAPI.Data.DataItemFlt("DEERProto:VMtr_HP", m_Rule, NextMtrPower, 0, idx, 2))
            AddDataItem(m_IntMtrCount(idx), New EngageAPI.Data.DataItemInt("DEERProto:VMtr_Count", m_Rule, NextMtrCount, 0, idx))
        Next idx
        ' Each sum is given only row 0, the start of the chain, rather than all 20 rows. The power
        ' sum takes m_FltMtrPower(0) and the count sum takes m_IntMtrCount(0).
        AddDataItem(m_FltVMtr_HPxCntSum, New EngageAPI.Data.DataItemFlt("DEERProto:VMtr_HPxCntSum", m_Rule, m_FltMtrPower(0), 0, 0, 1))
        AddDataItem(m_FltVMtr_CountSum, New EngageAPI.Data.DataItemFlt("DEERProto:VMtr_CountSum", m_Rule, m_IntMtrCount(0)))

        '---------------------------------------------------------------------------------------
        'Register dependencies among power and count data items...        
        m_FltVMtr_CountSum.RegisterDependency(New System.ComponentModel.INotifyPropertyChanged() {Me.m_FltVMtr_HPxCntSum})
        m_FltVMtr_HPxCntSum.RegisterDependency(New System.ComponentModel.INotifyPropertyChanged() {Me.m_FltVMtr_CountSum})

        LoadDataSource()
    End Sub

    Public ReadOnly Property LblMsrSupFanTypeBase() As EngageAPI.Data.DataItemStatic
        Get
            Return Me.m_LblMsrSupFanTypeBase
        End Get
    End Property

    Public ReadOnly Property LblMsrVAVMinFlw() As EngageAPI.Data.DataItemStatic
        Get
            Return Me.m_LblMsrVAVMinFlw
        End Get
    End Property

    Public ReadOnly Property LblMsrPerimVAVMinFlw1() As EngageAPI.Data.DataItemStatic
        Get
            Return Me.m_LblMsrPerimVAVMinFlw1
        End Get
    End Property

    Public ReadOnly Property LblMsrCoreVAVMinFlw1() As EngageAPI.Data.DataItemStatic
        Get
            Return Me.m_LblMsrCoreVAVMinFlw1
        End Get
    End Property

    Public ReadOnly Property LstMsrSupFanTypeBase() As EngageAPI.Data.DataItemList
        Get
            Return Me.m_LstMsrSupFanTypeBase
        End Get
    End Property

    Public ReadOnly Property FltMsrPerimVAVMinFlw1() As EngageAPI.Data.DataItemFlt
        Get
            Return Me.m_FltMsrPerimVAVMinFlw1
        End Get
    End Property

    Public ReadOnly Property FltMsrCoreVAVMinFlw1() As EngageAPI.Data.DataItemFlt
        Get
            Return Me.m_FltMsrCoreVAVMinFlw1
        End Get
    End Property

    Public ReadOnly Property LblMsrPerimVAVMinFlw2() As EngageAPI.Data.DataItemStatic
        Get
            Return Me.m_LblMsrPerimVAVMinFlw2
        End Get
    End Property

    Public ReadOnly Property LblMsrCoreVAVMinFlw2() As EngageAPI.Data.DataItemStatic
        Get
            Return Me.m_LblMsrCoreVAVMinFlw2
        End Get
    End Property

    Public ReadOnly Property LstMsrSupFanTypeMsr() As EngageAPI.Data.DataItemList
        Get
            Return Me.m_LstMsrSupFanTypeMsr
        End Get
    End Property

    Public ReadOnly Property FltMsrPerimVAVMinFlw2() As EngageAPI.Data.DataItemFlt
        Get
            Return Me.m_FltMsrPerimVAVMinFlw2
        End Get
    End Property

    Public ReadOnly Property FltMsrCoreVAVMinFlw2() As EngageAPI.Data.DataItemFlt
        Get
            Return Me.m_FltMsrCoreVAVMinFlw2
        End Get
    End Property

    Public ReadOnly Property LblVMtr_CountSum() As EngageAPI.Data.DataItemStatic
        Get
            Return Me.m_LblVMtr_CountSum
        End Get
    End Property

    Public ReadOnly Property LblVMtr_HPxCntSum() As EngageAPI.Data.DataItemStatic
        Get
            Return Me.m_LblVMtr_HPxCntSum
        End Get
    End Property

    '-------------------------------------------------------------------------------------
    'Fan Motor Table    
    Public ReadOnly Property MaxMotorTableSize() As Integer
        Get
            ' Returns 20, the row count. Loops over rows should stop at MaxMotorTableIndex (19),
            ' because the backing arrays also have an unfilled slot 20.
            Return FanMotorTable.MaxSize
        End Get
    End Property

    Public ReadOnly Property MaxMotorTableIndex() As Integer
        Get
            Return FanMotorTable.MaxIndex
        End Get
    End Property

    ''' <summary>
    ''' This is the default property, so measure(3) returns the count item of row 3. Index 20 is
    ''' inside the array bounds but returns Nothing; an index below 0 or above 20 throws.
    ''' </summary>
    Default Public Property IntMtrCount(ByVal idx As Int16) As EngageAPI.Data.DataItemInt
        Get
            Return Me.m_IntMtrCount(idx)
        End Get
        Set(ByVal Value As EngageAPI.Data.DataItemInt)
            ' Only the array slot is replaced. The next-row link and the sum wiring made in the
            ' constructor are not redone for the new item.
            m_IntMtrCount(idx) = Value
        End Set
    End Property
    Public Property FltMtrPower(ByVal idx As Int16) As EngageAPI.Data.DataItemFlt
        Get
            Return Me.m_FltMtrPower(idx)
        End Get
        Set(ByVal Value As EngageAPI.Data.DataItemFlt)
            ' As with the count setter, only the slot changes; the constructor's chain is not
            ' rebuilt around the new power item.
            m_FltMtrPower(idx) = Value
        End Set
    End Property

    '-------------------------------------------------------------------------------------
    'Fan Motor table sums
    Public ReadOnly Property FltVMtr_CountSum() As EngageAPI.Data.DataItemFlt
        Get
            Return Me.m_FltVMtr_CountSum
        End Get
    End Property

    Public ReadOnly Property FltVMtr_HPxCntSum() As EngageAPI.Data.DataItemFlt
        Get
            Return Me.m_FltVMtr_HPxCntSum
        End Get
    End Property

    ''' <summary>
    ''' Enables the measure's twelve labels and inputs only when total fan motor power is above
    ''' zero: a power sum of 0 disables them all, and 7.5 enables them. The sum labels and motor
    ''' rows are never changed here, and sender is not read.
    ''' </summary>
    Public Overrides Sub RefreshEnabledStatus(ByRef sender As EngageAPI.Data.DataItem)
        ' Returns without changing anything while processing is suspended. LoadDataSource calls
        ' this method again after resuming.
        If Me.IsChangeProcessingSuspended Then Return
        Dim valEnabled As Boolean = (Me.m_FltVMtr_HPxCntSum.Value > 0)
        Me.m_LblMsrSupFanTypeBase.Enabled = valEnabled
        Me.m_LblMsrVAVMinFlw.Enabled = valEnabled
        Me.m_LblMsrPerimVAVMinFlw2.Enabled = valEnabled
        Me.m_LblMsrCoreVAVMinFlw2.Enabled = valEnabled
        Me.m_LstMsrSupFanTypeBase.Enabled = valEnabled
        Me.m_FltMsrPerimVAVMinFlw1.Enabled = valEnabled
        Me.m_FltMsrCoreVAVMinFlw1.Enabled = valEnabled
        Me.m_LblMsrPerimVAVMinFlw1.Enabled = valEnabled
        Me.m_LblMsrCoreVAVMinFlw1.Enabled = valEnabled
        Me.m_LstMsrSupFanTypeMsr.Enabled = valEnabled
        Me.m_FltMsrPerimVAVMinFlw2.Enabled = valEnabled
        Me.m_FltMsrCoreVAVMinFlw2.Enabled = valEnabled

    End Sub

    Public Overrides Sub Validate()
        MyBase.Validate()
    End Sub

    ''' <summary>
    ''' While processing is suspended, RefreshEnabledStatus returns at once, so the enabled state is
    ''' worked out once at the end rather than after each load.
    ''' </summary>
    Public Overrides Sub LoadDataSource()
        SuspendChangeProcessing()
        m_LstMsrSupFanTypeBase.LoadDataSource(True)
        m_FltMsrPerimVAVMinFlw1.LoadDataSource(True)
        m_FltMsrCoreVAVMinFlw1.LoadDataSource(True)
        m_LstMsrSupFanTypeMsr.LoadDataSource(True)
        m_FltMsrPerimVAVMinFlw2.LoadDataSource(True)
        m_FltMsrCoreVAVMinFlw2.LoadDataSource(True)
        ' Of the motor table, only row 19, the row built with no next item, is loaded here. Rows 0
        ' to 18 are not loaded directly.
        m_IntMtrCount(FanMotorTable.MaxIndex).LoadDataSource(True)
        m_FltMtrPower(FanMotorTable.MaxIndex).LoadDataSource(True)
        ResumeChangeProcessing()
        ' This call must come after ResumeChangeProcessing. Made while still suspended, it would
        ' return before setting any Enabled flag.
        RefreshEnabledStatus(Nothing)
    End Sub

    Private m_LblMsrSupFanTypeBase As EngageAPI.Data.DataItemStatic

    Private m_LblMsrVAVMinFlw As EngageAPI.Data.DataItemStatic


    ''' <summary>
    ''' DEERProto:MsrPerimVAVMinFlw
    ''' </summary>
    Private m_LblMsrPerimVAVMinFlw1 As EngageAPI.Data.DataItemStatic

    ''' <summary>
    ''' DEERProto:MsrCoreVAVMinFlw
    ''' </summary>
    Private m_LblMsrCoreVAVMinFlw1 As EngageAPI.Data.DataItemStatic


    Private WithEvents m_LstMsrSupFanTypeBase As EngageAPI.Data.DataItemList

    ''' <summary>
    ''' DEERProto:MsrPerimVAVMinFlw
    ''' </summary>
    Private WithEvents m_FltMsrPerimVAVMinFlw1 As EngageAPI.Data.DataItemFlt

    ''' <summary>
    ''' DEERProto:MsrCoreVAVMinFlw
    ''' </summary>
    Private WithEvents m_FltMsrCoreVAVMinFlw1 As EngageAPI.Data.DataItemFlt


    Private m_LblMsrPerimVAVMinFlw2 As EngageAPI.Data.DataItemStatic
    Private m_LblMsrCoreVAVMinFlw2 As EngageAPI.Data.DataItemStatic

    Private WithEvents m_LstMsrSupFanTypeMsr As EngageAPI.Data.DataItemList

    ''' <summary>
    ''' DEERProto:MsrPerimVAVMinFlw
    ''' </summary>
    Private WithEvents m_FltMsrPerimVAVMinFlw2 As EngageAPI.Data.DataItemFlt

    ''' <summary>
    ''' DEERProto:MsrCoreVAVMinFlw
    ''' </summary>
    Private WithEvents m_FltMsrCoreVAVMinFlw2 As EngageAPI.Data.DataItemFlt


    Private m_LblVMtr_CountSum As EngageAPI.Data.DataItemStatic
    Private m_LblVMtr_HPxCntSum As EngageAPI.Data.DataItemStatic
    ''' <summary>
    ''' The upper bound is MaxSize, so each array has 21 slots, 0 to 20. The constructor fills 0 to
    ''' 19, and slot 20 stays Nothing.
    ''' </summary>
    Private m_IntMtrCount(FanMotorTable.MaxSize) As EngageAPI.Data.DataItemInt
    Private m_FltMtrPower(FanMotorTable.MaxSize) As EngageAPI.Data.DataItemFlt

    Private WithEvents m_FltVMtr_CountSum As EngageAPI.Data.DataItemFlt
    Private WithEvents m_FltVMtr_HPxCntSum As EngageAPI.Data.DataItemFlt

End Class
End Namespace
