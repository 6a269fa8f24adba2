' Draws a header strip above a DataGrid, made of caption cells that can each span several grid
' columns. The header keeps the cell array, while LayoutCells sets each cell's Left and Width from
' the grid's cell bounds and scroll position. LayoutCells reruns whenever the grid paints and
' whenever NumCells changes. OnPaint then has each cell draw itself through DoPaint, which reads
' the header's font, brush, string format and border style, so those settings apply to every cell
' at once.
Option Strict On
Option Explicit On 


<System.Drawing.ToolboxBitmap(GetType(DataGridHeader), "DataGridHeader.bmp")> Public Class DataGridHeader

	Private WithEvents m_Grid As DataGrid

	Private m_Cells() As DataGridHeaderCell
	Private m_ForeBrush As Brush
	Private m_StringFormat As StringFormat

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

		ReDim m_Cells(0)

		' All drawing happens in OnPaint, and these flags let it draw to a buffer without a
		' separate background erase, which avoids flicker.
		Me.SetStyle(ControlStyles.DoubleBuffer, True)
		Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
		Me.SetStyle(ControlStyles.UserPaint, True) 

		m_ForeBrush = System.Drawing.Brushes.Black
		m_StringFormat = New StringFormat

		m_CellBorderStyle = Border3DStyle.Flat
	End Sub

	''' <summary>
	''' Follows the attached grid's width, or falls back to 100 with no grid; the no-grid layout
	''' divides this value among the cells.
	''' </summary>
	Public Overloads ReadOnly Property Width() As Integer
		Get
			If Not m_Grid Is Nothing Then
				Return m_Grid.Width
			End If
			Return 100
		End Get
	End Property

	Private m_TextAlign As ContentAlignment
	Public Property TextAlign() As ContentAlignment
		Get
			Return m_TextAlign
		End Get
		Set(ByVal Value As ContentAlignment)
			m_TextAlign = Value

			' Splits the single ContentAlignment into the horizontal Alignment and vertical
			' LineAlignment of the one StringFormat that all cells share.
			Select Case Value
				Case ContentAlignment.TopLeft
					m_StringFormat.Alignment = StringAlignment.Near
					m_StringFormat.LineAlignment = StringAlignment.Near
				Case ContentAlignment.TopCenter
					m_StringFormat.Alignment = StringAlignment.Center
					m_StringFormat.LineAlignment = StringAlignment.Near
				Case ContentAlignment.TopRight
					m_StringFormat.Alignment = StringAlignment.Far
					m_StringFormat.LineAlignment = StringAlignment.Near
				Case ContentAlignment.MiddleLeft
					m_StringFormat.Alignment = StringAlignment.Near
					m_StringFormat.LineAlignment = StringAlignment.Center
				Case ContentAlignment.MiddleCenter
					m_StringFormat.Alignment = StringAlignment.Center
					m_StringFormat.LineAlignment = StringAlignment.Center
				Case ContentAlignment.MiddleRight
					m_StringFormat.Alignment = StringAlignment.Far
					m_StringFormat.LineAlignment = StringAlignment.Center
				Case ContentAlignment.BottomLeft
					m_StringFormat.Alignment = StringAlignment.Near
					m_StringFormat.LineAlignment = StringAlignment.Far
				Case ContentAlignment.BottomCenter
					m_StringFormat.Alignment = StringAlignment.Center
					m_StringFormat.LineAlignment = StringAlignment.Far
				Case ContentAlignment.BottomRight
					m_StringFormat.Alignment = StringAlignment.Far
					m_StringFormat.LineAlignment = StringAlignment.Far
			End Select
			Invalidate()
		End Set
	End Property

	Private m_CellBorderStyle As Border3DStyle
	Public Event CellBorderStyleChanged As EventHandler

	Public Property CellBorderStyle() As Border3DStyle
		Get
			Return m_CellBorderStyle
		End Get
		Set(ByVal Value As Border3DStyle)
			m_CellBorderStyle = Value
			Invalidate()
			RaiseEvent CellBorderStyleChanged(Me, New EventArgs())
		End Set
	End Property

	Public Overrides Property ForeColor() As Color
		Get
			Return MyBase.ForeColor
		End Get
		Set(ByVal Value As Color)
			Dim oldBrush As Brush = m_ForeBrush
			m_ForeBrush = New SolidBrush(Value)
			' The shared system Black brush must not be disposed, so only brushes created here are
			' released.
			If Not oldBrush Is Nothing AndAlso Not oldBrush Is System.Drawing.Brushes.Black Then
				oldBrush.Dispose()
			End If
			MyBase.ForeColor = Value
		End Set
	End Property

	Public Property Grid() As DataGrid
		Get
			Return Me.m_Grid
		End Get
		Set(ByVal Value As DataGrid)
			Me.m_Grid = Value
			Invalidate()
		End Set
	End Property

	Public Property NumCells() As Integer
		Get
			Return m_Cells.GetLength(0)
		End Get
		Set(ByVal Value As Integer)
			Dim i As Integer
			' Clears the slots past the new count before ReDim Preserve drops them; a Value of 0
			' leaves an empty array.
			For i = Value To m_Cells.GetUpperBound(0)
				m_Cells(i) = Nothing
			Next
			ReDim Preserve m_Cells(Value - 1)
			' Kept cells are left as they are, and only new slots get an empty-text cell linked
			' back to this header.
			For i = 0 To Value - 1
				If m_Cells(i) Is Nothing Then
					m_Cells(i) = New DataGridHeaderCell
					m_Cells(i).Text = ""
					m_Cells(i).Parent = Me
				End If
			Next

			LayoutCells()
			Invalidate()
		End Set
	End Property

	Public Class DataGridHeaderCell
		Private m_ColSpan As Integer
		Public Event ColSpanChanged As EventHandler
		Public Property ColSpan() As Integer
			Get
				Return m_ColSpan
			End Get
			Set(ByVal Value As Integer)
				m_ColSpan = Value
				RaiseEvent ColSpanChanged(Me, New EventArgs())
			End Set
		End Property
		Private m_Parent As Control
		Public Event ParentChanged As EventHandler
		Public Property Parent() As DataGridHeader
			Get
				Return CType(m_Parent, DataGridHeader)
			End Get
			Set(ByVal Value As DataGridHeader)
				m_Parent = Value
				RaiseEvent ParentChanged(Me, New EventArgs())
			End Set
		End Property
		Private m_Width As Integer
		Public Event WidthChanged As EventHandler
		Public Property Width() As Integer
			Get
				Return m_Width
			End Get
			Set(ByVal Value As Integer)
				m_Width = Value
				RaiseEvent WidthChanged(Me, New EventArgs())
			End Set
		End Property
		Private m_Text As String
		Public Event TextChanged As EventHandler
		Public Property Text() As String
			Get
				Return m_Text
			End Get
			Set(ByVal Value As String)
				m_Text = Value
				RaiseEvent TextChanged(Me, New EventArgs())
			End Set
		End Property
		Private m_Left As Integer
		Public Event LeftChanged As EventHandler
		Public Property Left() As Integer
			Get
				Return m_Left
			End Get
			Set(ByVal Value As Integer)
				m_Left = Value
				RaiseEvent LeftChanged(Me, New EventArgs())
			End Set
		End Property

		Public Sub DoPaint(ByVal e As PaintEventArgs)
			' Each cell covers the full header height, and its text is laid out inside the same
			' rectangle as its border.
			Dim r As New RectangleF(CType(Left, Single), 0, CType(Width, Single), CType(Parent.Height, Single))

			System.Windows.Forms.ControlPaint.DrawBorder3D(e.Graphics, Left, 0, Width, Parent.Height, Parent.m_CellBorderStyle)
			e.Graphics.DrawString(Me.Text, Parent.Font, Parent.m_ForeBrush, r, Parent.m_StringFormat)
		End Sub

	End Class

	''' <summary>
	''' Out-of-range indexes throw instead of growing the array, so use NumCells to resize; setting
	''' an entry to Nothing hides that cell.
	''' </summary>
	Public Default Property Cells(ByVal Idx As Integer) As DataGridHeaderCell
		Get
			If Idx >= 0 AndAlso Idx <= m_Cells.GetUpperBound(0) Then
				Return m_Cells(Idx)
			End If
			Throw New IndexOutOfRangeException()
		End Get
		Set(ByVal Value As DataGridHeaderCell)
			If Idx >= 0 AndAlso Idx <= m_Cells.GetUpperBound(0) Then
				m_Cells(Idx) = Value
			Else
				Throw New IndexOutOfRangeException()
			End If
		End Set
	End Property

	''' <summary>
	''' Relaying out on every grid repaint keeps the captions aligned with scrolling and column
	''' resizing.
	''' </summary>
	Private Sub m_Grid_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles m_Grid.Paint
		LayoutCells()
		Invalidate()
	End Sub

	Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
		MyBase.OnPaint(e)

		Dim c As DataGridHeaderCell
		For Each c In m_Cells
			If Not c Is Nothing Then
				c.DoPaint(e)
			End If
		Next c

		' lblCorner is painted after the cells, over the row-header area.
		lblCorner.DoPaint(e)
	End Sub

	' Need to figure out cell positions
	Private Sub LayoutCells()
		SuspendLayout()
		If Not m_Grid Is Nothing Then
			' A cell with ColSpan 0 or 1 takes one column, and a cell with ColSpan n takes the
			' next n columns starting at ColIdx.
			lblCorner.Width = m_Grid.RowHeaderWidth + 1
			Dim ColIdx As Integer = 0
			Dim cell As DataGridHeaderCell
			Dim i As Integer
			For i = 0 To m_Cells.GetUpperBound(0)
				cell = m_Cells(i)
				If cell Is Nothing Then
					Continue For
				End If

				Try
					Dim gBounds As Rectangle = m_Grid.GetCellBounds(0, ColIdx)
					' A column scrolled off to the left pushes the cell off-screen by its width
					' plus one border pixel.
					If ColIdx < m_Grid.FirstVisibleColumn Then
						cell.Left = -(gBounds.Width + 1)
					Else
						cell.Left = gBounds.Left
					End If
					cell.Width = gBounds.Width + 1
					ColIdx += 1

					Dim x As Integer
					For x = 2 To cell.ColSpan
						gBounds = m_Grid.GetCellBounds(0, ColIdx)
						If ColIdx < m_Grid.FirstVisibleColumn Then
							cell.Left -= gBounds.Width + 1
						ElseIf ColIdx = m_Grid.FirstVisibleColumn Then
							cell.Left += gBounds.Left
						End If
						cell.Width += gBounds.Width + 1
						ColIdx += 1
					Next
				Catch ex As System.Exception
					' If any grid query throws, the cell falls back to the corner width and sits
					' right after the previous cell.
					cell.Width = lblCorner.Width
					If i > 0 Then
						cell.Left = m_Cells(i - 1).Left + m_Cells(i - 1).Width
					Else
						cell.Left = lblCorner.Width
					End If
				End Try
			Next

		Else

			lblCorner.Left = 0
			' Without a grid, the width is split evenly among the corner and the cells. Example:
			' Width 100 with 3 cells gives 25 each, so the cells sit at Left 25, 50 and 75.
			lblCorner.Width = CInt(Width / (m_Cells.GetLength(0) + 1))
			Dim ColIdx As Integer = 0
			For Each cell As DataGridHeaderCell In m_Cells
				Try
					' ColIdx is incremented before any failure, so a Nothing cell still uses up
					' its slot and the later cells keep their positions.
					ColIdx += 1
					cell.Width = lblCorner.Width
					cell.Left = cell.Width * ColIdx
				Catch ex As System.Exception
				End Try
			Next cell

		End If

		ResumeLayout()
	End Sub

	''' <summary>
	''' Hides the control's own Resize and is raised only when the attached grid resizes, not when
	''' the header itself does.
	''' </summary>
	Public Shadows Event Resize As ResizeEventHandler
	Private Sub m_Grid_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_Grid.Resize
		RaiseEvent Resize(Me, New EventArgs())
	End Sub

	Public Delegate Sub ResizeEventHandler(ByVal sender As Object, ByVal e As EventArgs)

End Class
