Option Strict On

Imports EngageAPI.Data

Namespace Measures

    ''' <summary>
    ''' Represents the DEER GDL_DaylightingControls measure.
    ''' </summary>
    Public Class GDL_DaylightingControls
        Inherits Measure

        ''' <summary>
        ''' Creates new GDL_DaylightingControls measure.
        ''' </summary>
        Public Sub New()

            ' This measure holds no data items, so there is nothing to load, enable or check
            ' beyond the base class.
            MyBase.New(MeasureCategory.GlazingAndDaylighting, MeasureID.ID_GDL_DaylightingControls)

        End Sub

#Region " Property definitions "

#End Region

        ''' <summary>
        ''' No data items exist, so there is nothing to enable or disable.
        ''' </summary>
        Public Overrides Sub RefreshEnabledStatus(ByRef sender As DataItem)

            ' None

        End Sub

        ''' <summary>
        ''' Validates this <c>Measure</c>
        ''' </summary>
        Public Overrides Sub Validate()

            ' Only the base-class checks apply, because this measure adds no inputs.
            MyBase.Validate()

        End Sub

        ''' <summary>
        ''' Loads the data source for each <c>DataItem</c> this <c>Measure</c> contains.
        ''' </summary>
        Public Overrides Sub LoadDataSource()

            ' None

        End Sub

    End Class

    ''' <summary>
    ''' Represents the DEER GDL_HPSkylights measure.
    ''' </summary>
    Public Class GDL_HPSkylights
        Inherits Measure

        ''' <summary>
        ''' Creates new GDL_HPSkylights measure.
        ''' </summary>
        Public Sub New()

            ' Like GDL_DaylightingControls, this measure carries no data items of its own.
            MyBase.New(MeasureCategory.GlazingAndDaylighting, MeasureID.ID_GDL_HPSkylights)

        End Sub

#Region " Property definitions "

#End Region

        Public Overrides Sub RefreshEnabledStatus(ByRef sender As DataItem)

            ' None

        End Sub

        ''' <summary>
        ''' Validates this <c>Measure</c>
        ''' </summary>
        Public Overrides Sub Validate()

            ' Validation is entirely the base class's, with no inputs to range-check.
            MyBase.Validate()

        End Sub

        ''' <summary>
        ''' Loads the data source for each <c>DataItem</c> this <c>Measure</c> contains.
        ''' </summary>
        Public Overrides Sub LoadDataSource()

            ' None

        End Sub

    End Class

    ''' <summary>
    ''' Represents the DEER GDL_HPWindows measure.
    ''' </summary>
    Public Class GDL_HPWindows
        Inherits Measure

        ''' <summary>
        ''' Creates new GDL_HPWindows measure.
        ''' </summary>
        Public Sub New()

            ' Like the other glazing measures here, this measure has no data items.
            MyBase.New(MeasureCategory.GlazingAndDaylighting, MeasureID.ID_GDL_HPWindows)

        End Sub

#Region " Property definitions "

#End Region

        Public Overrides Sub RefreshEnabledStatus(ByRef sender As DataItem)

            ' None

        End Sub

        ''' <summary>
        ''' Validates this <c>Measure</c>
        ''' </summary>
        Public Overrides Sub Validate()

            ' Only the base-class checks run, because this measure adds no fields to validate.
            MyBase.Validate()

        End Sub

        ''' <summary>
        ''' Loads the data source for each <c>DataItem</c> this <c>Measure</c> contains.
        ''' </summary>
        Public Overrides Sub LoadDataSource()

            ' None

        End Sub

    End Class

End Namespace
