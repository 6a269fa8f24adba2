' Shows a modal dialog with a message, clickable link text and one or two buttons, and returns the
' chosen button as a MsgBoxResult. The caller uses ShowMessageWithLink, which sets the caption,
' icon and position, turns each occurrence of the link text into a link, and sets up the buttons
' from the style. It then calls ResizeToFit before ShowDialog. The field NumButtons carries the
' button count from the style setup to the layout step.
Imports VB = Microsoft.VisualBasic
Public Class HyperlinkMessageBox

    ''' <summary>
    ''' Set by the style cases in ShowMessageWithLink and read by ResizeToFit to choose between
    ''' centring one button and centring a pair.
    ''' </summary>
    Private NumButtons As Integer

    Private Sub HyperlinkMessageBox_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Public Function ShowMessageWithLink(ByVal msg As String, ByVal lnk As String, ByVal style As VB.MsgBoxStyle, Optional ByVal cap As String = "CALRENEX", Optional ByVal par As Form = Nothing) As VB.MsgBoxResult

        ' The link text itself becomes the target opened when it is clicked.
        ShowMessageWithLink = ShowMessageWithLink(msg, lnk, lnk, style, cap, par)

    End Function

    Public Function ShowMessageWithLink(ByVal msg As String, ByVal lnk As String, ByVal href As String, ByVal style As VB.MsgBoxStyle, Optional ByVal cap As String = "CALRENEX", Optional ByVal par As Form = Nothing) As VB.MsgBoxResult
        Dim i As Integer, lstart As Integer, llen As Integer

        Me.Text = cap
        Me.Icon = frmStartScreen.DefInstance.Icon

        If Not (par Is Nothing) Then
            Me.Owner = par
            Me.CenterToParent()
        Else
            Utils.PositionForm(Me, True)
        End If

        Me.LinkLabel1.Text = msg
        llen = lnk.Length
        Me.LinkLabel1.Links.Clear()
        If llen > 0 Then
            lstart = msg.IndexOf(lnk)
            ' Each search resumes after the previous match, so matches never overlap; for msg "see
            ' x and x" and lnk "x", links are added at positions 4 and 10.
            Do While lstart > -1
                Me.LinkLabel1.Links.Add(lstart, llen, href)
                lstart = msg.IndexOf(lnk, lstart + llen)
            Loop
        End If
        Select Case style
            Case VB.MsgBoxStyle.OkOnly
                Me.Button1.Text = "&Ok"
                Me.Button1.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Button2.Visible = False
                Me.NumButtons = 1
            Case VB.MsgBoxStyle.OkCancel
                Me.Button1.Text = "&Ok"
                Me.Button1.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Button2.Text = "&Cancel"
                Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
                Me.Button2.Visible = True
                Me.NumButtons = 2
            Case VB.MsgBoxStyle.YesNo
                Me.Button1.Text = "&Yes"
                Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Yes
                Me.Button2.Text = "&No"
                Me.Button2.DialogResult = System.Windows.Forms.DialogResult.No
                Me.Button2.Visible = True
                Me.NumButtons = 2
        End Select
        Me.ResizeToFit()
        Me.Refresh()
        Me.Button1.Select()
        ' The DialogResult values used here (OK, Cancel, Yes, No) have the same numbers as the
        ' matching MsgBoxResult values, so the cast maps them directly.
        ShowMessageWithLink = CType(Me.ShowDialog, VB.MsgBoxResult)
        Return ShowMessageWithLink

    End Function

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim ls As String

        ls = CStr(e.Link.LinkData)
        ' A target opens only if it is non-empty and begins with "http" or "www".
        If Not Nothing = ls AndAlso (ls.StartsWith("http") Or ls.StartsWith("www")) Then
            Process.Start(ls)
        End If

    End Sub

    Private Sub ResizeToFit()
        Dim g As Graphics, w1 As Integer, b12sep As Integer
        Dim s As SizeF

        g = Me.LinkLabel1.CreateGraphics
        ' The text is measured wrapped at the label's current width; the form then grows by the
        ' measured size minus the label size, plus 30 pixels of width.
        s = g.MeasureString(Me.LinkLabel1.Text, Me.LinkLabel1.Font, Me.LinkLabel1.Width)

        Me.Width = CInt(Me.Width + (s.Width - Me.LinkLabel1.Width + 30))
        Me.Height = CInt(Me.Height + (s.Height - Me.LinkLabel1.Height))

        If Me.NumButtons = 1 Then
            Me.Button1.Left = CInt((Me.Width - Me.Button1.Width) / 2)
        Else
            ' Keeps the gap between the buttons as designed and centres both buttons as one block.
            b12sep = Me.Button2.Left - (Me.Button1.Left + Me.Button1.Width)
            w1 = Me.Button1.Width + Me.Button2.Width + b12sep
            Me.Button1.Left = CInt((Me.Width - w1) / 2)
            Me.Button2.Left = Me.Button1.Left + Me.Button1.Width + b12sep
        End If

        g.Dispose()

    End Sub
End Class
