' Collects the inputs for one building stage (project name, location, building type, vintage, HVAC
' system, and primary and secondary sizes and floor counts) as data items added in a fixed order.
' The constructor passes each item the previously added one as a constructor argument, so the
' items form a chain that starts at the project name. Client edits arrive in OnChangeMadeByClient,
' which may reset the vintage, recomputes which inputs are enabled through RefreshEnabledStatus,
' and marks the stage data dirty for inputs that affect results. LoadDataSource loads with change
' processing suspended and then refreshes enabled states. Validate enforces the required
' selections and per-building-type area limits by throwing DataValidationException.
Imports System.ComponentModel
Imports EngageAPI.Data

Namespace Stages
''' <summary>
''' Stage whose data items are built in the constructor and exposed through read-only properties;
''' enabled states and validation are derived from the current item values.
''' </summary>
Public Class BuildingSpecifications
    Inherits BuildingStage


    Sub New(ByRef Project As BuildingProject)
        ' The base stage is constructed with the stage key and the owning project before any item
        ' is added, since every item below takes Me.StageRule.
        MyBase.New("DEER_ProtoSelectionInput", Project)
        AddDataItem(m_StrProjectName, New DataItemStr("Engage:Name", Me.StageRule))

        ' From here each item receives the item added just before it as its third argument:
        ' location type follows project name, location follows location type, and so on.
        ' Reordering or inserting an item means updating the next item's argument too.
        AddDataItem(m_ListLocationType, New DataItemList("DEERProto:LocationType", Me.StageRule, m_StrProjectName))
        AddDataItem(m_ListLocation, New DataItemList("DEERProto:Location", Me.StageRule, m_ListLocationType))
        AddDataItem(m_ListBuildingType, New DataItemList("DEERProto:BldgType", Me.StageRule, m_ListLocation))
        AddDataItem(m_ListVintage, New DataItemList("DEERProto:Vintage", Me.StageRule, m_ListBuildingType))
        AddDataItem(m_IntAllowHVACDownsizing, New DataItemInt("DEERProto:AllowHVACResize", Me.StageRule, m_ListVintage))
        AddDataItem(m_ListHVACSystem, New DataItemList("DEERProto:MsrPrototype", Me.StageRule, m_IntAllowHVACDownsizing))
        AddDataItem(m_FltPrimaryBuildingSize, New DataItemFlt("DEERProto:SPCInp_BldgSize", Me.StageRule, m_ListHVACSystem))
        AddDataItem(m_IntPrimaryNumFloors, New DataItemInt("DEERProto:SPCInp_NumFlrs", Me.StageRule, m_FltPrimaryBuildingSize))
        AddDataItem(m_FltSecondaryBuildingSize, New DataItemFlt("DEERProto:SPCInp_SecBldgSize", Me.StageRule, m_IntPrimaryNumFloors))
        AddDataItem(m_IntSecondaryNumFloors, New DataItemInt("DEERProto:SPCInp_SecNumFlrs", Me.StageRule, m_FltSecondaryBuildingSize))

        ' The four flag items use the same key and differ only by the last argument (0 to 3). The
        ' chain continues from the secondary floor count through flags 1 to 4 in sequence.
        AddDataItem(m_IntSPCInputFlags1, New DataItemInt("DEERProto:SPCInputFlags", Me.StageRule, m_IntSecondaryNumFloors, 0, 0))
        AddDataItem(m_IntSPCInputFlags2, New DataItemInt("DEERProto:SPCInputFlags", Me.StageRule, m_IntSPCInputFlags1, 0, 1))
        AddDataItem(m_IntSPCInputFlags3, New DataItemInt("DEERProto:SPCInputFlags", Me.StageRule, m_IntSPCInputFlags2, 0, 2))
        AddDataItem(m_IntSPCInputFlags4, New DataItemInt("DEERProto:SPCInputFlags", Me.StageRule, m_IntSPCInputFlags3, 0, 3))
        ' The label items also share one key, with last arguments 0 to 5. Each label is chained to
        ' a flag item rather than to the previous label: labels 1 to 4 follow flags 1 to 4, label
        ' 5 follows flag 2 and label 6 follows flag 4.
        AddDataItem(m_StrSPCInputLabels1, New DataItemStr("DEERProto:SPCInputLabels", Me.StageRule, m_IntSPCInputFlags1, 0, 0))
        ' The default is assigned after AddDataItem has received the item. Labels 5 and 6 get no
        ' default here.
        m_StrSPCInputLabels1.DefaultValue = "Primary Building Area:"
        AddDataItem(m_StrSPCInputLabels2, New DataItemStr("DEERProto:SPCInputLabels", Me.StageRule, m_IntSPCInputFlags2, 0, 1))
        ' The units items are plain static values built directly, not passed to AddDataItem, so
        ' they are not part of the chain; only their Enabled flag is changed later.
        m_StrPrimaryBuildingSizeUnits = New DataItemStatic("ft2")
        m_StrSPCInputLabels2.DefaultValue = "Primary Number of Floors:"
        AddDataItem(m_StrSPCInputLabels3, New DataItemStr("DEERProto:SPCInputLabels", Me.StageRule, m_IntSPCInputFlags3, 0, 2))
        AddDataItem(m_StrSPCInputLabels5, New DataItemStr("DEERProto:SPCInputLabels", Me.StageRule, m_IntSPCInputFlags2, 0, 4))
        m_StrSPCInputLabels3.DefaultValue = "Secondary Building Area:"
        m_StrSecondaryBuildingSizeUnits = New DataItemStatic("ft2")
        AddDataItem(m_StrSPCInputLabels4, New DataItemStr("DEERProto:SPCInputLabels", Me.StageRule, m_IntSPCInputFlags4, 0, 3))
        m_StrSPCInputLabels4.DefaultValue = "Secondary Number of Floors:"
        AddDataItem(m_StrSPCInputLabels6, New DataItemStr("DEERProto:SPCInputLabels", Me.StageRule, m_IntSPCInputFlags4, 0, 5))
    End Sub

    ''' <summary>
    ''' WithEvents fields hold the items created in the constructor; each stays Nothing until the
    ''' constructor has run.
    ''' </summary>
    Private WithEvents m_StrProjectName As DataItemStr
    Private WithEvents m_ListLocationType As DataItemList
    Private WithEvents m_ListLocation As DataItemList
    Private WithEvents m_ListBuildingType As DataItemList
    Private WithEvents m_ListVintage As DataItemList
    Private WithEvents m_ListHVACSystem As DataItemList
    Private WithEvents m_IntAllowHVACDownsizing As DataItemInt

    Private WithEvents m_FltPrimaryBuildingSize As DataItemFlt
    Private WithEvents m_IntPrimaryNumFloors As DataItemInt
    Private WithEvents m_FltSecondaryBuildingSize As DataItemFlt
    Private WithEvents m_IntSecondaryNumFloors As DataItemInt

    Private WithEvents m_StrSPCInputLabels1 As DataItemStr
    Private WithEvents m_IntSPCInputFlags1 As DataItemInt
    Private WithEvents m_StrSPCInputLabels2 As DataItemStr
    Private WithEvents m_IntSPCInputFlags2 As DataItemInt
    Private WithEvents m_StrSPCInputLabels3 As DataItemStr
    Private WithEvents m_IntSPCInputFlags3 As DataItemInt
    Private WithEvents m_StrSPCInputLabels4 As DataItemStr
    Private WithEvents m_IntSPCInputFlags4 As DataItemInt

    ''' <summary>
    ''' Declared without WithEvents, unlike the other item fields.
    ''' </summary>
    Private m_StrPrimaryBuildingSizeUnits As DataItemStatic
    Private m_StrSecondaryBuildingSizeUnits As DataItemStatic
    Private WithEvents m_StrSPCInputLabels5 As DataItemStr
    Private WithEvents m_StrSPCInputLabels6 As DataItemStr

    Public ReadOnly Property StrProjectName As DataItemStr
        Get
            Return Me.m_StrProjectName
        End Get
    End Property


    Public ReadOnly Property ListLocationType() As DataItemList
        Get
            Return Me.m_ListLocationType
        End Get
    End Property
    Public ReadOnly Property ListLocation() As DataItemList
        Get
            Return Me.m_ListLocation
        End Get
    End Property
    Public ReadOnly Property ListBuildingType() As DataItemList
        Get
            Return Me.m_ListBuildingType
        End Get
    End Property
    Public ReadOnly Property ListVintage() As DataItemList
        Get
            Return Me.m_ListVintage
        End Get
    End Property
    Public ReadOnly Property ListHVACSystem As DataItemList
        Get
            Return Me.m_ListHVACSystem
        End Get
    End Property

    Public ReadOnly Property IntAllowHVACDownsizing As DataItemInt
        Get
            Return Me.m_IntAllowHVACDownsizing
        End Get
    End Property
    Public ReadOnly Property FltPrimaryBuildingSize As DataItemFlt
        Get
            Return Me.m_FltPrimaryBuildingSize
        End Get
    End Property
    Public ReadOnly Property IntPrimaryNumFloors As DataItemInt
        Get
            Return Me.m_IntPrimaryNumFloors
        End Get
    End Property
    Public ReadOnly Property FltSecondaryBuildingSize As DataItemFlt
        Get
            Return Me.m_FltSecondaryBuildingSize
        End Get
    End Property
    Public ReadOnly Property IntSecondaryNumFloors As DataItemInt
        Get
            Return Me.m_IntSecondaryNumFloors
        End Get
    End Property

    Public ReadOnly Property SPCInputLabels1 As DataItemStr
        Get
            Return Me.m_StrSPCInputLabels1
        End Get
    End Property

    Public ReadOnly Property SPCInputFlags1 As DataItemInt
        Get
            Return Me.m_IntSPCInputFlags1
        End Get
    End Property

    Public ReadOnly Property SPCInputLabels2 As DataItemStr
        Get
            Return Me.m_StrSPCInputLabels2
        End Get
    End Property

    Public ReadOnly Property SPCInputFlags2 As DataItemInt
        Get
            Return Me.m_IntSPCInputFlags2
        End Get
    End Property

    Public ReadOnly Property SPCInputLabels3 As DataItemStr
        Get
            Return Me.m_StrSPCInputLabels3
        End Get
    End Property

    Public ReadOnly Property SPCInputFlags3 As DataItemInt
        Get
            Return Me.m_IntSPCInputFlags3
        End Get
    End Property

    Public ReadOnly Property SPCInputLabels4 As DataItemStr
        Get
            Return Me.m_StrSPCInputLabels4
        End Get
    End Property

    Public ReadOnly Property SPCInputFlags4 As DataItemInt
        Get
            Return Me.m_IntSPCInputFlags4
        End Get
    End Property

    ''' <summary>
    ''' Returns the static "ft2" units item; RefreshEnabledStatus enables it only while the primary
    ''' size is above zero.
    ''' </summary>
    Public ReadOnly Property StrPrimaryBuildingSizeUnits As DataItemStatic
        Get
            Return Me.m_StrPrimaryBuildingSizeUnits
        End Get
    End Property
    Public ReadOnly Property StrSecondaryBuildingSizeUnits As DataItemStatic
        Get
            Return Me.m_StrSecondaryBuildingSizeUnits
        End Get
    End Property
    ''' <summary>
    ''' Label 5 carries no default and shares its enabled state with the primary floor count input.
    ''' </summary>
    Public ReadOnly Property SPCInputLabels5 As DataItemStr
        Get
            Return Me.m_StrSPCInputLabels5
        End Get
    End Property

    Public ReadOnly Property SPCInputLabels6 As DataItemStr
        Get
            Return Me.m_StrSPCInputLabels6
        End Get
    End Property


    Private m_validateImmediate As Boolean = False

    Public Property ValidateImmediate() As Boolean
        Get
            Return Me.m_validateImmediate
        End Get
        Set(value As Boolean)
            Me.m_validateImmediate = value
        End Set
    End Property

    Private m_validator As IDataValidator
    Public Property Validator() As IDataValidator
        Get
            Return Me.m_validator
        End Get
        Set(ByVal value As IDataValidator)
            Me.m_validator = value
        End Set
    End Property


    ''' <summary>
    ''' Called for an edit made by the client; sender must be a DataItem, or the CType cast throws
    ''' InvalidCastException.
    ''' </summary>
    Public Overrides Sub OnChangeMadeByClient(sender As Object, e As System.ComponentModel.PropertyChangedEventArgs)
        Dim paramName As String = CType(sender, EngageAPI.Data.DataItem).Name
        ' A new building type clears the vintage selection before enabled states are recomputed.
        ' Because of this, vintage-dependent inputs such as the HVAC system are disabled until a
        ' vintage is chosen again.
        If (paramName = "DEERProto:BldgType") Then m_ListVintage.SelectedIValue = 0
        ' Runs for every edited item, including ones that don't mark the stage dirty.
        Me.RefreshEnabledStatus(sender)
        Select Case paramName
            ' Only these keys set m_StageDataDirty. Edits to the project name, location type, HVAC
            ' downsizing flag, or the flag and label items change enabled states but leave the
            ' dirty flag as it was.
            Case "DEERProto:Location",
                "DEERProto:BldgType",
                "DEERProto:Vintage",
                "DEERProto:MsrPrototype",
                "DEERProto:SPCInp_BldgSize",
                "DEERProto:SPCInp_NumFlrs",
                "DEERProto:SPCInp_SecBldgSize",
                "DEERProto:SPCInp_SecNumFlrs"

                'note can modify this list to specify what SP requres a recalculation 
                Me.m_StageDataDirty = True
        End Select
    End Sub

    ''' <summary>
    ''' Recomputes every Enabled flag from current selections and values. It ignores sender, so any
    ''' item, or Nothing, gives the same result.
    ''' </summary>
    Public Overrides Sub RefreshEnabledStatus(ByRef sender As DataItem)

        ' While processing is suspended, nothing is updated; callers such as LoadDataSource must
        ' call this again after resuming.
        If Not Me.IsChangeProcessingSuspended Then 'Check if change processing is suspended (manual refresher)
            ' Index 0 counts as no selection, matching Validate, which also rejects index 0.
            Me.ListBuildingType.Enabled = (Me.m_ListLocation.SelectedIndex > 0)
            Me.m_ListVintage.Enabled = (Me.ListLocation.SelectedIndex > 0 AndAlso Me.ListBuildingType.SelectedIndex > 0)
            ' The downsizing option needs an enabled vintage at index 5 or above. For example,
            ' vintage index 4 leaves it disabled even when location and building type are chosen.
            Me.m_IntAllowHVACDownsizing.Enabled = (Me.m_ListVintage.Enabled AndAlso Me.ListVintage.SelectedIndex > 4)
            ' Unlike the vintage rule, this one does not check the location index.
            Me.m_ListHVACSystem.Enabled = (Me.m_ListVintage.SelectedIndex > 0 AndAlso Me.ListBuildingType.SelectedIndex > 0)
            ' The size and floor inputs are driven by the flag values. A flag of 0 disables the
            ' matching input even if it already holds a value.
            Me.m_FltPrimaryBuildingSize.Enabled = (Me.SPCInputFlags1.Value > 0)
            ' Units follow the entered size, not the flag. A size of 0 hides "ft2" while the size
            ' input itself may still be enabled.
            Me.m_StrPrimaryBuildingSizeUnits.Enabled = (Me.m_FltPrimaryBuildingSize.Value > 0)         'm_StrPrimaryBuildingSizeUnits is a statuc item with no data base value
            Me.m_IntPrimaryNumFloors.Enabled = (Me.SPCInputFlags2.Value > 0)
            Me.m_FltSecondaryBuildingSize.Enabled = (Me.SPCInputFlags3.Value > 0)
            Me.m_StrSecondaryBuildingSizeUnits.Enabled = (Me.m_FltSecondaryBuildingSize.Value > 0)
            Me.m_IntSecondaryNumFloors.Enabled = (Me.SPCInputFlags4.Value > 0)
            ' Labels copy the enabled state just computed for their input, so these lines must
            ' stay after the input lines above.
            Me.m_StrSPCInputLabels1.Enabled = Me.m_FltPrimaryBuildingSize.Enabled
            Me.m_StrSPCInputLabels2.Enabled = Me.m_IntPrimaryNumFloors.Enabled
            Me.m_StrSPCInputLabels3.Enabled = Me.m_FltSecondaryBuildingSize.Enabled
            Me.m_StrSPCInputLabels4.Enabled = Me.m_IntSecondaryNumFloors.Enabled
            ' Labels 5 and 6 follow the primary and secondary floor counts, as their constructor
            ' chaining to flags 2 and 4 suggests.
            Me.m_StrSPCInputLabels5.Enabled = Me.m_IntPrimaryNumFloors.Enabled
            Me.m_StrSPCInputLabels6.Enabled = Me.m_IntSecondaryNumFloors.Enabled

        End If
    End Sub

    ''' <summary>
    ''' Only the project name, the head of the item chain, is loaded directly, with processing
    ''' suspended so the load doesn't trigger per-item change handling.
    ''' </summary>
    Public Overrides Sub LoadDataSource()
        Me.SuspendChangeProcessing()
        Me.m_StrProjectName.LoadDataSource(True)
        Me.ResumeChangeProcessing()
        ' Must come after ResumeChangeProcessing; while suspended, RefreshEnabledStatus would do
        ' nothing.
        Me.RefreshEnabledStatus(Nothing)
    End Sub

    ''' <summary>
    ''' Runs the base checks first, then throws DataValidationException at the first failed rule. If
    ''' it returns normally, the stage is valid.
    ''' </summary>
    Public Overrides Sub Validate()
        MyBase.Validate()
        Dim Area, SecArea As Double
        Dim ProjType As Integer
        Dim NumFlrs, SecNumFlrs As Integer

        ' Values are read before the selection checks below; the area rules use the building
        ' type's iValue, not its list index.
        ProjType = Me.m_ListBuildingType.SelectedItem.iValue
        Area = Me.m_FltPrimaryBuildingSize.Value
        NumFlrs = Me.m_IntPrimaryNumFloors.Value
        SecArea = Me.m_FltSecondaryBuildingSize.Value
        SecNumFlrs = Me.m_IntSecondaryNumFloors.Value

        ' Each of the three lists must have a selection beyond index 0, checked in this order.
        If Me.ListLocation.SelectedIndex <= 0 Then Throw New DataValidationException("Location must be selected")

        If Me.ListBuildingType.SelectedIndex <= 0 Then Throw New DataValidationException("Building Type  must be selected")

        If Me.ListVintage.SelectedIndex <= 0 Then Throw New DataValidationException("Vintage must be selected.")

        ' Building type values not listed here, such as 6 or 8, get no area or floor checks.
        ' Bounds are inclusive: for type 2, both 20,000 and 200,000 pass.
        Select Case ProjType
            Case 1 'Elem to Jr High Simple
                If Area < 5000 Then Throw New DataValidationException("Minimum building area cannot be less than 5,000 square feet")
                ' The per-floor check runs only for more than one floor. For example, 400,000 ft2
                ' on 2 floors is 200,000 per floor and fails, while the same area on 3 floors,
                ' about 133,333, passes. A single floor skips the check whatever its area.
                If NumFlrs > 1 Then If Area / NumFlrs > 160000 Then Throw New DataValidationException("Maximum area per floor cannot be more than 160,000 square feet")              'SP will use x+1 FA for greater than 100K sf FA

            Case 2 'High School
                If Area < 20000 Or Area > 200000 Then Throw New DataValidationException("Building area must be between 20,000 and 200,000 square feet")

            Case 3 'University Std
                If Area < 100000 Or Area > 400000 Then Throw New DataValidationException("Building area must be between 100,000 and 400,000 square feet")

            Case 4 'University Adv
                If Area < 100000 Or Area > 600000 Then Throw New DataValidationException("Building area must be between 100,000 and 600,000 square feet")

            Case 5 'University Campus
                'note that here, the "student union" is the secondary bldg type, ughh
                If Area < 640000 Or Area > 2500000 Then Throw New DataValidationException("Total Non-Dormitory area must be between 640,000 and 2,500,000 square feet")
                ' The secondary building is checked only for this type; its floor count is not
                ' read for any other case.
                If SecArea < 10000 Then Throw New DataValidationException("Minimum secondary building area cannot be less than 10,000 square feet")
                ' SecNumFlrs >= 1 keeps the division off zero. At this point SecArea >= 10000
                ' already holds because of the check above. Example: 170,000 ft2 on 2 floors is
                ' 85,000 per floor and fails.
                If SecNumFlrs >= 1 And SecArea >= 10000 Then If SecArea / SecNumFlrs > 80000 Then Throw New DataValidationException("Maximum area per floor cannot be more than 80,000 square feet")              'SP will use x+1 FA for greater than 100K sf FA

            Case 7 'Jail
                If Area < 100000 Or Area > 500000 Then Throw New DataValidationException("Building area must be between 100,000 and 500,000 square feet")

            Case 9 'Health Inpatient
                If Area < 20000 Then Throw New DataValidationException("Minimum building area cannot be less than 20,000 square feet")
                ' Example: 120,000 ft2 on 2 floors is 60,000 per floor and fails; on 3 floors it
                ' is 40,000 and passes.
                If NumFlrs > 1 Then If Area / NumFlrs > 58320 Then Throw New DataValidationException("Maximum area per floor cannot be more than 58,320 square feet")

            Case 10 'Health Outpatient
                'Check Area and number of floors to see if it qualifies as medical office building
                If Area < 15000 Then Throw New DataValidationException("Minimum building area cannot be less than 15,000 square feet")
                ' A single-floor outpatient building of any area at or above 15,000 ft2 passes,
                ' since the per-floor limit applies only above one floor.
                If NumFlrs > 1 Then If Area / NumFlrs > 40000 Then Throw New DataValidationException("Maximum area per floor cannot be more than 40,000 square feet")

            Case 11 'Lodging 
                If Area < 50000 Or Area > 500000 Then Throw New DataValidationException("Building area must be between 50,000 and 500,000 square feet")

            Case 12 'Warehouse
                If Area < 5000 Or Area > 1500000 Then Throw New DataValidationException("Building area must be between 5,000 and 1,500,000 square feet")

            Case 13 'Large Office
                ' Large and small office have only a lower bound, so any larger area passes.
                If Area < 20000 Then Throw New DataValidationException("Minimum building area cannot be less than 20,000 square feet")

            Case 14 'Small Office
                If Area < 2500 Then Throw New DataValidationException("Minimum building area cannot be less than 2,500 square feet")

            Case 15 'Restaurant
                If Area < 1000 Or Area > 10000 Then Throw New DataValidationException("Building area must be between 1,000 and 10,000 square feet")

            Case 16 'Retail
                If Area < 300 Or Area > 10000 Then Throw New DataValidationException("Building area must be between 300 and 10,000 square feet")

            Case 17 'Grocery 
                If Area < 10000 Then Throw New DataValidationException("Minimum building area cannot be less than 10,000 square feet")
                ' Example: 500,000 ft2 on 2 floors is 250,000 per floor and fails the 200,000
                ' limit.
                If NumFlrs > 1 Then If Area / NumFlrs > 200000 Then Throw New DataValidationException("Maximum area per floor cannot be more than 200,000 square feet")

            Case 18 'School K-8
                If Area < 35000 Or Area > 200000 Then Throw New DataValidationException("Building area must be between 35,000 and 200,000 square feet")

            Case 19 'Church
                If Area < 1000 Or Area > 40000 Then Throw New DataValidationException("Building area must be between 1,000 and 40,000 square feet")

            ' The range includes both 20 and 21, which share the same area limits.
            Case 20 To 21 'Health Large, Small    
                If Area < 1000 Or Area > 2500000 Then Throw New DataValidationException("Building area must be between 1,000 and 2,500,000 square feet")
        End Select

    End Sub


End Class
End Namespace
