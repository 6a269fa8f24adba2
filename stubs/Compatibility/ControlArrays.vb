' Stand-in for the VB6 compatibility library's control arrays: components that hold the
' controls of a VB6 control array by index and raise the controls' events with the control as sender.
Imports System.ComponentModel

Namespace VB6

    Public MustInherit Class BaseControlArray
        Inherits Component
        Implements ISupportInitialize

        Protected ReadOnly Controls As New SortedList(Of Short, Control)

        Protected Sub New(ByVal Container As IContainer)
            If Container IsNot Nothing Then Container.Add(Me)
        End Sub

        Protected Sub SetControl(ByVal Ctl As Control, ByVal Index As Short)
            Controls(Index) = Ctl
            HookUpControl(Ctl)
        End Sub

        Protected Function IndexOf(ByVal Ctl As Control) As Short
            Dim i As Integer = Controls.IndexOfValue(Ctl)
            If i < 0 Then Throw New ArgumentException("The control is not in this control array.")
            Return Controls.Keys(i)
        End Function

        Protected Overridable Sub HookUpControl(ByVal Ctl As Control)
        End Sub

        Public Function LBound() As Short
            If Controls.Count = 0 Then Return 0
            Return Controls.Keys(0)
        End Function

        Public Function UBound() As Short
            If Controls.Count = 0 Then Return -1
            Return Controls.Keys(Controls.Count - 1)
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' LabelArray and RadioButtonArray raise no events in this stub. The compatibility library's
    ''' arrays pass on their controls' events, such as Click or CheckedChanged.
    ''' </summary>
    Public Class LabelArray
        Inherits BaseControlArray

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Short) As Label
            Get
                Return CType(Controls(Index), Label)
            End Get
        End Property

        Public Sub SetIndex(ByVal o As Label, ByVal Index As Short)
            SetControl(o, Index)
        End Sub
    End Class

    Public Class RadioButtonArray
        Inherits BaseControlArray

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Short) As RadioButton
            Get
                Return CType(Controls(Index), RadioButton)
            End Get
        End Property

        Public Sub SetIndex(ByVal o As RadioButton, ByVal Index As Short)
            SetControl(o, Index)
        End Sub
    End Class

    ''' <summary>
    ''' Only TextChanged, KeyPress and Leave are passed on here. The compatibility library's
    ''' TextBoxArray raises the full set of TextBox events.
    ''' </summary>
    Public Class TextBoxArray
        Inherits BaseControlArray

        Public Event TextChanged As EventHandler
        Public Event KeyPress As KeyPressEventHandler
        Public Event Leave As EventHandler

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Short) As TextBox
            Get
                Return CType(Controls(Index), TextBox)
            End Get
        End Property

        Public Sub SetIndex(ByVal o As TextBox, ByVal Index As Short)
            SetControl(o, Index)
        End Sub

        Public Function GetIndex(ByVal o As TextBox) As Short
            Return IndexOf(o)
        End Function

        Protected Overrides Sub HookUpControl(ByVal Ctl As Control)
            AddHandler Ctl.TextChanged, AddressOf OnTextChanged
            AddHandler Ctl.KeyPress, AddressOf OnKeyPress
            AddHandler Ctl.Leave, AddressOf OnLeave
        End Sub

        Private Sub OnTextChanged(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent TextChanged(sender, e)
        End Sub

        Private Sub OnKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
            RaiseEvent KeyPress(sender, e)
        End Sub

        Private Sub OnLeave(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent Leave(sender, e)
        End Sub
    End Class

    ''' <summary>
    ''' Only SelectedIndexChanged and KeyPress are passed on here. The compatibility library's
    ''' ComboBoxArray raises the full set of ComboBox events.
    ''' </summary>
    Public Class ComboBoxArray
        Inherits BaseControlArray

        Public Event SelectedIndexChanged As EventHandler
        Public Event KeyPress As KeyPressEventHandler

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Short) As ComboBox
            Get
                Return CType(Controls(Index), ComboBox)
            End Get
        End Property

        Public Sub SetIndex(ByVal o As ComboBox, ByVal Index As Short)
            SetControl(o, Index)
        End Sub

        Public Function GetIndex(ByVal o As ComboBox) As Short
            Return IndexOf(o)
        End Function

        Protected Overrides Sub HookUpControl(ByVal Ctl As Control)
            AddHandler CType(Ctl, ComboBox).SelectedIndexChanged, AddressOf OnSelectedIndexChanged
            AddHandler Ctl.KeyPress, AddressOf OnKeyPress
        End Sub

        Private Sub OnSelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent SelectedIndexChanged(sender, e)
        End Sub

        Private Sub OnKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
            RaiseEvent KeyPress(sender, e)
        End Sub
    End Class

End Namespace
