' Edits the cool-roof measure of a building project by binding this control's boxes to one
' BDE_CoolRoof object made in the constructor. The fields cover roof area plus color, absorptance,
' reflectance and emittance for the existing, program and proposed cases. Reflectance boxes are
' never bound: each is rewritten as one minus its absorptance whenever the absorptance text
' changes. Existing and proposed absorptance can be edited only while their roof-color selection
' has iValue 99, checked on load and after each color change.
Imports EngageAPI.Measures
Imports EngageAPI.DataControls

Public Class Ctrl_BDE_CoolRoof
    Inherits Ctrl_RootMeasure

#Region "VARIABLES"

    Private m_CoolRoofData As BDE_CoolRoof
    Private m_BuildingProject As BuildingProject

#End Region

#Region "CONSTRUCTOR"

    Public Sub New(ByRef Project As BuildingProject)
        InitializeComponent()
        m_BuildingProject = Project
        m_CoolRoofData = New BDE_CoolRoof(m_BuildingProject)
        ' The same object is also stored in the base class field m_Data, so base-class code works
        ' on this measure's data.
        m_Data = m_CoolRoofData

        Me.tbRoofArea.EngageDataSource = m_CoolRoofData.FltRoofArea

        Me.cbRoofColorExisting.EngageDataSource = m_CoolRoofData.ExistingRoofColor
        Me.tbAbsorptanceExisting.EngageDataSource = m_CoolRoofData.ExistingAbsorptance
        ' Left unbound on purpose; only the absorptance TextChanged handlers below write this
        ' text, through Inverse.
        Me.tbReflectanceExisting.EngageDataSource = Nothing
        Me.tbEmittanceExisting.EngageDataSource = m_CoolRoofData.ExistingEmittance

        ' Program color uses a text box rather than a combo box, so program absorptance gets no
        ' enable/disable handling.
        Me.tbRoofColorProgram.EngageDataSource = m_CoolRoofData.StrRoofColorProgram
        Me.tbAbsorptanceProgram.EngageDataSource = m_CoolRoofData.ProgramAbsorptance
        Me.tbReflectanceProgram.EngageDataSource = Nothing
        Me.tbEmittanceProgram.EngageDataSource = m_CoolRoofData.ProgramEmittance

        Me.cbRoofColorProposed.EngageDataSource = m_CoolRoofData.ProposedRoofColor
        Me.tbAbsorptanceProposed.EngageDataSource = m_CoolRoofData.ProposedAbsorptance
        Me.tbReflectanceProposed.EngageDataSource = Nothing
        Me.tbEmittanceProposed.EngageDataSource = m_CoolRoofData.ProposedEmittance
    End Sub

#End Region

#Region "EVENT HANDLERS"

    ''' <summary>
    ''' Sets the initial enabled state from the bound colors before the user changes any selection.
    ''' </summary>
    Private Sub Ctrl_BDE_CoolRoof_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.ExistingAbsorptanceBehavior()
        Me.ProposedAbsorptanceBehavior()
    End Sub

    ''' <summary>
    ''' Reads the bound value rather than the box text, then formats |1 - value| with the item's
    ''' NumericFormat: 0.3 gives 0.7, and 1.2 gives 0.2 because of Abs. The cast fails if the source
    ''' is not a DataItemFlt.
    ''' </summary>
    Private Function Inverse(ByRef tbAbsorptance As EngageAPI.DataControls.EngageTextBox) As String
        Return (Math.Abs(1.0 - CSng(tbAbsorptance.EngageDataSource.Value))).ToString(CType(tbAbsorptance.EngageDataSource, Data.DataItemFlt).NumericFormat)
    End Function

    Private Sub tbAbsorptanceExisting_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbAbsorptanceExisting.TextChanged
        Me.tbReflectanceExisting.Text = Inverse(Me.tbAbsorptanceExisting)
    End Sub

    Private Sub tbAbsorptanceProgram_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbAbsorptanceProgram.TextChanged
        Me.tbReflectanceProgram.Text = Inverse(Me.tbAbsorptanceProgram)
    End Sub

    Private Sub tbAbsorptanceProposed_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbAbsorptanceProposed.TextChanged
        Me.tbReflectanceProposed.Text = Inverse(Me.tbAbsorptanceProposed)
    End Sub

    Private Sub tbEmittanceExisting_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbEmittanceExisting.TextChanged, tbEmittanceProposed.TextChanged, tbEmittanceProgram.TextChanged
        ' Shared by all three emittance boxes: a value of exactly -1 becomes 0.8. If that write
        ' raises TextChanged again, the handler sees 0.8 and does nothing.
        If CSng(CType(sender, EngageTextBox).EngageDataSource.Value) = -1.0 Then
            CType(sender, EngageTextBox).EngageDataSource.Value = 0.8
        End If
    End Sub

    Private Sub cbRoofColorExisting_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbRoofColorExisting.SelectedIndexChanged
        Me.ExistingAbsorptanceBehavior()
    End Sub

    Private Sub cbRoofColorProposed_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbRoofColorProposed.SelectedIndexChanged
        Me.ProposedAbsorptanceBehavior()
    End Sub

#End Region

#Region "PRIVATE METODS"

    Private Sub ExistingAbsorptanceBehavior()
        ' Any iValue other than 99 disables the box but keeps its bound value.
        Me.tbAbsorptanceExisting.Enabled = (Me.cbRoofColorExisting.EngageDataSource.SelectedItem.iValue = 99)
    End Sub

    Private Sub ProposedAbsorptanceBehavior()
        Me.tbAbsorptanceProposed.Enabled = (Me.cbRoofColorProposed.EngageDataSource.SelectedItem.iValue = 99)
    End Sub

#End Region
End Class
