' Stand-in for the PDF viewer ActiveX control (AxPdfLib.AxPdf) that frmHelpViewer holds, written from
' its calls. The PDF renderer is not rebuilt: the control takes the file, counts its pages and shows
' (and prints) which file and page it holds.
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Text.RegularExpressions

Public Class AxPdf
    Inherits Control
    Implements ISupportInitialize

    Private m_File As String = ""
    Private m_Page As Integer
    Private m_Pages As Integer
    Private m_Toolbar As Boolean = True

    Public Property OcxState As AxHost.State

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub

    ''' <summary>Takes the file ("" unloads it); False when there is no such file.</summary>
    Public Function LoadFile(ByVal fileName As String) As Boolean
        m_File = ""
        m_Page = 0
        m_Pages = 0
        If fileName <> "" AndAlso IO.File.Exists(fileName) Then
            m_File = fileName
            m_Page = 1
            ' Page objects: /Type /Page, not /Pages.
            m_Pages = Regex.Matches(IO.File.ReadAllText(fileName, System.Text.Encoding.GetEncoding(28591)), "/Type\s*/Page(?!s)").Count
        End If
        Invalidate()
        Return fileName = "" OrElse m_File <> ""
    End Function

    Public Sub setCurrentPage(ByVal page As Integer)
        If m_File = "" Then Return
        m_Page = Math.Max(1, If(m_Pages > 0, Math.Min(page, m_Pages), page))
        Invalidate()
    End Sub

    Public Sub gotoNextPage()
        setCurrentPage(m_Page + 1)
    End Sub

    Public Sub gotoPreviousPage()
        setCurrentPage(m_Page - 1)
    End Sub

    Public Sub setShowToolbar(ByVal show As Boolean)
        m_Toolbar = show
        Invalidate()
    End Sub

    Public Sub printWithDialog()
        Using doc As New PrintDocument(), dlg As New PrintDialog()
            AddHandler doc.PrintPage, Sub(s, e) e.Graphics.DrawString(Caption(), Font, Brushes.Black, e.MarginBounds)
            dlg.Document = doc
            If dlg.ShowDialog(Me) = DialogResult.OK Then doc.Print()
        End Using
    End Sub

    ''' <summary>What the control shows: the file and the page it holds.</summary>
    Private Function Caption() As String
        If m_File = "" Then Return "(no document)"
        Return IO.Path.GetFileName(m_File) & vbCrLf & "Page " & m_Page & If(m_Pages > 0, " of " & m_Pages, "")
    End Function

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        e.Graphics.Clear(Color.White)
        Dim r As Rectangle = ClientRectangle
        If m_Toolbar Then
            e.Graphics.FillRectangle(SystemBrushes.Control, 0, 0, r.Width, 24)
            r = Rectangle.FromLTRB(0, 24, r.Right, r.Bottom)
        End If
        TextRenderer.DrawText(e.Graphics, Caption(), Font, r, Color.Black, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
    End Sub
End Class
