' About dialog that brands itself for the utility in GlobalVars.iDefaultUtility. Load applies the
' colors, reads a logo and a rich-text notices document from embedded resources, and shows the
' version. The support button replaces the title box text with contact details for the same
' utility. The disclaimer button switches the form between two widths.
Imports Engage_API_Utils.Utils2
Friend Class frmAbout
    Inherits System.Windows.Forms.Form

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub

    Private Sub cmdSupport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSupport.Click
        ' Repeats the per-utility color and scrollbar settings from Load before replacing the
        ' text. Scrollbars are turned off only for JALNORIA and ALMELOR, whose messages are two
        ' lines. BELRAVEL's longer text keeps whatever scrolling the box already has.
        Select Case GlobalVars.iDefaultUtility
            Case GlobalVars.Utility.JALNORIA
                txtlblTitle.BackColor = System.Drawing.Color.FromArgb(255, 7, 121, 141)
                txtlblTitle.ScrollBars = System.Windows.Forms.ScrollBars.None
                txtlblTitle.Text = "For software support, contact" & vbNewLine & "Northern Utility - (555) 010-0100 or support@northern-utility.example"
            Case GlobalVars.Utility.BELRAVEL
                txtlblTitle.BackColor = System.Drawing.Color.FromArgb(255, 238, 225, 193)
                txtlblTitle.Text = "For software support, contact" & vbNewLine & "Southern Utility - Alex Morgan (555) 010-0200 or alex.morgan@southern-utility.example" & vbNewLine & "for Statewide Customized Offering, contact" & vbNewLine & _
                "Jordan Lee (555) 010-0201 or offering@southern-utility.example" & vbNewLine & "for Institutional Partnerships, contact" & vbNewLine & _
                "Casey Reed (555) 010-0202" & vbNewLine & "for Local Government Partnerships, contact" & vbNewLine & _
                "Taylor Brooks (555) 010-0203"
            Case GlobalVars.Utility.ALMELOR
                txtlblTitle.BackColor = System.Drawing.Color.FromArgb(255, 192, 255, 255)
                txtlblTitle.ScrollBars = System.Windows.Forms.ScrollBars.None
                txtlblTitle.Text = "For software support, contact" & vbNewLine & "Coastal Utility - support@coastal-utility.example"
            ' Any other utility value gets a combined list of all three contacts and keeps the
            ' title color it already had.
            Case Else
                txtlblTitle.Text = "For software support, contact" & vbNewLine & "Southern Utility - Alex Morgan (555) 010-0200 or alex.morgan@southern-utility.example" & vbNewLine &
                                    "Coastal Utility - support@coastal-utility.example" & vbNewLine &
                                    "Northern Utility - (555) 010-0100 or support@northern-utility.example"
        End Select
    End Sub

    Private Sub cmdDisclaimer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDisclaimer.Click
        ' Only a width of exactly 776 counts as expanded. Any other width, including one the user
        ' dragged to, snaps to 776, so such a click widens rather than narrows.
        If Me.Width = 776 Then Me.Width = 376 Else Me.Width = 776
    End Sub

    Private Sub frmAbout_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim utility_assy As System.Reflection.Assembly

        ' The shared form colors are applied first, so the per-utility title colors set below
        ' override them for the title box.
        SetFormColors(Me)

        utility_assy = System.Reflection.Assembly.GetExecutingAssembly
        ' The logo resource is chosen by program type, not by utility, so every utility sees the
        ' same logo for a given program.
        imgIcon.Image = Drawing.Image.FromStream(utility_assy.GetManifestResourceStream(GlobalVars.LogoResourceName(GlobalVars.iDefaultProgramType)))

        Me.Text = "About CALRENEX"
        ' Application.ProductVersion comes from the assembly's version attributes, so the label
        ' follows the build settings.
        lblVersion.Text = "Version " & Application.ProductVersion
        Select Case GlobalVars.iDefaultUtility
            Case GlobalVars.Utility.JALNORIA
                txtlblTitle.BackColor = System.Drawing.Color.FromArgb(255, 7, 121, 141)
                txtlblTitle.ScrollBars = System.Windows.Forms.ScrollBars.None
            Case GlobalVars.Utility.BELRAVEL
                txtlblTitle.BackColor = System.Drawing.Color.FromArgb(255, 238, 225, 193)
            Case GlobalVars.Utility.ALMELOR
                txtlblTitle.BackColor = System.Drawing.Color.FromArgb(255, 192, 255, 255)
                txtlblTitle.ScrollBars = System.Windows.Forms.ScrollBars.None
        End Select
        ' The title text is the same for every utility. Once the support button replaces it, only
        ' reopening the form brings it back.
        txtlblTitle.Text = "California's Year " & CStr(2012) & vbCrLf & "Statewide Customized Offering Program"

        ' The notices are embedded under a fixed, namespace-qualified resource name and loaded as
        ' RTF.
        rtbDisclaimers.LoadFile(utility_assy.GetManifestResourceStream("CALRENEX.EngageNotices.rtf"), RichTextBoxStreamType.RichText)
    End Sub

End Class
