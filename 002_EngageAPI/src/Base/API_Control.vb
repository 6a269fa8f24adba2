' Defines string keys that name components, rules and properties for the BDB layer, plus a decoder
' for its numeric status codes. Each component class pairs a Component name with a BDBID. The
' BDBID is that name followed by a colon, and every property key is the BDBID followed by the
' property name, so splitting a key at its colon recovers the component. BDBRule breaks this
' pattern: its Component value is the literal word, and its rule names carry no prefix. BDProperty
' turns a status integer into a readable name.
Namespace Base
    ''' <summary>
    ''' Holds rule names as bare strings with no BDBID; unlike the component classes below, none of
    ''' them carries a colon-separated prefix.
    ''' </summary>
    Public Class BDBRule
        ''' <summary>
        ''' The value is the literal text "Component", not a component name such as "HVACWiz" like
        ''' the Component constants of the other classes.
        ''' </summary>
        Public Const Component As String = "Component"

        'unclassified rules
        Public Const None As String = "None"
        ''' <summary>
        ''' Each value is spelled exactly like its constant's identifier, including case and
        ''' underscores, so the code name and the string are the same token; keep that match when
        ''' adding a rule.
        ''' </summary>
        Public Const DEER_ProtoSelectionInput As String = "DEER_ProtoSelectionInput"
        Public Const DEER_SetupNonSizingRun_UserDefine = "DEER_SetupNonSizingRun_UserDefine"
        Public Const Engage_MeasureAnalysisInitialization As String = "Engage_MeasureAnalysisInitialization"
        Public Const Msr_BaselineInput As String = "Msr_BaselineInput"
        Public Const Msr_HVACEquip_Defaulting As String = "Msr_HVACEquip_Defaulting"
        Public Const Msr_InvalidateResults As String = "Msr_InvalidateResults"
        Public Const Msr_MeasureInput As String = "Msr_MeasureInput"
        Public Const Msr_MeasureSymbolInit As String = "Msr_MeasureSymbolInit"
        Public Const Msr_ProtoSelectionPostInput As String = "Msr_ProtoSelectionPostInput"
        Public Const Msr_SetPrototypeMeasureCompatibility As String = "Msr_SetPrototypeMeasureCompatibility"
        Public Const SPC_MeasureInitialization As String = "SPC_MeasureInitialization"
        Public Const WizardInput As String = "WizardInput"
        Public Const WizardInput_PostDaylighting As String = "WizardInput_PostDaylighting"

        'There is no specific enum for BDB Rule components, they are hard-coded into the DLL.
    End Class

    ''' <summary>
    ''' As in every component class here, BDBID is Component plus ":" and each key is BDBID plus the
    ''' property name, e.g. Name = "HVACWiz:" + "Name" = "HVACWiz:Name".
    ''' </summary>
    Public Class BDBHVACWiz

        Public Const Component As String = "HVACWiz"
        'BDB master record id (for use with API_GetDouble for example)
        Public Const BDBID As String = "HVACWiz:"

        ''' <summary>
        ''' HVACWiz, ShellWiz and Engage each have a Name key; the strings stay distinct because the
        ''' component prefix differs even though the property part is the same.
        ''' </summary>
        Public Const Name As String = "HVACWiz:Name"
        Public Const EconomizerType As String = "HVACWiz:EconomizerType"

    End Class

    ''' <summary>
    ''' Keys for the MainWiz component; count keys such as NumSeasons sit beside list-style keys
    ''' such as SeasonLabels and SeasDateLabels, each addressed separately.
    ''' </summary>
    Public Class BDBMainWiz

        Public Const Component As String = "MainWiz"
        'BDB master record id (for use with API_GetDouble for example)
        Public Const BDBID As String = "MainWiz:"

        Public Const ActiveHoliday As String = "MainWiz:ActiveHoliday"
        Public Const BldgSeasons As String = "MainWiz:BldgSeasons"
        Public Const HolidayAvail As String = "MainWiz:HolidayAvail"
        Public Const HolidayChecked As String = "MainWiz:HolidayChecked"
        Public Const HolidayOrder As String = "MainWiz:HolidayOrder"
        Public Const NumDatePeriods As String = "MainWiz:NumDatePeriods"
        Public Const NumSeasons As String = "MainWiz:NumSeasons"
        Public Const SeasDateLabels As String = "MainWiz:SeasDateLabels"
        Public Const SeasonLabels As String = "MainWiz:SeasonLabels"
        ''' <summary>
        ''' The Sec and Ter start and end keys come in matching pairs; another season prefix would
        ''' need both a StartMoDa and an EndMoDa key to keep that pairing.
        ''' </summary>
        Public Const SecSeasEndMoDa As String = "MainWiz:SecSeasEndMoDa"
        Public Const SecSeasStartMoDa As String = "MainWiz:SecSeasStartMoDa"
        Public Const TerSeasEndMoDa As String = "MainWiz:TerSeasEndMoDa"
        Public Const TerSeasStartMoDa As String = "MainWiz:TerSeasStartMoDa"

    End Class

    ''' <summary>
    ''' Keys for the PrimWiz component, all in the "PrimWiz:" form.
    ''' </summary>
    Public Class BDBPrimWiz

        Public Const Component As String = "PrimWiz"
        'BDB master record id (for use with API_GetDouble for example)
        Public Const BDBID As String = "PrimWiz:"

        ''' <summary>
        ''' Chiller keys pair a value with a qualifier key: ChillerEff goes with ChillerEffUnits and
        ''' ChillerSize with ChillerSizeCateg, so the two are read and written as separate entries.
        ''' </summary>
        Public Const ChillerCompType As String = "PrimWiz:ChillerCompType"
        Public Const ChillerCount As String = "PrimWiz:ChillerCount"
        Public Const ChillerEff As String = "PrimWiz:ChillerEff"
        Public Const ChillerEffUnits As String = "PrimWiz:ChillerEffUnits"
        Public Const ChillerSize As String = "PrimWiz:ChillerSize"
        Public Const ChillerSizeCateg As String = "PrimWiz:ChillerSizeCateg"
        Public Const ChillerType As String = "PrimWiz:ChillerType"
        Public Const CondenserType As String = "PrimWiz:CondenserType"
        Public Const ShowChlrCompType As String = "PrimWiz:ShowChlrCompType"
        Public Const SpecifyChlrCap As String = "PrimWiz:SpecifyChlrCap"
        Public Const SqFtSrvdCHWCoils As String = "PrimWiz:SqFtSrvdCHWCoils"
        ''' <summary>
        ''' The WCond keys share one prefix; WCondTemperature and WCondTempLabel are separate keys,
        ''' so a value and its label text do not share an entry.
        ''' </summary>
        Public Const WCondCapControl As String = "PrimWiz:WCondCapControl"
        Public Const WCondTempCtrl As String = "PrimWiz:WCondTempCtrl"
        Public Const WCondTemperature As String = "PrimWiz:WCondTemperature"
        Public Const WCondTempLabel As String = "PrimWiz:WCondTempLabel"

    End Class

    ''' <summary>
    ''' Keys for the ShellWiz component.
    ''' </summary>
    Public Class BDBShellWiz

        Public Const Component As String = "ShellWiz"

        'BDB master record id (for use with API_GetDouble for example)
        Public Const BDBID As String = "ShellWiz:"

        ''' <summary>
        ''' OpenSeas and CloseSeas keys are numbered 1 to 3 and line up by number, so OpenSeas2
        ''' pairs with CloseSeas2; a fourth season would need both keys.
        ''' </summary>
        Public Const CloseSeas1 As String = "ShellWiz:CloseSeas1"
        Public Const CloseSeas2 As String = "ShellWiz:CloseSeas2"
        Public Const CloseSeas3 As String = "ShellWiz:CloseSeas3"
        Public Const Name As String = "ShellWiz:Name"
        Public Const OpenSeas1 As String = "ShellWiz:OpenSeas1"
        Public Const OpenSeas2 As String = "ShellWiz:OpenSeas2"
        Public Const OpenSeas3 As String = "ShellWiz:OpenSeas3"

    End Class

    ''' <summary>
    ''' Keys for the Engage component, which has only a Name key besides its BDBID.
    ''' </summary>
    Public Class BDBEngage

        Public Const Component As String = "Engage"

        'BDB master record id (for use with API_GetDouble for example)
        Public Const BDBID As String = "Engage:"

        Public Const Name As String = "Engage:Name"

    End Class

    ''' <summary>
    ''' Keys for the DEERProto component, the largest set here; every value starts with "DEERProto:"
    ''' and then repeats the constant's identifier.
    ''' </summary>
    Public Class BDBDEERProto

        Public Const Component As String = "DEERProto"

        'BDB master record id (for use with API_GetDouble for example)
        Public Const BDBID As String = "DEERProto:"

        Public Const AllowHVACResize As String = "DEERProto:AllowHVACResize"
        Public Const BaselineTopic As String = "DEERProto:BaselineTopic"
        Public Const BldgType As String = "DEERProto:BldgType"
        ''' <summary>
        ''' CAllU_, RAllU_ and XAllU_ keys share suffixes: RAllU_ and XAllU_ each have ClEff,
        ''' ClEffUnits, HtEff, HtEffUnits, Messages and OverallCap, while CAllU_ has only ClEff,
        ''' ClEffUnits and EconoReqd.
        ''' </summary>
        Public Const CAllU_ClEff As String = "DEERProto:CAllU_ClEff"
        Public Const CAllU_ClEffUnits As String = "DEERProto:CAllU_ClEffUnits"
        Public Const CAllU_EconoReqd As String = "DEERProto:CAllU_EconoReqd"
        ''' <summary>
        ''' CGls_, RGls_ and XGls_ each have DataType, SHGC and UFactor keys; CGls_ and XGls_ also
        ''' have SHGCLbl and UFactorLbl keys that RGls_ lacks.
        ''' </summary>
        Public Const CGls_DataType As String = "DEERProto:CGls_DataType"
        Public Const CGls_SHGC As String = "DEERProto:CGls_SHGC"
        Public Const CGls_SHGCLbl As String = "DEERProto:CGls_SHGCLbl"
        Public Const CGls_UFactor As String = "DEERProto:CGls_UFactor"
        Public Const CGls_UFactorLbl As String = "DEERProto:CGls_UFactorLbl"
        ''' <summary>
        ''' The Chlr_ keys and the XRUnt_ keys further down share the ManufacYr, Overhauled,
        ''' OverhaulYr and PrgQualMsg suffixes.
        ''' </summary>
        Public Const Chlr_CapacityMsg As String = "DEERProto:Chlr_CapacityMsg"
        Public Const Chlr_EffProgram As String = "DEERProto:Chlr_EffProgram"
        Public Const Chlr_ManufacYr As String = "DEERProto:Chlr_ManufacYr"
        Public Const Chlr_MeasureArea As String = "DEERProto:Chlr_MeasureArea"
        Public Const Chlr_Overhauled As String = "DEERProto:Chlr_Overhauled"
        Public Const Chlr_OverhaulYr As String = "DEERProto:Chlr_OverhaulYr"
        Public Const Chlr_PrgQualMsg As String = "DEERProto:Chlr_PrgQualMsg"
        Public Const CWSHP_LoopFlow As String = "DEERProto:CWSHP_LoopFlow"
        Public Const CWSHP_PumpCtrl As String = "DEERProto:CWSHP_PumpCtrl"
        Public Const Gls_BldgSecShow As String = "DEERProto:Gls_BldgSecShow"
        Public Const Gls_BldgSection As String = "DEERProto:Gls_BldgSection"
        ''' <summary>
        ''' Gls_ReplaceArea keys end in one letter each (E, N, S, T, W); the XGls_AssignedTo and
        ''' XGls_AsgndTo…Lbl keys cover only E, N, S and W, with no T counterpart.
        ''' </summary>
        Public Const Gls_ReplaceAreaE As String = "DEERProto:Gls_ReplaceAreaE"
        Public Const Gls_ReplaceAreaN As String = "DEERProto:Gls_ReplaceAreaN"
        Public Const Gls_ReplaceAreaS As String = "DEERProto:Gls_ReplaceAreaS"
        Public Const Gls_ReplaceAreaT As String = "DEERProto:Gls_ReplaceAreaT"
        Public Const Gls_ReplaceAreaW As String = "DEERProto:Gls_ReplaceAreaW"
        Public Const Gls_SiteAreaInp As String = "DEERProto:Gls_SiteAreaInp"
        Public Const Gls_SiteAreaLbls As String = "DEERProto:Gls_SiteAreaLbls"
        Public Const Gls_SiteAreaType As String = "DEERProto:Gls_SiteAreaType"
        Public Const Location As String = "DEERProto:Location"
        Public Const LocationType As String = "DEERProto:LocationType"
        Public Const MaxMeasureArea As String = "DEERProto:MaxMeasureArea"
        Public Const Measure As String = "DEERProto:Measure"
        Public Const MeasureList As String = "DEERProto:MeasureList"
        Public Const MeasuresCompat As String = "DEERProto:MeasuresCompat"
        Public Const MeasureTopic As String = "DEERProto:MeasureTopic"
        ''' <summary>
        ''' Msr keys have no underscore after the prefix, unlike most other groups here;
        ''' MsrSupFanTypeBase and MsrSupFanTypeMsr differ only in their last word, as do
        ''' MsrPVAVMinOAMeth and MsrVAVMinOAMeth in their middle.
        ''' </summary>
        Public Const MsrAnalysisType As String = "DEERProto:MsrAnalysisType"
        Public Const MsrCoreVAVMinFlw As String = "DEERProto:MsrCoreVAVMinFlw"
        Public Const MsrEconoHiDBTemp As String = "DEERProto:MsrEconoHiDBTemp"
        Public Const MsrEconoHiEnth As String = "DEERProto:MsrEconoHiEnth"
        Public Const MsrEconoType As String = "DEERProto:MsrEconoType"
        Public Const MsrEconoValLabel As String = "DEERProto:MsrEconoValLabel"
        Public Const MsrEconoValUnits As String = "DEERProto:MsrEconoValUnits"
        Public Const MsrHavePVAVorVAV As String = "DEERProto:MsrHavePVAVorVAV"
        Public Const MsrPerimVAVMinFlw As String = "DEERProto:MsrPerimVAVMinFlw"
        Public Const MsrPrototype As String = "DEERProto:MsrPrototype"
        Public Const MsrPVAVMinOAMeth As String = "DEERProto:MsrPVAVMinOAMeth"
        Public Const MsrPVAVorVAVLabel As String = "DEERProto:MsrPVAVorVAVLabel"
        Public Const MsrSupFanTypeBase As String = "DEERProto:MsrSupFanTypeBase"
        Public Const MsrSupFanTypeMsr As String = "DEERProto:MsrSupFanTypeMsr"
        Public Const MsrTonsServed As String = "DEERProto:MsrTonsServed"
        Public Const MsrVAVMinOAMeth As String = "DEERProto:MsrVAVMinOAMeth"
        Public Const Pkg_EffProgram As String = "DEERProto:Pkg_EffProgram"
        Public Const Pkg_MeasureArea As String = "DEERProto:Pkg_MeasureArea"
        Public Const ProtoErrMsg As String = "DEERProto:ProtoErrMsg"
        Public Const Prototype As String = "DEERProto:Prototype"
        Public Const RAllU_ClEff As String = "DEERProto:RAllU_ClEff"
        Public Const RAllU_ClEffUnits As String = "DEERProto:RAllU_ClEffUnits"
        Public Const RAllU_HtEff As String = "DEERProto:RAllU_HtEff"
        Public Const RAllU_HtEffUnits As String = "DEERProto:RAllU_HtEffUnits"
        Public Const RAllU_Messages As String = "DEERProto:RAllU_Messages"
        Public Const RAllU_OverallCap As String = "DEERProto:RAllU_OverallCap"
        Public Const RGls_DataType As String = "DEERProto:RGls_DataType"
        Public Const RGls_SHGC As String = "DEERProto:RGls_SHGC"
        Public Const RGls_UFactor As String = "DEERProto:RGls_UFactor"
        ''' <summary>
        ''' RoofArea and RoofAreaDflt are separate keys, so the area and its Dflt variant are
        ''' distinct entries.
        ''' </summary>
        Public Const RoofAbsorp As String = "DEERProto:RoofAbsorp"
        Public Const RoofArea As String = "DEERProto:RoofArea"
        Public Const RoofAreaDflt As String = "DEERProto:RoofAreaDflt"
        Public Const RoofColor As String = "DEERProto:RoofColor"
        Public Const RoofEmiss As String = "DEERProto:RoofEmiss"
        Public Const RoofOverallRVal As String = "DEERProto:RoofOverallRVal"
        Public Const RunAcronym As String = "DEERProto:RunAcronym"
        ''' <summary>
        ''' RUnit_ and XUnit_ share Type, Count, ClSize, ClEff, ClEffUnits, HtEff, HtEffUnits,
        ''' InpHtEff, FanStatic, FlowPerTon and FlowPerUnit; only RUnit_ has ClEffMin and HtEffMin.
        ''' </summary>
        Public Const RUnit_ClEff As String = "DEERProto:RUnit_ClEff"
        Public Const RUnit_ClEffMin As String = "DEERProto:RUnit_ClEffMin"
        Public Const RUnit_ClEffUnits As String = "DEERProto:RUnit_ClEffUnits"
        Public Const RUnit_ClSize As String = "DEERProto:RUnit_ClSize"
        Public Const RUnit_Count As String = "DEERProto:RUnit_Count"
        Public Const RUnit_FanStatic As String = "DEERProto:RUnit_FanStatic"
        Public Const RUnit_FlowPerTon As String = "DEERProto:RUnit_FlowPerTon"
        Public Const RUnit_FlowPerUnit As String = "DEERProto:RUnit_FlowPerUnit"
        Public Const RUnit_HtEff As String = "DEERProto:RUnit_HtEff"
        Public Const RUnit_HtEffMin As String = "DEERProto:RUnit_HtEffMin"
        Public Const RUnit_HtEffUnits As String = "DEERProto:RUnit_HtEffUnits"
        Public Const RUnit_InpHtEff As String = "DEERProto:RUnit_InpHtEff"
        Public Const RUnit_Type As String = "DEERProto:RUnit_Type"
        ''' <summary>
        ''' The CWSHP_, RWSHP_ and XWSHP_ groups each have exactly a LoopFlow and a PumpCtrl key.
        ''' </summary>
        Public Const RWSHP_LoopFlow As String = "DEERProto:RWSHP_LoopFlow"
        Public Const RWSHP_PumpCtrl As String = "DEERProto:RWSHP_PumpCtrl"
        ''' <summary>
        ''' SPCInp_ keys come in plain and Sec pairs for BldgSize and NumFlrs, plus BsEconTyp and
        ''' PrEconTyp; SPCInputFlags and SPCInputLabels carry no underscore.
        ''' </summary>
        Public Const SPCInp_BldgSize As String = "DEERProto:SPCInp_BldgSize"
        Public Const SPCInp_BsEconTyp As String = "DEERProto:SPCInp_BsEconTyp"
        Public Const SPCInp_NumFlrs As String = "DEERProto:SPCInp_NumFlrs"
        Public Const SPCInp_PrEconTyp As String = "DEERProto:SPCInp_PrEconTyp"
        Public Const SPCInp_SecBldgSize As String = "DEERProto:SPCInp_SecBldgSize"
        Public Const SPCInp_SecNumFlrs As String = "DEERProto:SPCInp_SecNumFlrs"
        Public Const SPCInputFlags As String = "DEERProto:SPCInputFlags"
        Public Const SPCInputLabels As String = "DEERProto:SPCInputLabels"
        Public Const Vintage As String = "DEERProto:Vintage"
        ''' <summary>
        ''' VMtr_ has Count and HP keys, plus CountSum and HPxCntSum keys that are each their own
        ''' entry.
        ''' </summary>
        Public Const VMtr_Count As String = "DEERProto:VMtr_Count"
        Public Const VMtr_CountSum As String = "DEERProto:VMtr_CountSum"
        Public Const VMtr_HP As String = "DEERProto:VMtr_HP"
        Public Const VMtr_HPxCntSum As String = "DEERProto:VMtr_HPxCntSum"
        Public Const XAllU_ClEff As String = "DEERProto:XAllU_ClEff"
        Public Const XAllU_ClEffUnits As String = "DEERProto:XAllU_ClEffUnits"
        Public Const XAllU_HtEff As String = "DEERProto:XAllU_HtEff"
        Public Const XAllU_HtEffUnits As String = "DEERProto:XAllU_HtEffUnits"
        Public Const XAllU_Messages As String = "DEERProto:XAllU_Messages"
        Public Const XAllU_OverallCap As String = "DEERProto:XAllU_OverallCap"
        Public Const XGls_AsgndToELbl As String = "DEERProto:XGls_AsgndToELbl"
        Public Const XGls_AsgndToNLbl As String = "DEERProto:XGls_AsgndToNLbl"
        Public Const XGls_AsgndToSLbl As String = "DEERProto:XGls_AsgndToSLbl"
        Public Const XGls_AsgndToWLbl As String = "DEERProto:XGls_AsgndToWLbl"
        Public Const XGls_AssignedToE As String = "DEERProto:XGls_AssignedToE"
        Public Const XGls_AssignedToN As String = "DEERProto:XGls_AssignedToN"
        Public Const XGls_AssignedToS As String = "DEERProto:XGls_AssignedToS"
        Public Const XGls_AssignedToW As String = "DEERProto:XGls_AssignedToW"
        Public Const XGls_DataType As String = "DEERProto:XGls_DataType"
        Public Const XGls_Have As String = "DEERProto:XGls_Have"
        Public Const XGls_SHGC As String = "DEERProto:XGls_SHGC"
        Public Const XGls_SHGCLbl As String = "DEERProto:XGls_SHGCLbl"
        ''' <summary>
        ''' The value spells UFactor with a capital F while the identifier uses Ufactor; the string,
        ''' not the identifier, is the key text, and it matches the CGls_UFactor and RGls_UFactor
        ''' spelling.
        ''' </summary>
        Public Const XGls_Ufactor As String = "DEERProto:XGls_UFactor"
        Public Const XGls_UFactorLbl As String = "DEERProto:XGls_UFactorLbl"
        Public Const XRUnt_ManufacYr As String = "DEERProto:XRUnt_ManufacYr"
        Public Const XRUnt_Overhauled As String = "DEERProto:XRUnt_Overhauled"
        Public Const XRUnt_OverhaulYr As String = "DEERProto:XRUnt_OverhaulYr"
        Public Const XRUnt_PrgQualMsg As String = "DEERProto:XRUnt_PrgQualMsg"
        Public Const XRUnt_RetireEarly As String = "DEERProto:XRUnt_RetireEarly"
        Public Const XRUnt_ShowExstEqp As String = "DEERProto:XRUnt_ShowExstEqp"
        Public Const XUnit_ClEff As String = "DEERProto:XUnit_ClEff"
        Public Const XUnit_ClEffUnits As String = "DEERProto:XUnit_ClEffUnits"
        Public Const XUnit_ClSize As String = "DEERProto:XUnit_ClSize"
        Public Const XUnit_Count As String = "DEERProto:XUnit_Count"
        Public Const XUnit_FanStatic As String = "DEERProto:XUnit_FanStatic"
        Public Const XUnit_FlowPerTon As String = "DEERProto:XUnit_FlowPerTon"
        Public Const XUnit_FlowPerUnit As String = "DEERProto:XUnit_FlowPerUnit"
        Public Const XUnit_HtEff As String = "DEERProto:XUnit_HtEff"
        Public Const XUnit_HtEffUnits As String = "DEERProto:XUnit_HtEffUnits"
        Public Const XUnit_InpHtEff As String = "DEERProto:XUnit_InpHtEff"
        Public Const XUnit_Type As String = "DEERProto:XUnit_Type"
        Public Const XWSHP_LoopFlow As String = "DEERProto:XWSHP_LoopFlow"
        Public Const XWSHP_PumpCtrl As String = "DEERProto:XWSHP_PumpCtrl"

    End Class

    ''' <summary>
    ''' Decodes the integer status codes of BDB data into names.
    ''' </summary>
    Public Class BDProperty
        ''' <summary>
        ''' Shared and parameterized, so it is read as BDProperty.Status(n) with no instance; the
        ''' result is only a label.
        ''' </summary>
        Public Shared ReadOnly Property Status(ByVal iStatus As Integer) As String
            Get
                ' Codes map by position from 0 to 9, e.g. Status(2) returns "BDS_RuleDefault" and
                ' Status(7) returns "BDS_UserDefined"; this order must match the numbering of the
                ' codes passed in, or every name after a mismatch shifts.
                Select Case iStatus
                    Case 0
                        Return "BDS_Undefined"
                    Case 1
                        Return "BDS_ProgDefault"
                    Case 2
                        Return "BDS_RuleDefault"
                    Case 3
                        Return "BDS_RuleLibrary"
                    Case 4
                        Return "BDS_RuleDefined"
                    Case 5
                        Return "BDS_UserDefault"
                    Case 6
                        Return "BDS_UserLibrary"
                    Case 7
                        Return "BDS_UserDefined"
                    Case 8
                        Return "BDS_SimResult"
                    ' 9 is still decoded to a name, "BDS_NumTypes", rather than falling through to
                    ' "UNKNOWN".
                    Case 9
                        Return "BDS_NumTypes"
                    ' Any other value, including negatives and 10 or more, yields "UNKNOWN"
                    ' instead of throwing.
                    Case Else
                        Return "UNKNOWN"
                End Select
            End Get
        End Property
    End Class

End Namespace
