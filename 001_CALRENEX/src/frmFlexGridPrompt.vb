' Shows summary text in a grid and records the button that dismissed it in iResult: 1 for OK, 2
' otherwise. A caller gets the shared form through DefInstance, fills gridSummary and sHelpRef,
' shows the form, then reads iResult once the form hides itself. On load the columns are sized to
' fit their text, and the window's position is restored; it is saved again on close.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Friend Class frmFlexGridPrompt
	Inherits System.Windows.Forms.Form
	
	Public iResult As Short
	''' <summary>
	''' Holds a manual file name, optionally followed by a comma and a page number; an empty value
	''' disables the Help button.
	''' </summary>
	Public sHelpRef As String '--> polymorphism used by the help button code
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		iResult = 2
		' Hiding rather than closing keeps this instance and iResult available to the caller.
		Me.Hide()
	End Sub
	
	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click
        If sHelpRef <> "" Then
            ' context help -> display section for the selected field
            Dim sPage As Short
            Dim sAnchor As String
            Dim asHelpRefs() As String

            asHelpRefs = VB.Split(sHelpRef, ",")
            sAnchor = asHelpRefs(0)

            frmHelpViewer.DefInstance.LoadFile(GlobalVars.sManualDir & sAnchor)
            ' Only the first two comma-separated fields are used, and a page is shown only when a
            ' second field exists.
            If UBound(asHelpRefs) > 0 Then
                sPage = Utils.SafeCInt(asHelpRefs(1))
                frmHelpViewer.DefInstance.ShowPage(sPage)
            End If
            frmHelpViewer.DefInstance.Show()
            Utils.SetWindowAbove(Me, frmHelpViewer.DefInstance)
        End If
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		iResult = 1
		Me.Hide()
	End Sub
	
	Private Sub frmFlexGridPrompt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		' Reset on each activation, so the result stays 2 unless OK is clicked.
		iResult = 2
		cmdHelp.Enabled = (sHelpRef <> "")
	End Sub
	
	Private Sub frmFlexGridPrompt_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
		' While visible, the form beeps and shows itself again when it loses activation, unless
		' the help viewer flag is set.
		If Me.Visible And Not bHelpViewerVisible Then
			Beep()
			Me.Show()
		End If
	End Sub
	
	Private Sub frmFlexGridPrompt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim oGraphicsContext As System.Drawing.Graphics
		Dim lTextWidth, lMaxTextWidth, lGridWidth As Integer
		Dim lCol, lRow As Integer
		
		Utils2.SetFormColors(Me)
		Me.Text = "CALRENEX"
		
		If (gridSummary.Cols > 0) And (gridSummary.Rows > 0) Then
			' Row 0 becomes a merged header row at double height.
			gridSummary.MergeRow(0) = True
			gridSummary.RowHeight(0) = gridSummary.RowHeight(0) * 2
			oGraphicsContext = gridSummary.CreateGraphics
			lGridWidth = 0
			' set the width of grid columns to be that of the widest text in any pos in that column
			For lCol = 0 To gridSummary.Cols - 1
				lMaxTextWidth = 0
				For lRow = 0 To gridSummary.Rows - 1
					lMaxTextWidth = Math.Max(lMaxTextWidth, oGraphicsContext.MeasureString(gridSummary.TextMatrix(lRow, lCol), gridSummary.Font).Width)
				Next lRow
				gridSummary.ColWidth(lCol) = VB6.PixelsToTwipsX(lMaxTextWidth)
				lGridWidth = lGridWidth + lMaxTextWidth
			Next lCol
			' If necessary, the grid width is less than the form width expand the grid columns proportionally.
			lTextWidth = Math.Max(0, (oGraphicsContext.VisibleClipBounds.Width - lGridWidth) / gridSummary.Cols)
			oGraphicsContext.Dispose()
			' Spare visible width is shared evenly, e.g. 400 px visible, 300 px of text and 4
			' columns adds 25 px to each; a wider grid adds nothing.
			For lCol = 0 To gridSummary.Cols - 1
				gridSummary.ColWidth(lCol) = gridSummary.ColWidth(lCol) + VB6.PixelsToTwipsX(lTextWidth)
			Next lCol
		End If
		
		Call Utils.PositionForm(Me, True)
	End Sub
	
	Private Sub frmFlexGridPrompt_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
		Call Utils.SavePosition(Me, True)
	End Sub
	
	Public Shared Property DefInstance() As frmFlexGridPrompt
		Get
			' A new form is built when none exists or the last one was disposed, so the prompt can
			' be shown again after closing.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmFlexGridPrompt()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmFlexGridPrompt)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	Private Shared m_vb6FormDefInstance As frmFlexGridPrompt
	Private Shared m_InitializingDefInstance As Boolean
End Class
