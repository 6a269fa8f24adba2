Imports System.Runtime.InteropServices

Friend Class StatusBarChild
	Public ChildObject As Object
	Public StatusBar As StatusBar
	Public Panel As Short
	Public Margin As Integer
	
    Public Structure RECT
        Dim Left As Integer
        Dim Top As Integer
        Dim Right As Integer
        Dim Bottom As Integer
    End Structure
	
    Public Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal msg As Integer, ByVal wParam As Integer, ByRef lParam As RECT) As Long
	
	Public Const WM_USER As Long = 1024
	Public Const SB_GETRECT As Long = WM_USER + 10
	
    Public Sub New(ByRef obj As Object, ByRef sb As StatusBar, Optional ByRef intPanelNumber As Short = 0, Optional ByVal intMargin As Integer = 2)
        MyBase.New()

        'StatusBarChild Class Initialization
        ChildObject = obj
        StatusBar = sb
        Panel = intPanelNumber
        Margin = intMargin

        ' The rectangle from SB_GETRECT is in the status bar's client coordinates, so the child
        ' must be parented here before Resize places it.
        ChildObject.Parent = StatusBar


        'resize it to fit it's new parent
        Resize()

        'Make the object visible
        ChildObject.Visible = True
    End Sub

    Public Sub Resize()

        'put the child in the correct location and give it the correct size. resize can also be called from the
        '       parent's resize event, to make sure the child stays in the correct place

        'dim R as rectangle within the status bar to fit the child in. start by placing the rectangle over
        'the correct panel
        Dim r As RECT
        ' wParam is the zero-based panel index, and r is filled in place through ByRef.
        SendMessage(StatusBar.Handle.ToInt32, SB_GETRECT, Panel, r)

        'move the child into the rectangle, with the margin offset
        With ChildObject
            .Left = r.Left + Margin
            .Top = r.Top + Margin

            'make sure the child is the right size for the rectangle
            .Height = r.Bottom - r.Top - 2 * Margin
            .Width = r.Right - r.Left - 2 * Margin
        End With
    End Sub
End Class
