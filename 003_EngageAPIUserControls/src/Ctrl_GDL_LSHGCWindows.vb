' Ties a user control's child controls to the properties of one GDL_LSHGCWindows data object
' created in its constructor. The constructor runs the designer setup, creates that object, stores
' it in m_Data as well, and then sets EngageDataSource on every control so each one is tied to its
' matching property. The bindings repeat one pattern for the X, C and R sets: rows 1 and 2 each
' get direction checkboxes, a data type, a U-factor and an SHGC. Site area and replacement area
' bindings follow.
Imports EngageAPI.Measures
Imports EngageAPI.Data

Public Class Ctrl_GDL_LSHGCWindows


    ''' <summary>
    ''' Holds the one data object that every binding in the constructor points at, and it is the
    ''' same instance later stored in m_Data.
    ''' </summary>
    Private m_LSHGCWData As GDL_LSHGCWindows


    ''' <summary>
    ''' Order matters here: InitializeComponent creates the child controls, and m_LSHGCWData must
    ''' exist before any EngageDataSource is set, or the property reads below would fail on Nothing.
    ''' </summary>
    Public Sub New()

        ' This call is required by designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        m_LSHGCWData = New GDL_LSHGCWindows()

        ' Stores the same instance in m_Data, so any code that works through m_Data sees the
        ' values that the controls here are bound to.
        m_Data = m_LSHGCWData

        ' Each binding assigns exactly one property to one control, and that assignment is all the
        ' constructor does for the control.
        lblBldgSection.EngageDataSource = m_LSHGCWData.LblBldSection
        cmbBldgSection.EngageDataSource = m_LSHGCWData.LstBldgSection

        ' North, south, east and west checkboxes for row 1 of the X set, each bound to its own
        ' integer property.
        cbXAssignedToN1.EngageDataSource = m_LSHGCWData.IntXAssignedToN1
        cbXAssignedToS1.EngageDataSource = m_LSHGCWData.IntXAssignedToS1
        cbXAssignedToE1.EngageDataSource = m_LSHGCWData.IntXAssignedToE1
        cbXAssignedToW1.EngageDataSource = m_LSHGCWData.IntXAssignedToW1

        ' For X row 1, the data type goes to a cmb control, the lbl controls take label
        ' properties, and the tb controls take the float values.
        cmbXDataType1.EngageDataSource = m_LSHGCWData.LstXDataType1
        lblXUFactor1.EngageDataSource = m_LSHGCWData.LblXUFactor1
        tbXUFactor1.EngageDataSource = m_LSHGCWData.FltXUFactor1
        lblXSHGC1.EngageDataSource = m_LSHGCWData.LblXSHGC1
        tbXSHGC1.EngageDataSource = m_LSHGCWData.FltXSHGC1


        cbXAssignedToN2.EngageDataSource = m_LSHGCWData.IntXAssignedToN2
        cbXAssignedToS2.EngageDataSource = m_LSHGCWData.IntXAssignedToS2
        cbXAssignedToE2.EngageDataSource = m_LSHGCWData.IntXAssignedToE2
        cbXAssignedToW2.EngageDataSource = m_LSHGCWData.IntXAssignedToW2

        cmbXDataType2.EngageDataSource = m_LSHGCWData.LstXDataType2
        lblXUfactor2.EngageDataSource = m_LSHGCWData.LblXUFactor2
        tbXUFactor2.EngageDataSource = m_LSHGCWData.FltXUFactor2
        lblXSHGC2.EngageDataSource = m_LSHGCWData.LblXSHGC2
        tbXSHGC2.EngageDataSource = m_LSHGCWData.FltXSHGC2

        cbCAssignedToN1.EngageDataSource = m_LSHGCWData.IntXAssignedToN1
        cbCAssignedToS1.EngageDataSource = m_LSHGCWData.IntXAssignedToS1
        cbCAssignedToE1.EngageDataSource = m_LSHGCWData.IntXAssignedToE1
        cbCAssignedToW1.EngageDataSource = m_LSHGCWData.IntXAssignedToW1

        ' In the C set, the data type, U-factor and SHGC go to lbl and lblBox controls, where the
        ' X and R sets use cmb and tb controls.
        lblCDataType1.EngageDataSource = m_LSHGCWData.StrCDataType1
        lblCUFactor1.EngageDataSource = m_LSHGCWData.LblCUFactor1
        lblBoxCUFactor1.EngageDataSource = m_LSHGCWData.FltCUFactor1
        lblCSHGC1.EngageDataSource = m_LSHGCWData.LblCSHGC1
        lblBoxCSHGC1.EngageDataSource = m_LSHGCWData.FltCSHGC1

        cbCAssignedToN2.EngageDataSource = m_LSHGCWData.IntXAssignedToN2
        cbCAssignedToS2.EngageDataSource = m_LSHGCWData.IntXAssignedToS2
        cbCAssignedToE2.EngageDataSource = m_LSHGCWData.IntXAssignedToE2
        cbCAssignedToW2.EngageDataSource = m_LSHGCWData.IntXAssignedToW2

        lblCDataType2.EngageDataSource = m_LSHGCWData.StrCDataType2
        lblCUFactor2.EngageDataSource = m_LSHGCWData.LblCUFactor2
        lblBoxCUFactor2.EngageDataSource = m_LSHGCWData.FltCUFactor2
        lblCSHGC2.EngageDataSource = m_LSHGCWData.LblCSHGC2
        lblBoxCSHGC2.EngageDataSource = m_LSHGCWData.FltCSHGC2

        cbRAssignedToN1.EngageDataSource = m_LSHGCWData.IntXAssignedToN1
        cbRAssignedToS1.EngageDataSource = m_LSHGCWData.IntXAssignedToS1
        cbRAssignedToE1.EngageDataSource = m_LSHGCWData.IntXAssignedToE1
        cbRAssignedToW1.EngageDataSource = m_LSHGCWData.IntXAssignedToW1

        ' The R set goes back to a cmb data type list and tb value boxes, the same layout as X.
        cmbRDataType1.EngageDataSource = m_LSHGCWData.LstRDataType1
        lblRUFactor1.EngageDataSource = m_LSHGCWData.LblRUFactor1
        tbRUFactor1.EngageDataSource = m_LSHGCWData.FltRUFactor1
        lblRSHGC1.EngageDataSource = m_LSHGCWData.LblRSHGC1
        tbRSHGC1.EngageDataSource = m_LSHGCWData.FltRSHGC1

        cbRAssignedToN2.EngageDataSource = m_LSHGCWData.IntXAssignedToN2
        cbRAssignedToS2.EngageDataSource = m_LSHGCWData.IntXAssignedToS2
        cbRAssignedToE2.EngageDataSource = m_LSHGCWData.IntXAssignedToE2
        cbRAssignedToW2.EngageDataSource = m_LSHGCWData.IntXAssignedToW2

        cmbRDataType2.EngageDataSource = m_LSHGCWData.LstRDataType2
        lblRUFactor2.EngageDataSource = m_LSHGCWData.LblRUFactor2
        tbRUFactor2.EngageDataSource = m_LSHGCWData.FltRUFactor2
        lblRSHGC2.EngageDataSource = m_LSHGCWData.LblRSHGC2
        tbRSHGC2.EngageDataSource = m_LSHGCWData.FltRSHGC2

        ' Site area uses a type list, two labels bound to string properties, and one float input
        ' between them.
        cmbSiteAreaType.EngageDataSource = m_LSHGCWData.LstSiteAreaType
        lblSiteAreaLbls1.EngageDataSource = m_LSHGCWData.StrSiteAreaLbls1
        tbSiteAreaInp.EngageDataSource = m_LSHGCWData.FltSiteAreaInp
        lblSiteAreaLbls2.EngageDataSource = m_LSHGCWData.StrSiteAreaLbls2

        ' Replacement areas for row 1 take the four direction values in tb controls.
        tbReplaceAreaN1.EngageDataSource = m_LSHGCWData.FltReplaceAreaN1
        tbReplaceAreaS1.EngageDataSource = m_LSHGCWData.FltReplaceAreaS1
        tbReplaceAreaE1.EngageDataSource = m_LSHGCWData.FltReplaceAreaE1
        tbReplaceAreaW1.EngageDataSource = m_LSHGCWData.FltReplaceAreaW1
        ' The row 1 total is bound to a lbl control rather than a tb control, unlike the
        ' directions above it.
        lblReplaceAreaT1.EngageDataSource = m_LSHGCWData.FltReplaceAreaT1

        tbReplaceAreaN2.EngageDataSource = m_LSHGCWData.FltReplaceAreaN2
        tbReplaceAreaS2.EngageDataSource = m_LSHGCWData.FltReplaceAreaS2
        tbReplaceAreaE2.EngageDataSource = m_LSHGCWData.FltReplaceAreaE2
        tbReplaceAreaW2.EngageDataSource = m_LSHGCWData.FltReplaceAreaW2
        lblReplaceAreaT2.EngageDataSource = m_LSHGCWData.FltReplaceAreaT2

        ' Row 3 binds all four directions and its total to lbl controls, whereas rows 1 and 2 take
        ' their direction values in tb controls.
        lblReplaceAreaN3.EngageDataSource = m_LSHGCWData.FltReplaceAreaN3
        lblReplaceAreaS3.EngageDataSource = m_LSHGCWData.FltReplaceAreaS3
        lblReplaceAreaE3.EngageDataSource = m_LSHGCWData.FltReplaceAreaE3
        lblReplaceAreaW3.EngageDataSource = m_LSHGCWData.FltReplaceAreaW3
        lblReplaceAreaT3.EngageDataSource = m_LSHGCWData.FltReplaceAreaT3


    End Sub
End Class
