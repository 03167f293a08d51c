// Stand-in for C1.Win.C1FlexGrid (a commercial grid control that is not served): a small working
// grid with only the members the program's forms use. It keeps its cells, columns and named
// styles, paints them, selects the cell clicked (before Click and DoubleClick are raised) and lets
// a cell of an editable column be edited (double-click or F2, Enter to keep, Escape to drop).
namespace C1.Win.C1FlexGrid
{
    using System;
    using System.Collections.Generic;
    using System.ComponentModel;
    using System.Drawing;
    using System.Text.RegularExpressions;
    using System.Windows.Forms;

    public enum SelectionModeEnum { Default, Cell, Row }
    public enum HighLightEnum { Always, Never }
    public enum FocusRectEnum { Light, None }
    public enum AllowMergingEnum { None, RestrictCols }
    public enum TextAlignEnum { LeftCenter, CenterCenter, RightCenter }
    public enum CellStyleEnum { Normal }

    public class C1FlexGrid : Control, ISupportInitialize
    {
        internal readonly List<object[]> cells = new List<object[]>();
        internal readonly List<CellStyle[]> cellStyles = new List<CellStyle[]>();
        private readonly TextBox editor = new TextBox { Visible = false, BorderStyle = BorderStyle.None };
        private int firstRow = 1;
        private bool redraw = true;

        public C1FlexGrid()
        {
            Rows = new RowCollection(this);
            Cols = new ColumnCollection(this);
            Styles = new CellStyleCollection();
            Selection = new CellRange(this, 0, 0);
            DoubleBuffered = true;
            BackColor = SystemColors.Window;
            Controls.Add(editor);
            editor.KeyDown += (s, e) =>
            {
                if (e.KeyCode == Keys.Enter) { SetData(Selection.r1, Selection.c1, editor.Text); editor.Visible = false; }
                if (e.KeyCode == Keys.Escape) editor.Visible = false;
            };
            editor.Leave += (s, e) => { if (editor.Visible) { SetData(Selection.r1, Selection.c1, editor.Text); editor.Visible = false; } };
            Rows.Count = 1;
        }

        public RowCollection Rows { get; }
        public ColumnCollection Cols { get; }
        public CellStyleCollection Styles { get; }
        public CellRange Selection { get; private set; }
        public SelectionModeEnum SelectionMode { get; set; }
        public HighLightEnum HighLight { get; set; }
        public FocusRectEnum FocusRect { get; set; }
        public AllowMergingEnum AllowMerging { get; set; }
        /// <summary>
        /// The stub stores ScrollBars and FocusRect but never uses them. It draws no scroll bars
        /// and scrolls only with the mouse wheel, whereas C1FlexGrid shows the scroll bars asked
        /// for.
        /// </summary>
        public ScrollBars ScrollBars { get; set; }

        public bool Redraw
        {
            get { return redraw; }
            set { redraw = value; if (value) Invalidate(); }
        }

        /// <summary>"count,...,Columns:0{Width:84;Caption:"Symbol";AllowEditing:False;...}	1{...}"</summary>
        public string ColumnInfo
        {
            // The getter always gives an empty string in this stub, whereas C1FlexGrid's
            // ColumnInfo gives back the current column layout.
            get { return ""; }
            set
            {
                // The setter applies only the column count and each column's Width, Caption and
                // AllowEditing. Any other setting in the string is ignored, where C1FlexGrid
                // applies it.
                Cols.Count = int.Parse(value.Split(',')[0]);
                foreach (Match m in Regex.Matches(value, @"(\d+)\{([^}]*)\}"))
                {
                    Column col = Cols[int.Parse(m.Groups[1].Value)];
                    string info = m.Groups[2].Value;
                    Match width = Regex.Match(info, @"Width:(\d+)");
                    if (width.Success) col.Width = int.Parse(width.Groups[1].Value);
                    Match caption = Regex.Match(info, "Caption:\"([^\"]*)\"");
                    if (caption.Success) SetData(0, col.Index, caption.Groups[1].Value);
                    col.AllowEditing = !info.Contains("AllowEditing:False");
                }
            }
        }

        /// <summary>Named styles, tab separated: "Normal{...}	Fixed{BackColor:Control;...}	goButton{BackColor:Lime;}"</summary>
        public string StyleInfo
        {
            // The getter always gives an empty string here, unlike C1FlexGrid, which gives back
            // the current style definitions.
            get { return ""; }
            set
            {
                // Only BackColor and ForeColor are read, and only as color names. Other style
                // settings in the string are ignored, where C1FlexGrid applies them.
                foreach (Match m in Regex.Matches(value, @"(\w+)\{([^}]*)\}"))
                {
                    CellStyle style = Styles.Add(m.Groups[1].Value);
                    Match back = Regex.Match(m.Groups[2].Value, @"BackColor:(\w+)");
                    if (back.Success) style.BackColor = Color.FromName(back.Groups[1].Value);
                    Match fore = Regex.Match(m.Groups[2].Value, @"ForeColor:(\w+)");
                    if (fore.Success) style.ForeColor = Color.FromName(fore.Groups[1].Value);
                }
            }
        }

        public object this[int row, int col]
        {
            get { return GetData(row, col); }
            set { SetData(row, col, value); }
        }

        public object GetData(int row, int col) => cells[row][col];

        public bool SetData(int row, int col, object data)
        {
            cells[row][col] = data;
            Invalidate();
            return true;
        }

        public void SetCellStyle(int row, int col, string styleName)
        {
            cellStyles[row][col] = Styles[styleName];
            Invalidate();
        }

        /// <summary>Adds a row at the end; the text's tab-separated items fill its columns.</summary>
        public void AddItem(string item)
        {
            Rows.Count++;
            string[] items = item.Split('\t');
            for (int c = 0; c < items.Length && c < Cols.Count; c++) cells[Rows.Count - 1][c] = items[c];
            Invalidate();
        }

        public void RemoveItem() => RemoveItem(Rows.Count - 1);

        public void RemoveItem(int row)
        {
            cells.RemoveAt(row);
            cellStyles.RemoveAt(row);
            if (Selection.r1 >= Rows.Count) Selection = new CellRange(this, Rows.Count - 1, Selection.c1);
            Invalidate();
        }

        /// <summary>The first row from rowStart whose cell in col holds the text, or -1.</summary>
        public int FindRow(string text, int rowStart, int col, bool caseSensitive, bool fullMatch, bool wrap)
        {
            StringComparison how = caseSensitive ? StringComparison.Ordinal : StringComparison.OrdinalIgnoreCase;
            // The wrap argument is ignored: the search stops at the last row. C1FlexGrid's FindRow
            // goes on from the first row when wrap is true.
            for (int r = Math.Max(rowStart, 0); r < Rows.Count; r++)
            {
                string cell = Convert.ToString(cells[r][col]);
                if (fullMatch ? string.Equals(cell, text, how) : cell.StartsWith(text ?? "", how)) return r;
            }
            return -1;
        }

        public CellRange GetCellRange(int row, int col) => new CellRange(this, row, col);

        public void Select(int row, int col)
        {
            Selection = new CellRange(this, row, col);
            Invalidate();
        }

        /// <summary>
        /// BeginInit and EndInit do nothing in this stub.
        /// </summary>
        public void BeginInit() { }

        public void EndInit() { }

        internal void SetSize(int rows, int cols)
        {
            while (cells.Count > rows) { cells.RemoveAt(cells.Count - 1); cellStyles.RemoveAt(cellStyles.Count - 1); }
            while (cells.Count < rows) { cells.Add(new object[cols]); cellStyles.Add(new CellStyle[cols]); }
            for (int r = 0; r < rows; r++)
            {
                object[] row = cells[r];
                CellStyle[] styles = cellStyles[r];
                Array.Resize(ref row, cols);
                Array.Resize(ref styles, cols);
                cells[r] = row;
                cellStyles[r] = styles;
            }
            Invalidate();
        }

        private Rectangle CellBounds(int row, int col)
        {
            int x = 0;
            for (int c = 0; c < col; c++) if (Cols[c].Visible) x += Cols[c].Width;
            int y = row == 0 ? 0 : (row - firstRow + 1) * Rows.DefaultSize;
            return new Rectangle(x, y, Cols[col].Width, Rows.DefaultSize);
        }

        private bool HitCell(Point p, out int row, out int col)
        {
            row = p.Y < Rows.DefaultSize ? 0 : p.Y / Rows.DefaultSize - 1 + firstRow;
            for (col = 0; col < Cols.Count; col++)
                if (Cols[col].Visible && CellBounds(row, col).Contains(p.X, CellBounds(row, col).Y)) return row < Rows.Count;
            return false;
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            if (HitCell(e.Location, out int row, out int col)) Select(row, SelectionMode == SelectionModeEnum.Row ? 0 : col);
            Focus();
            base.OnMouseDown(e);
        }

        protected override void OnDoubleClick(EventArgs e)
        {
            base.OnDoubleClick(e);
            BeginEdit();
        }

        protected override void OnKeyDown(KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F2) BeginEdit();
            base.OnKeyDown(e);
        }

        private void BeginEdit()
        {
            int row = Selection.r1, col = Selection.c1;
            if (SelectionMode == SelectionModeEnum.Row)
                col = Cols.IndexOfEditable();
            if (row < 1 || row >= Rows.Count || col < 0 || !Cols[col].AllowEditing) return;
            Selection = new CellRange(this, row, col);
            editor.Bounds = CellBounds(row, col);
            editor.Text = Convert.ToString(cells[row][col]);
            editor.Visible = true;
            editor.Focus();
        }

        protected override void OnMouseWheel(MouseEventArgs e)
        {
            firstRow = Math.Max(1, Math.Min(Rows.Count - 1, firstRow - Math.Sign(e.Delta)));
            Invalidate();
            base.OnMouseWheel(e);
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            if (!redraw) return;
            CellStyle fixedStyle = Styles["Fixed"];
            for (int r = 0; r < Rows.Count; r++)
            {
                if (r > 0 && r < firstRow) continue;
                for (int c = 0; c < Cols.Count; c++)
                {
                    if (!Cols[c].Visible) continue;
                    Rectangle bounds = CellBounds(r, c);
                    if (bounds.Top > Height) break;
                    CellStyle style = cellStyles[r][c];
                    bool selected = r > 0 && r == Selection.r1 && HighLight != HighLightEnum.Never && (SelectionMode == SelectionModeEnum.Row || c == Selection.c1);
                    Color back = selected ? SystemColors.Highlight : style != null && !style.BackColor.IsEmpty ? style.BackColor
                        : r == 0 && !fixedStyle.BackColor.IsEmpty ? fixedStyle.BackColor : r == 0 ? SystemColors.Control : BackColor;
                    Color fore = selected ? SystemColors.HighlightText : style != null && !style.ForeColor.IsEmpty ? style.ForeColor : ForeColor;
                    using (Brush brush = new SolidBrush(back)) e.Graphics.FillRectangle(brush, bounds);
                    e.Graphics.DrawRectangle(SystemPens.ControlDark, bounds.X, bounds.Y, bounds.Width - 1, bounds.Height - 1);
                    // Merging here only leaves out the text of a cell that repeats the one above
                    // it, and each cell keeps its own border. C1FlexGrid draws such a run as one
                    // spanning cell.
                    bool merged = r > 1 && Cols[c].AllowMerging && AllowMerging != AllowMergingEnum.None && Equals(cells[r][c], cells[r - 1][c]);
                    TextFormatFlags align = style != null && style.TextAlign == TextAlignEnum.CenterCenter ? TextFormatFlags.HorizontalCenter
                        : style != null && style.TextAlign == TextAlignEnum.RightCenter ? TextFormatFlags.Right : TextFormatFlags.Left;
                    if (!merged)
                        TextRenderer.DrawText(e.Graphics, Convert.ToString(cells[r][c]), Font, bounds, fore, align | TextFormatFlags.VerticalCenter);
                }
            }
            base.OnPaint(e);
        }
    }

    public class RowCollection
    {
        private readonly C1FlexGrid grid;
        internal RowCollection(C1FlexGrid grid) { this.grid = grid; }

        public int Count
        {
            get { return grid.cells.Count; }
            set { grid.SetSize(value, grid.Cols.Count); }
        }

        public int DefaultSize { get; set; } = 17;
    }

    public class Column
    {
        internal Column(int index) { Index = index; }
        public int Index { get; }
        public int Width { get; set; } = 60;
        public bool Visible { get; set; } = true;
        public bool AllowMerging { get; set; }
        public bool AllowEditing { get; set; } = true;
    }

    public class ColumnCollection
    {
        private readonly C1FlexGrid grid;
        private readonly List<Column> columns = new List<Column>();
        internal ColumnCollection(C1FlexGrid grid) { this.grid = grid; }

        public Column this[int index] => columns[index];

        public int Count
        {
            get { return columns.Count; }
            set
            {
                while (columns.Count < value) columns.Add(new Column(columns.Count));
                if (columns.Count > value) columns.RemoveRange(value, columns.Count - value);
                grid.SetSize(grid.Rows.Count, value);
            }
        }

        internal int IndexOfEditable() => columns.FindIndex(c => c.AllowEditing && c.Visible);
    }

    public class CellStyle
    {
        internal CellStyle(string name) { Name = name; }
        public string Name { get; }
        public TextAlignEnum TextAlign { get; set; }
        public Color ForeColor { get; set; }
        public Color BackColor { get; set; }
    }

    public class CellStyleCollection
    {
        private readonly List<CellStyle> styles = new List<CellStyle>();

        public CellStyle this[int index] => styles[index];
        public CellStyle this[CellStyleEnum index] => styles[(int)index];
        public CellStyle this[string name] => styles.Find(s => s.Name == name) ?? Add(name);

        /// <summary>The style of that name, made when there is none yet.</summary>
        public CellStyle Add(string name)
        {
            CellStyle style = styles.Find(s => s.Name == name);
            if (style == null) styles.Add(style = new CellStyle(name));
            return style;
        }
    }

    public class CellRange
    {
        private readonly C1FlexGrid grid;

        /// <summary>
        /// Every range in this stub is a single cell, with r1 equal to r2 and c1 equal to c2.
        /// C1FlexGrid's ranges can span several rows and columns.
        /// </summary>
        internal CellRange(C1FlexGrid grid, int row, int col)
        {
            this.grid = grid;
            r1 = r2 = row;
            c1 = c2 = col;
        }

        public int r1 { get; }
        public int c1 { get; }
        public int r2 { get; }
        public int c2 { get; }
        public int TopRow => r1;
        public int BottomRow => r2;

        public CellStyle Style
        {
            get { return grid.cellStyles[r1][c1]; }
            set { grid.cellStyles[r1][c1] = value; grid.Invalidate(); }
        }
    }
}
