// Stand-in for the MSFlexGrid ActiveX control's wrapper (AxMSFlexGridLib.AxMSFlexGrid, MSFlexGridLib.FillStyleSettings):
// a grid that keeps its cells' text and formatting, draws them, moves its current cell with clicks and keys and
// raises the grid's events. Column widths and row heights are in twips (15 to the pixel). The control's design-time
// state (OcxState) is not kept: a designer sets the layout its form expects through Rows, Cols and FixedRows, and a
// write to a cell, row or column beyond the grid's size grows the grid.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace MSFlexGridLib
{
    public enum FillStyleSettings { flexFillSingle = 0, flexFillRepeat = 1 }
}

namespace AxMSFlexGridLib
{
    public class DMSFlexGridEvents_KeyUpEvent
    {
        public short keyCode;
        public short shift;
        public DMSFlexGridEvents_KeyUpEvent(short keyCode, short shift) { this.keyCode = keyCode; this.shift = shift; }
    }

    public delegate void DMSFlexGridEvents_KeyUpEventHandler(object sender, DMSFlexGridEvents_KeyUpEvent e);

    // An indexed property in VB's property form, as in grid.ColWidth(c) = w.
    public sealed class Indexed1<T>
    {
        readonly Func<int, T> getter; readonly Action<int, T> setter;
        internal Indexed1(Func<int, T> getter, Action<int, T> setter) { this.getter = getter; this.setter = setter; }
        public T this[int i]
        {
            get { return getter(i); }
            set { if (setter == null) throw new NotSupportedException("The property is read-only."); setter(i, value); }
        }
    }

    // grid.TextMatrix(r, c) = v.
    public sealed class Indexed2<T>
    {
        readonly Func<int, int, T> getter; readonly Action<int, int, T> setter;
        internal Indexed2(Func<int, int, T> getter, Action<int, int, T> setter) { this.getter = getter; this.setter = setter; }
        public T this[int r, int c] { get { return getter(r, c); } set { setter(r, c, value); } }
    }

    public class AxMSFlexGrid : Control, ISupportInitialize
    {
        const int TwipsPerPixel = 15;
        class Cell { public string Text = ""; public Color Back = Color.Empty, Fore = Color.Empty; public bool Bold; }
        class Line { public List<Cell> Cells = new List<Cell>(); public int Height = -1; public bool Merge; }
        class Column { public int Width = -1; public bool Merge; public char Align; }

        readonly List<Line> rows = new List<Line>();
        readonly List<Column> cols = new List<Column>();
        readonly VScrollBar vScroll = new VScrollBar();
        readonly HScrollBar hScroll = new HScrollBar();
        int fixedRows = 1;
        /// <summary>
        /// The fixed column count is always one here, and there is no FixedCols property to change
        /// it. The grid itself lets FixedCols be set.
        /// </summary>
        readonly int fixedCols = 1;
        int row = 1, col = 1, colSel = 1, topRow = 1, leftCol = 1;
        bool redraw = true, vNeeded, hNeeded;
        string formatString = "";
        Font boldFont;

        public event EventHandler ClickEvent, DblClick, EnterCell, LeaveCell;
        public event DMSFlexGridEvents_KeyUpEventHandler KeyUpEvent;

        public AxMSFlexGrid()
        {
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.UserPaint |
                     ControlStyles.ResizeRedraw | ControlStyles.Selectable, true);
            BackColor = SystemColors.Window;
            ForeColor = SystemColors.WindowText;
            BackColorSel = SystemColors.Highlight;
            ForeColorSel = SystemColors.HighlightText;
            vScroll.Dock = DockStyle.Right; hScroll.Dock = DockStyle.Bottom;
            vScroll.Visible = hScroll.Visible = false;
            vScroll.ValueChanged += (s, e) => { topRow = fixedRows + vScroll.Value; Invalidate(); };
            hScroll.ValueChanged += (s, e) => { leftCol = fixedCols + hScroll.Value; Invalidate(); };
            Controls.Add(vScroll); Controls.Add(hScroll);
            SetRows(2); SetCols(2);
            TextMatrix = new Indexed2<string>(get_TextMatrix, set_TextMatrix);
            ColWidth = new Indexed1<int>(get_ColWidth, set_ColWidth);
            RowHeight = new Indexed1<int>(get_RowHeight, set_RowHeight);
            MergeRow = new Indexed1<bool>(get_MergeRow, set_MergeRow);
            MergeCol = new Indexed1<bool>(get_MergeCol, set_MergeCol);
            RowIsVisible = new Indexed1<bool>(get_RowIsVisible, null);
        }

        public AxHost.State OcxState { get; set; }
        public void BeginInit() { }
        public void EndInit() { }

        // ---- size ----
        public int Rows { get { return rows.Count; } set { SetRows(value); Changed(); } }
        public int Cols { get { return cols.Count; } set { SetCols(value); Changed(); } }
        // The first scrollable row becomes the current and top row, as in the grid.
        public int FixedRows { get { return fixedRows; } set { Grow(value, 0); fixedRows = row = topRow = value; Changed(); } }

        void SetRows(int n)
        {
            while (rows.Count > n) rows.RemoveAt(rows.Count - 1);
            while (rows.Count < n) rows.Add(NewLine());
            if (row >= n) row = Math.Max(0, n - 1);
            if (topRow >= n) topRow = Math.Max(fixedRows, n - 1);
        }

        void SetCols(int n)
        {
            while (cols.Count > n) cols.RemoveAt(cols.Count - 1);
            while (cols.Count < n) cols.Add(new Column());
            foreach (Line l in rows) Fit(l);
            if (col >= n) col = colSel = Math.Max(0, n - 1);
            if (leftCol >= n) leftCol = Math.Max(fixedCols, n - 1);
        }

        Line NewLine() { Line l = new Line(); Fit(l); return l; }

        void Fit(Line l)
        {
            while (l.Cells.Count > cols.Count) l.Cells.RemoveAt(l.Cells.Count - 1);
            while (l.Cells.Count < cols.Count) l.Cells.Add(new Cell());
        }

        void Grow(int r, int c)
        {
            if (r < 0 || c < 0) throw new ArgumentOutOfRangeException(r < 0 ? "row" : "col");
            if (r >= rows.Count) SetRows(r + 1);
            if (c >= cols.Count) SetCols(c + 1);
        }

        Cell CellAt(int r, int c) { Grow(r, c); return rows[r].Cells[c]; }

        // ---- cells ----
        public Indexed2<string> TextMatrix { get; private set; }
        /// <summary>
        /// A row or column beyond the grid's size reads as an empty string in this stub. The grid
        /// raises a "Subscript out of range" error instead.
        /// </summary>
        public string get_TextMatrix(int r, int c) { return r < rows.Count && c < cols.Count ? rows[r].Cells[c].Text : ""; }
        public void set_TextMatrix(int r, int c, string value) { CellAt(r, c).Text = value ?? ""; Changed(); }

        public override string Text { get { return get_TextMatrix(row, col); } set { set_TextMatrix(row, col, value); } }

        public void AddItem(string item, object index = null)
        {
            int at = index == null ? rows.Count : Convert.ToInt32(index);
            string[] parts = (item ?? "").Split('\t');
            if (parts.Length > cols.Count) SetCols(parts.Length);
            Line l = NewLine();
            for (int i = 0; i < parts.Length; i++) l.Cells[i].Text = parts[i];
            rows.Insert(at, l);
            Changed();
        }

        public void RemoveItem(int index)
        {
            // This stub removes any row, including the last non-fixed one. The grid refuses to
            // remove its last non-fixed row and raises an error.
            rows.RemoveAt(index);
            SetRows(rows.Count);
            Changed();
        }

        public void Clear()
        {
            foreach (Line l in rows) for (int i = 0; i < l.Cells.Count; i++) l.Cells[i] = new Cell();
            Changed();
        }

        // "<Caption|^Caption|>Caption": one column each, captions in row 0, aligned left, centred or right, as wide as the caption.
        public string FormatString
        {
            get { return formatString; }
            set
            {
                formatString = value ?? "";
                // Only the column captions are parsed. The grid also treats the text after a
                // semicolon as row captions, but here a semicolon is kept as part of the last
                // column's caption.
                string[] parts = formatString.Split('|');
                SetCols(parts.Length);
                Grow(0, 0);
                for (int i = 0; i < parts.Length; i++)
                {
                    string s = parts[i];
                    char a = s.Length > 0 && "<^>".IndexOf(s[0]) >= 0 ? s[0] : '\0';
                    if (a != '\0') s = s.Substring(1);
                    cols[i].Align = a;
                    rows[0].Cells[i].Text = s;
                    cols[i].Width = (TextRenderer.MeasureText(s, Font).Width + 6) * TwipsPerPixel;
                }
                Changed();
            }
        }

        // ---- current cell and its formatting ----
        public int Row { get { return row; } set { Grow(value, 0); MoveTo(value, col); } }
        public int Col { get { return col; } set { Grow(0, value); MoveTo(row, value); } }
        public int ColSel { get { return colSel; } set { Grow(0, value); colSel = value; Changed(); } }
        public MSFlexGridLib.FillStyleSettings FillStyle { get; set; }
        public Color BackColorSel { get; set; }
        public Color ForeColorSel { get; set; }
        /// <summary>
        /// CellBackColor, CellForeColor and CellFontBold can only be written in this stub. In the
        /// grid they can also be read back for the current cell.
        /// </summary>
        public Color CellBackColor { set { ForSelection(c => c.Back = value); } }
        public Color CellForeColor { set { ForSelection(c => c.Fore = value); } }
        public bool CellFontBold { set { ForSelection(c => c.Bold = value); } }

        void ForSelection(Action<Cell> apply)
        {
            bool repeat = FillStyle == MSFlexGridLib.FillStyleSettings.flexFillRepeat;
            // With flexFillRepeat the change covers only the current row, from Col to ColSel. The
            // grid's selection also spans the rows up to RowSel, which this stub does not keep.
            int c0 = repeat ? Math.Min(col, colSel) : col, c1 = repeat ? Math.Max(col, colSel) : col;
            for (int c = c0; c <= c1; c++) apply(CellAt(row, c));
            Changed();
        }

        void MoveTo(int r, int c)
        {
            colSel = c;
            if (r == row && c == col) { Changed(); return; }
            LeaveCell?.Invoke(this, EventArgs.Empty);
            row = r; col = c; colSel = c;
            EnterCell?.Invoke(this, EventArgs.Empty);
            Changed();
        }

        // The current cell's place and size in twips, relative to the grid.
        public int CellLeft { get { return Offset(col, fixedCols, leftCol, ColPx) * TwipsPerPixel; } }
        public int CellTop { get { return Offset(row, fixedRows, topRow, RowPx) * TwipsPerPixel; } }
        public int CellWidth { get { return ColPx(col) * TwipsPerPixel; } }
        public int CellHeight { get { return RowPx(row) * TwipsPerPixel; } }

        // ---- rows and columns ----
        public Indexed1<int> ColWidth { get; private set; }
        public int get_ColWidth(int c) { return c < cols.Count && cols[c].Width >= 0 ? cols[c].Width : 64 * TwipsPerPixel; }
        public void set_ColWidth(int c, int value) { Grow(0, c); cols[c].Width = value; Changed(); }

        public Indexed1<int> RowHeight { get; private set; }
        public int get_RowHeight(int r) { return r < rows.Count && rows[r].Height >= 0 ? rows[r].Height : (Font.Height + 4) * TwipsPerPixel; }
        public void set_RowHeight(int r, int value) { Grow(r, 0); rows[r].Height = value; Changed(); }

        public Indexed1<bool> MergeRow { get; private set; }
        public bool get_MergeRow(int r) { return r < rows.Count && rows[r].Merge; }
        public void set_MergeRow(int r, bool value) { Grow(r, 0); rows[r].Merge = value; Changed(); }

        public Indexed1<bool> MergeCol { get; private set; }
        public bool get_MergeCol(int c) { return c < cols.Count && cols[c].Merge; }
        public void set_MergeCol(int c, bool value) { Grow(0, c); cols[c].Merge = value; Changed(); }

        public Indexed1<bool> RowIsVisible { get; private set; }
        public bool get_RowIsVisible(int r)
        {
            int y = Offset(r, fixedRows, topRow, RowPx);
            return r < rows.Count && y >= 0 && y + RowPx(r) <= CellArea.Height;
        }

        public int TopRow
        {
            get { return topRow; }
            set { topRow = Math.Max(fixedRows, Math.Min(value, rows.Count - 1)); Changed(); }
        }

        public bool Redraw { get { return redraw; } set { redraw = value; Changed(); } }

        // ---- layout ----
        int ColPx(int c) { return get_ColWidth(c) / TwipsPerPixel; }
        int RowPx(int r) { return get_RowHeight(r) / TwipsPerPixel; }
        Rectangle CellArea
        {
            get
            {
                return new Rectangle(0, 0, ClientSize.Width - (vNeeded ? vScroll.Width : 0),
                                     ClientSize.Height - (hNeeded ? hScroll.Height : 0));
            }
        }

        // The fixed rows (columns), then the scrolled ones from the first shown.
        static IEnumerable<int> Shown(int count, int fixedCount, int first)
        {
            for (int i = 0; i < count; i++) if (i < fixedCount || i >= first) yield return i;
        }

        int Offset(int index, int fixedCount, int first, Func<int, int> size)
        {
            if (index >= fixedCount && index < first) return -1;
            int acc = 0;
            foreach (int i in Shown(index, fixedCount, first)) acc += size(i);
            return acc;
        }

        int HitIndex(int pos, int count, int fixedCount, int first, Func<int, int> size)
        {
            int acc = 0;
            foreach (int i in Shown(count, fixedCount, first)) { acc += size(i); if (pos < acc) return i; }
            return -1;
        }

        void Changed()
        {
            if (!redraw) return;
            int h = 0, w = 0;
            for (int r = 0; r < rows.Count; r++) h += RowPx(r);
            for (int c = 0; c < cols.Count; c++) w += ColPx(c);
            vScroll.Visible = vNeeded = h > ClientSize.Height && rows.Count > fixedRows;
            hScroll.Visible = hNeeded = w > ClientSize.Width && cols.Count > fixedCols;
            if (!vNeeded) topRow = fixedRows;
            if (!hNeeded) leftCol = fixedCols;
            vScroll.Maximum = Math.Max(0, rows.Count - fixedRows - 1); vScroll.LargeChange = 1;
            hScroll.Maximum = Math.Max(0, cols.Count - fixedCols - 1); hScroll.LargeChange = 1;
            vScroll.Value = Math.Max(0, Math.Min(vScroll.Maximum, topRow - fixedRows));
            hScroll.Value = Math.Max(0, Math.Min(hScroll.Maximum, leftCol - fixedCols));
            Invalidate();
        }

        protected override void OnResize(EventArgs e) { base.OnResize(e); Changed(); }
        protected override void OnFontChanged(EventArgs e) { boldFont = null; base.OnFontChanged(e); Changed(); }

        // ---- drawing ----
        bool SameText(int r1, int c1, int r2, int c2)
        {
            string s = rows[r1].Cells[c1].Text;
            return s.Length > 0 && s == rows[r2].Cells[c2].Text;
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            Graphics g = e.Graphics;
            Rectangle area = CellArea;
            g.Clear(SystemColors.AppWorkspace);
            if (boldFont == null) boldFont = new Font(Font, FontStyle.Bold);
            int y = 0, prevR = -1;
            foreach (int r in Shown(rows.Count, fixedRows, topRow))
            {
                if (y >= area.Height) break;
                int x = 0, prevC = -1;
                foreach (int c in Shown(cols.Count, fixedCols, leftCol))
                {
                    if (x >= area.Width) break;
                    int w = ColPx(c), h = RowPx(r);
                    bool fixedCell = r < fixedRows || c < fixedCols;
                    // Cells merge here whenever MergeRow or MergeCol is set and neighbouring texts
                    // match. The grid merges only when its MergeCells property is set to something
                    // other than flexMergeNever, and this stub has no such property.
                    bool inLeft = prevC >= 0 && (prevC < fixedCols) == (c < fixedCols) && rows[r].Merge && SameText(r, c, r, prevC);
                    bool inAbove = prevR >= 0 && (prevR < fixedRows) == (r < fixedRows) && cols[c].Merge && SameText(r, c, prevR, c);
                    if (!inLeft && !inAbove)
                    {
                        int cw = w, rh = h;
                        for (int c2 = c + 1; rows[r].Merge && c2 < cols.Count && (c2 < fixedCols) == (c < fixedCols) && SameText(r, c, r, c2); c2++) cw += ColPx(c2);
                        for (int r2 = r + 1; cols[c].Merge && r2 < rows.Count && (r2 < fixedRows) == (r < fixedRows) && SameText(r, c, r2, c); r2++) rh += RowPx(r2);
                        DrawCell(g, rows[r].Cells[c], new Rectangle(x, y, cw, rh), r, c, fixedCell);
                    }
                    x += w; prevC = c;
                }
                y += RowPx(r); prevR = r;
            }
            ControlPaint.DrawBorder3D(g, ClientRectangle, Border3DStyle.SunkenOuter);
        }

        void DrawCell(Graphics g, Cell cell, Rectangle rc, int r, int c, bool fixedCell)
        {
            bool current = r == row && c == col;
            bool selected = !fixedCell && !current && r == row && c >= Math.Min(col, colSel) && c <= Math.Max(col, colSel);
            Color back = selected ? BackColorSel : !cell.Back.IsEmpty ? cell.Back : fixedCell ? SystemColors.Control : BackColor;
            Color fore = selected ? ForeColorSel : !cell.Fore.IsEmpty ? cell.Fore : fixedCell ? SystemColors.ControlText : ForeColor;
            using (SolidBrush b = new SolidBrush(back)) g.FillRectangle(b, rc);
            using (Pen p = new Pen(fixedCell ? SystemColors.ControlDark : Color.LightGray))
            {
                g.DrawLine(p, rc.Right - 1, rc.Top, rc.Right - 1, rc.Bottom - 1);
                g.DrawLine(p, rc.Left, rc.Bottom - 1, rc.Right - 1, rc.Bottom - 1);
            }
            char a = cols[c].Align;
            double num;
            if (a == '\0') a = double.TryParse(cell.Text, System.Globalization.NumberStyles.Any, null, out num) ? '>' : '<';
            using (StringFormat sf = new StringFormat(StringFormatFlags.NoWrap))
            using (SolidBrush fb = new SolidBrush(fore))
            {
                sf.Alignment = a == '>' ? StringAlignment.Far : a == '^' ? StringAlignment.Center : StringAlignment.Near;
                sf.LineAlignment = StringAlignment.Center;
                sf.Trimming = StringTrimming.Character;
                g.DrawString(cell.Text.Replace("\r\n", "\n"), cell.Bold ? boldFont : Font, fb, Rectangle.Inflate(rc, -2, 0), sf);
            }
            if (current && !fixedCell && Focused) ControlPaint.DrawFocusRectangle(g, Rectangle.Inflate(rc, -1, -1));
        }

        // ---- mouse and keys ----
        protected override void OnMouseDown(MouseEventArgs e)
        {
            Focus();
            int r = HitIndex(e.Y, rows.Count, fixedRows, topRow, RowPx), c = HitIndex(e.X, cols.Count, fixedCols, leftCol, ColPx);
            if (r >= fixedRows && c >= fixedCols && CellArea.Contains(e.Location)) MoveTo(r, c);
            base.OnMouseDown(e);
        }

        protected override void OnClick(EventArgs e) { base.OnClick(e); ClickEvent?.Invoke(this, e); }
        protected override void OnDoubleClick(EventArgs e) { base.OnDoubleClick(e); DblClick?.Invoke(this, e); }
        protected override void OnGotFocus(EventArgs e) { base.OnGotFocus(e); Invalidate(); }
        protected override void OnLostFocus(EventArgs e) { base.OnLostFocus(e); Invalidate(); }

        protected override void OnMouseWheel(MouseEventArgs e)
        {
            if (vNeeded) TopRow = topRow - e.Delta / 40;
            base.OnMouseWheel(e);
        }

        protected override bool IsInputKey(Keys keyData)
        {
            switch (keyData & Keys.KeyCode)
            {
                case Keys.Up: case Keys.Down: case Keys.Left: case Keys.Right: case Keys.Home: case Keys.End: case Keys.PageUp: case Keys.PageDown: return true;
            }
            return base.IsInputKey(keyData);
        }

        protected override void OnKeyDown(KeyEventArgs e)
        {
            int r = row, c = col;
            switch (e.KeyCode)
            {
                case Keys.Up: r--; break;
                case Keys.Down: r++; break;
                case Keys.Left: c--; break;
                case Keys.Right: c++; break;
                case Keys.PageUp: r -= 10; break;
                case Keys.PageDown: r += 10; break;
                case Keys.Home: c = fixedCols; break;
                case Keys.End: c = cols.Count - 1; break;
            }
            r = Math.Max(fixedRows, Math.Min(r, rows.Count - 1));
            c = Math.Max(fixedCols, Math.Min(c, cols.Count - 1));
            if (r != row || c != col)
            {
                MoveTo(r, c);
                if (r < topRow) TopRow = r;
                while (!get_RowIsVisible(r) && topRow < r) TopRow = topRow + 1;
                if (c < leftCol) leftCol = c;
                while (c > leftCol && Offset(c, fixedCols, leftCol, ColPx) + ColPx(c) > CellArea.Width) leftCol++;
                Changed();
            }
            base.OnKeyDown(e);
        }

        protected override void OnKeyUp(KeyEventArgs e)
        {
            base.OnKeyUp(e);
            short shift = (short)((e.Shift ? 1 : 0) | (e.Control ? 2 : 0) | (e.Alt ? 4 : 0));
            KeyUpEvent?.Invoke(this, new DMSFlexGridEvents_KeyUpEvent((short)e.KeyCode, shift));
        }
    }
}
