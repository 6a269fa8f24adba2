' A user control that lays out six buttons (Help, Home, Save, Back, Next, Finish) across four
' group boxes and re-raises their clicks as its own events. Its properties keep no state for
' enabled flags or colour: they read and write the child controls directly. The width and height
' setters also call UpdateLayout, which runs again on every Layout and SizeChanged. Each click
' first moves focus to its button and raises the public event only if focus arrived. WndProc drops
' a foreign active control before a focus message is handled.
Option Strict On
Option Explicit On

<System.Drawing.ToolboxBitmap(GetType(JALRATONavBar), "JALRATONavBar.bmp")> _
Partial Public Class JALRATONavBar
    Inherits System.Windows.Forms.UserControl

#Region " Properties "
    Private Const MULT1 As Double = 0.18
    Private Const MULT2 As Double = 0.45999999999999996

    ''' <summary>
    ''' Backing value that UpdateLayout uses for all spacing maths, through ButtonWidth, rather than
    ''' any button's actual Width.
    ''' </summary>
    Private m_ButtonWidth As Integer = 100
    Private m_ButtonHeight As Integer = 24

    ''' <summary>
    ''' This and the five properties below pass straight through to one button's Enabled, so the
    ''' designer default only matches if that button starts enabled.
    ''' </summary>
    <ComponentModel.Browsable(True), ComponentModel.Category("Behavior"), ComponentModel.DefaultValue(True)> _
    Public Property HelpEnabled() As Boolean
        Get
            Return Me.cmdHelp.Enabled
        End Get
        Set(ByVal value As Boolean)
            Me.cmdHelp.Enabled = value
        End Set
    End Property
    <ComponentModel.Browsable(True), ComponentModel.Category("Behavior"), ComponentModel.DefaultValue(True)> _
    Public Property HomeEnabled() As Boolean
        Get
            Return Me.cmdHome.Enabled
        End Get
        Set(ByVal value As Boolean)
            Me.cmdHome.Enabled = value
        End Set
    End Property
    <ComponentModel.Browsable(True), ComponentModel.Category("Behavior"), ComponentModel.DefaultValue(True)> _
    Public Property FinishEnabled() As Boolean
        Get
            Return Me.cmdFinish.Enabled
        End Get
        Set(ByVal value As Boolean)
            Me.cmdFinish.Enabled = value
        End Set
    End Property
    <ComponentModel.Browsable(True), ComponentModel.Category("Behavior"), ComponentModel.DefaultValue(True)> _
    Public Property SaveEnabled() As Boolean
        Get
            Return Me.cmdSave.Enabled
        End Get
        Set(ByVal value As Boolean)
            Me.cmdSave.Enabled = value
        End Set
    End Property
    <ComponentModel.Browsable(True), ComponentModel.Category("Behavior"), ComponentModel.DefaultValue(True)> _
    Public Property BackEnabled() As Boolean
        Get
            Return Me.cmdBack.Enabled
        End Get
        Set(ByVal value As Boolean)
            Me.cmdBack.Enabled = value
        End Set
    End Property
    <ComponentModel.Browsable(True), ComponentModel.Category("Behavior"), ComponentModel.DefaultValue(True)> _
    Public Property NextEnabled() As Boolean
        Get
            Return Me.cmdNext.Enabled
        End Get
        Set(ByVal value As Boolean)
            Me.cmdNext.Enabled = value
        End Set
    End Property
    <ComponentModel.Browsable(True), ComponentModel.Category("Appearance")> _
    Public Overrides Property BackColor() As System.Drawing.Color
        Get
            ' Only fraHelp is read back; it stays equal to the other three boxes as long as colour
            ' is set through this property.
            Return Me.fraHelp.BackColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            ' Paints the four group boxes, not the user control itself, since MyBase.BackColor is
            ' never set.
            Me.fraHelp.BackColor = value
            Me.fraHome.BackColor = value
            Me.fraSave.BackColor = value
            Me.fraNav.BackColor = value
        End Set
    End Property
    <ComponentModel.Browsable(True), ComponentModel.Category("Layout"), ComponentModel.DefaultValue(100)> _
    Public Property ButtonWidth() As Integer
        Get
            Return m_ButtonWidth
        End Get
        Set(ByVal value As Integer)
            ' All six buttons take the same width, and the relayout is required because margins,
            ' borders and group widths are all derived from it.
            m_ButtonWidth = value
            Me.cmdHelp.Width = value
            Me.cmdHome.Width = value
            Me.cmdFinish.Width = value
            Me.cmdSave.Width = value
            Me.cmdBack.Width = value
            Me.cmdNext.Width = value
            UpdateLayout()
        End Set
    End Property
    <ComponentModel.Browsable(True), ComponentModel.Category("Layout"), ComponentModel.DefaultValue(24)> _
    Public Property ButtonHeight() As Integer
        Get
            Return m_ButtonHeight
        End Get
        Set(ByVal value As Integer)
            ' Height only feeds the vertical centring in UpdateLayout, which reads it back from
            ' cmdHelp.
            m_ButtonHeight = value
            Me.cmdHelp.Height = value
            Me.cmdHome.Height = value
            Me.cmdFinish.Height = value
            Me.cmdSave.Height = value
            Me.cmdBack.Height = value
            Me.cmdNext.Height = value
            UpdateLayout()
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Windows message number for WM_SETFOCUS.
    ''' </summary>
    Private Const WM_SETFOCUS As Integer = &H7

    ''' <summary>
    ''' Under Mono, a page's control that fails its validation while a button of the bar is being
    ''' selected is left as the bar's ActiveControl, and focus coming into the bar selects it again
    ''' and throws. The bar then has no active control of its own.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' Acts only when ActiveControl is not a descendant of this bar, i.e. the leftover page
        ' control described above.
        If m.Msg = WM_SETFOCUS AndAlso Me.ActiveControl IsNot Nothing AndAlso Not Me.Contains(Me.ActiveControl) Then
            ' Writes ContainerControl's private field directly, so no selection or validation runs
            ' while it is cleared.
            GetType(ContainerControl).GetField("active_control", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(Me, Nothing)
        End If
        ' The focus message is still handled normally once the stale reference is gone.
        MyBase.WndProc(m)
    End Sub

    Private Sub JALRATONavBar_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles Me.Layout
        UpdateLayout()
    End Sub

    Private Sub UserControl1_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        UpdateLayout()
    End Sub

    Private Sub UpdateLayout()
        Dim GroupHome As Integer
        Dim GroupNav As Integer
        Dim Margin As Integer
        Dim Border As Integer
        Dim Buttons As Integer
        Dim Top As Integer

        ' Centres buttons in the height below a 6-pixel top band; e.g. Height 36 and button height
        ' 24 give Top = 6 + 6/2 = 9.
        Top = CInt(6 + (Me.Height - 6 - Me.cmdHelp.Height) / 2)
        ' Width left after six buttons; e.g. Width 800 with ButtonWidth 100 leaves 200.
        Buttons = Me.Width - (6 * Me.ButtonWidth)
        ' 1.5/14 of the free space per margin: 200/14*1.5 = 21.43, rounded to 21.
        Margin = CInt(Buttons / 14 * 1.5)

        ' Eight margins (two per group box) are taken out and the rest split into the two gaps
        ' between Fraser-nav buttons: (200 - 168)/2 = 16.
        Border = CInt((Buttons - (Margin * 8)) / 2)
        ' Home, Save and Help boxes each hold one button plus two margins: 100 + 42 = 142.
        GroupHome = Me.ButtonWidth + (Margin * 2)
        ' Nav box holds three buttons, two margins and two borders: 300 + 42 + 32 = 374, so 3*142
        ' + 374 = 800 fills the width exactly up to rounding.
        GroupNav = (3 * Me.ButtonWidth) + (Margin * 2) + (Border * 2)

        'GroupBoxes
        Me.fraHome.Location = New System.Drawing.Point(0, 0)
        Me.fraHome.Size = New System.Drawing.Size(GroupHome, Me.Height)
        Me.fraSave.Location = New System.Drawing.Point(GroupHome, 0)
        Me.fraSave.Size = New System.Drawing.Size(GroupHome, Me.Height)
        Me.fraHelp.Location = New System.Drawing.Point(GroupHome * 2, 0)
        Me.fraHelp.Size = New System.Drawing.Size(GroupHome, Me.Height)
        Me.fraNav.Location = New System.Drawing.Point(GroupHome * 3, 0)
        Me.fraNav.Size = New System.Drawing.Size(GroupNav, Me.Height)

        'Buttons
        Me.cmdHelp.Location = New System.Drawing.Point(Margin, Top)
        ' Button coordinates are relative to each one's group box, so every single-button box uses
        ' the same x.
        Me.cmdHome.Location = New System.Drawing.Point(Margin, Top)
        Me.cmdSave.Location = New System.Drawing.Point(Margin, Top)
        Me.cmdBack.Location = New System.Drawing.Point(Margin, Top)
        ' In the example Next sits at 21 + 16 + 100 = 137 and Finish at 21 + 232 = 253, ending at
        ' 353 with a 21-pixel margin left in the 374-wide box.
        Me.cmdNext.Location = New System.Drawing.Point(Margin + Border + Me.ButtonWidth, Top)
        Me.cmdFinish.Location = New System.Drawing.Point(Margin + ((Border + Me.ButtonWidth) * 2), Top)
    End Sub

#Region " Events "
    ''' <summary>
    ''' Each event is raised only after its button's click passes FocusedControlValidates; sender is
    ''' the button, not the bar.
    ''' </summary>
    Public Event HelpClicked(ByVal sender As Object, ByVal e As EventArgs)
    Public Event HomeClicked(ByVal sender As Object, ByVal e As EventArgs)
    Public Event FinishClicked(ByVal sender As Object, ByVal e As EventArgs)
    Public Event SaveClicked(ByVal sender As Object, ByVal e As EventArgs)
    Public Event BackClicked(ByVal sender As Object, ByVal e As EventArgs)
    Public Event NextClicked(ByVal sender As Object, ByVal e As EventArgs)


    ''' <summary>
    ''' An access key (Alt+N) clicks its button while focus is still in the form's control, and
    ''' Mono, unlike .NET, does not validate that control first. Selecting the button validates it,
    ''' as a mouse click does, and the click goes on only when the button took the focus.
    ''' </summary>
    Private Function FocusedControlValidates(ByVal Button As Button) As Boolean
        Button.Select()
        ' A cancelled validation keeps focus on the page control, so the bar's ActiveControl is
        ' then something other than this button.
        Return Me.ActiveControl Is Button
    End Function
    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        ' Same guard in every handler below: a click that failed validation is swallowed and no
        ' event is raised.
        If Not FocusedControlValidates(cmdHelp) Then Exit Sub
        RaiseEvent HelpClicked(sender, e)
    End Sub
    Private Sub cmdHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHome.Click
        If Not FocusedControlValidates(cmdHome) Then Exit Sub
        RaiseEvent HomeClicked(sender, e)
    End Sub
    Private Sub cmdFinish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFinish.Click
        If Not FocusedControlValidates(cmdFinish) Then Exit Sub
        RaiseEvent FinishClicked(sender, e)
    End Sub
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If Not FocusedControlValidates(cmdSave) Then Exit Sub
        RaiseEvent SaveClicked(sender, e)
    End Sub
    Private Sub cmdBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBack.Click
        If Not FocusedControlValidates(cmdBack) Then Exit Sub
        RaiseEvent BackClicked(sender, e)
    End Sub
    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        ' Next follows the same guard, so a page that refuses to validate cannot be left with
        ' Next.
        If Not FocusedControlValidates(cmdNext) Then Exit Sub
        RaiseEvent NextClicked(sender, e)
    End Sub
#End Region
End Class
