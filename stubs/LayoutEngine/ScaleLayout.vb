' Stand-in for the layout engine the form designers use (AESC_LayoutEngine and VELTEZA_LayoutEngine
' ScaleLayout with their ItemScaleMode), written from the designers' calls. A control enabled with
' SetEnabled (the form, its frames and panels) lays out its children: when it resizes, each child is
' moved and sized from its designed bounds by its scale mode (SetScaleMode, else DefaultScaleMode).
' The designed bounds are those the controls hold at EndInit (or at SetEnabled outside BeginInit/EndInit).
Imports System.ComponentModel
Imports Mode = AESC_LayoutEngine.ItemScaleMode

Namespace LayoutEngine
    Public MustInherit Class ScaleLayoutCore
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly m_Containers As New List(Of Control)
        Private ReadOnly m_Base As New Dictionary(Of Control, Size)
        Private ReadOnly m_Bounds As New Dictionary(Of Control, Rectangle)
        Private ReadOnly m_Fonts As New Dictionary(Of Control, Font)
        Private ReadOnly m_Modes As New Dictionary(Of Control, Mode)
        Private m_Init As Boolean
        Protected m_Default As Mode = Mode.ScaleBoth

        Protected Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Property HasDynamicControls As Boolean
        Public Property IsSPCForm As Boolean

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            m_Init = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            m_Init = False
            For Each c As Control In m_Containers
                Capture(c)
            Next
        End Sub

        Public Sub SetEnabled(ByVal ctrl As Control, ByVal enabled As Boolean)
            If enabled = m_Containers.Contains(ctrl) Then Return
            If enabled Then
                m_Containers.Add(ctrl)
                AddHandler ctrl.Resize, AddressOf Relayout
                If Not m_Init Then Capture(ctrl)
            Else
                m_Containers.Remove(ctrl)
                RemoveHandler ctrl.Resize, AddressOf Relayout
                m_Base.Remove(ctrl)
            End If
        End Sub

        Protected Sub SetMode(ByVal ctrl As Control, ByVal m As Mode)
            m_Modes(ctrl) = m
        End Sub

        Private Sub Capture(ByVal c As Control)
            m_Base(c) = c.ClientSize
            For Each child As Control In c.Controls
                m_Bounds(child) = child.Bounds
                m_Fonts(child) = child.Font
            Next
        End Sub

        Private Sub Relayout(ByVal sender As Object, ByVal e As EventArgs)
            Dim c As Control = DirectCast(sender, Control)
            Dim b As Size
            If Not m_Base.TryGetValue(c, b) OrElse b.Width = 0 OrElse b.Height = 0 OrElse c.ClientSize.Width = 0 OrElse c.ClientSize.Height = 0 Then Return
            ' While the container autoscales (its AutoScaleDimensions not yet current), the framework scales the children itself.
            If TypeOf c Is ContainerControl AndAlso DirectCast(c, ContainerControl).AutoScaleDimensions <> DirectCast(c, ContainerControl).CurrentAutoScaleDimensions Then Return
            Dim dw As Integer = c.ClientSize.Width - b.Width, dh As Integer = c.ClientSize.Height - b.Height
            Dim sx As Double = c.ClientSize.Width / b.Width, sy As Double = c.ClientSize.Height / b.Height
            Dim k As Double = Math.Min(sx, sy)
            For Each child As Control In c.Controls
                Dim r As Rectangle
                Dim m As Mode
                If child.Dock <> DockStyle.None OrElse Not m_Bounds.TryGetValue(child, r) Then Continue For
                If Not m_Modes.TryGetValue(child, m) OrElse m = Mode.Undefined Then m = m_Default
                If m = Mode.Text OrElse m = Mode.BoundsAndFontScale Then
                    Dim f As Font = m_Fonts(child)
                    child.Font = New Font(f.FontFamily, CSng(f.Size * k), f.Style, f.Unit)
                End If
                Select Case m
                    Case Mode.ScaleHorizontal
                        r = New Rectangle(CInt(r.X * sx), r.Y, CInt(r.Width * sx), r.Height)
                    Case Mode.ScaleVertical
                        r = New Rectangle(r.X, CInt(r.Y * sy), r.Width, CInt(r.Height * sy))
                    Case Mode.ScaleBoth, Mode.BoundsAndFontScale
                        r = New Rectangle(CInt(r.X * sx), CInt(r.Y * sy), CInt(r.Width * sx), CInt(r.Height * sy))
                    Case Mode.Position
                        r.Location = New Point(CInt(r.X * sx), CInt(r.Y * sy))
                    Case Mode.GrowWidth
                        r.Width += dw
                    Case Mode.Anchor_On_All_Sides
                        r.Size = New Size(r.Width + dw, r.Height + dh)
                    Case Mode.ScaleRight
                        r.X += dw
                    Case Mode.WidthAndHeight
                        r.Size = New Size(CInt(r.Width * sx), CInt(r.Height * sy))
                    Case Mode.ScaleUniform
                        r = New Rectangle(CInt(r.X * sx), CInt(r.Y * sy), CInt(r.Width * k), CInt(r.Height * k))
                    Case Else
                        Continue For
                End Select
                child.Bounds = r
            Next
        End Sub
    End Class
End Namespace

Namespace AESC_LayoutEngine
    Public Class ScaleLayout
        Inherits LayoutEngine.ScaleLayoutCore

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub

        Public Property DefaultScaleMode As ItemScaleMode
            Get
                Return m_Default
            End Get
            Set(ByVal value As ItemScaleMode)
                m_Default = value
            End Set
        End Property

        Public Sub SetScaleMode(ByVal ctrl As Control, ByVal mode As ItemScaleMode)
            SetMode(ctrl, mode)
        End Sub
    End Class

    ''' <summary>How a child follows its container's size. Each spelling the designers use is an alias.</summary>
    Public Enum ItemScaleMode
        Undefined = -1              ' the layout's DefaultScaleMode
        DoNotScale = 0              ' designed bounds kept
        ScaleHorizontal = 1         ' left and width scaled
        ScaleVertical = 2           ' top and height scaled
        ScaleBoth = 3               ' left, top, width and height scaled
        Position = 4                ' left and top scaled, size kept
        GrowWidth = 5               ' width grows with the container
        Anchor_On_All_Sides = 6     ' width and height grow with the container
        ScaleRight = 7              ' keeps its distance to the right edge
        WidthAndHeight = 8          ' width and height scaled, location kept
        ScaleUniform = 9            ' location scaled, size by the smaller factor
        Text = 10                   ' font scaled by the smaller factor, bounds kept
        BoundsAndFontScale = 11     ' bounds and font scaled
        DontScale = DoNotScale
        c_NoScale = DoNotScale
        Fixed = DoNotScale
        Ignore = DoNotScale
        Invisible = DoNotScale
        NoScaling = DoNotScale
        Pixels = DoNotScale
        PreserveAll = DoNotScale
        ScaleNone = DoNotScale
        ScaleNothing = DoNotScale
        PercentOfParentWidth = ScaleHorizontal
        ScaleHeader = ScaleHorizontal
        ScaleHeight = ScaleVertical
        All = ScaleBoth
        Both = ScaleBoth
        BoundsScale = ScaleBoth
        Custom = ScaleBoth
        DpiScale = ScaleBoth
        Enable = ScaleBoth
        FormScale = ScaleBoth
        Normal = ScaleBoth
        Percentage = ScaleBoth
        PercentOfFormClientArea = ScaleBoth
        PercentOfFormClientSize = ScaleBoth
        PercentOfParent = ScaleBoth
        PercentOfParentClient = ScaleBoth
        ProportionalWithinParent = ScaleBoth
        RelativeAll = ScaleBoth
        Scale = ScaleBoth
        SCALE_XY = ScaleBoth
        ScaleAll = ScaleBoth
        ScaleAllWithParent = ScaleBoth
        ScaleAuto = ScaleBoth
        ScaleLocationAndSize = ScaleBoth
        ScaleMetric = ScaleBoth
        ScaleModeLayout = ScaleBoth
        ScaleOnChange = ScaleBoth
        ScaleProperties = ScaleBoth
        ScaleXY = ScaleBoth
        SizeAndPosition = ScaleBoth
        SPC = ScaleBoth
        TwipsPerPixel = ScaleBoth
        WidthAndHieghtAndLeftAndTop = ScaleBoth
        ItemPosition = Position
        Location = Position
        Move = Position
        SCALE_LEFT_TOP = Position
        ScaleLeftTop = Position
        AllCorners = Anchor_On_All_Sides
        Anchor = Anchor_On_All_Sides
        ScaleAnchor = Anchor_On_All_Sides
        stretchToCover = Anchor_On_All_Sides
        ImageAndSize = WidthAndHeight
        ScaleWidthAndHeight = WidthAndHeight
        ScaleWidthHeight = WidthAndHeight
        ItemMinimum = ScaleUniform
        MinimumScale = ScaleUniform
        Moderate = ScaleUniform
        ProportionalMinimum = ScaleUniform
        ScaleBestFit = ScaleUniform
        ScaleMinimum = ScaleUniform
        AutoSize = Text
        FitToDefaultFont = Text
        LogFont = Text
        ScaleFontAndAutoSize = Text
        ScaleTextOnly = Text
    End Enum
End Namespace

Namespace VELTEZA_LayoutEngine
    Public Class ScaleLayout
        Inherits LayoutEngine.ScaleLayoutCore

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub

        Public Property DefaultScaleMode As ItemScaleMode
            Get
                Return CType(m_Default, ItemScaleMode)
            End Get
            Set(ByVal value As ItemScaleMode)
                m_Default = CType(value, Mode)
            End Set
        End Property

        Public Sub SetScaleMode(ByVal ctrl As Control, ByVal mode As ItemScaleMode)
            SetMode(ctrl, CType(mode, AESC_LayoutEngine.ItemScaleMode))
        End Sub
    End Class

    ''' <summary>The same modes under the spellings the VELTEZA designers use.</summary>
    Public Enum ItemScaleMode
        ScaleBoth = Mode.ScaleBoth
        SmartX = Mode.ScaleHorizontal
        VerticalSpace = Mode.ScaleVertical
        AsProportion = Mode.ScaleBoth
        Both = Mode.ScaleBoth
        BothSizeAndLocation = Mode.ScaleBoth
        PercentOfOriginal = Mode.ScaleBoth
        PositionAndSize = Mode.ScaleBoth
        Scale = Mode.ScaleBoth
        ScaleAll = Mode.ScaleBoth
        ScaleOnAllDimensions = Mode.ScaleBoth
        DifferenceFromIdeal = Mode.Anchor_On_All_Sides
        HorizontalRight = Mode.ScaleRight
        BestScale_NoHorizontalPositioning = Mode.ScaleUniform
        ScaleBestFit = Mode.ScaleUniform
        ContentAndClient = Mode.BoundsAndFontScale
        FontAndSize = Mode.BoundsAndFontScale
    End Enum
End Namespace
