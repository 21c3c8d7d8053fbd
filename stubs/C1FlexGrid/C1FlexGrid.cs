// Replacement of the C1FlexGrid grid control (C1.Win.C1FlexGrid): a WinForms control that holds, draws, edits and prints its cells.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace C1.Win.C1FlexGrid
{
    public class C1FlexGrid : Control, ISupportInitialize
    {
        readonly VScrollBar vs = new VScrollBar { Visible = false };
        readonly HScrollBar hs = new HScrollBar { Visible = false };
        readonly TextBox editor = new TextBox { Visible = false, BorderStyle = BorderStyle.None };
        int row = -1, col = -1, editRow = -1, editCol = -1;
        bool redraw = true;

        public C1FlexGrid()
        {
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw | ControlStyles.UserPaint | ControlStyles.Selectable, true);
            Rows = new RowCollection(this);
            Cols = new ColumnCollection(this);
            Rows.Count = 50;
            vs.ValueChanged += (s, e) => { FinishEdit(true); Invalidate(); };
            hs.ValueChanged += (s, e) => { FinishEdit(true); Invalidate(); };
            editor.KeyDown += (s, e) =>
            {
                if (e.KeyCode != Keys.Enter && e.KeyCode != Keys.Escape) return;
                FinishEdit(e.KeyCode == Keys.Enter);
                Focus();
                e.Handled = e.SuppressKeyPress = true;
            };
            editor.LostFocus += (s, e) => FinishEdit(true);
            Controls.Add(vs);
            Controls.Add(hs);
            Controls.Add(editor);
        }

        public RowCollection Rows { get; }
        public ColumnCollection Cols { get; }
        public CellStyleCollection Styles { get; } = new CellStyleCollection();
        public event RowColEventHandler BeforeEdit, AfterEdit;
        public bool AllowEditing { get; set; } = true;
        public AllowMergingEnum AllowMerging { get; set; } = AllowMergingEnum.None;
        public SelectionModeEnum SelectionMode { get; set; }
        public bool Redraw { get => redraw; set { redraw = value; Invalidate(); } }
        // The cell under the mouse pointer, -1 when none.
        public int MouseRow { get; private set; } = -1;
        public int MouseCol { get; private set; } = -1;
        // Designer settings that are kept and not acted on: this grid never drags, freezes, sorts or sizes
        // by itself, and the saved layouts (ColumnInfo, StyleInfo) are not read.
        public bool ShowCursor { get; set; }
        public AllowDraggingEnum AllowDragging { get; set; }
        public AllowFreezingEnum AllowFreezing { get; set; }
        public AllowSortingEnum AllowSorting { get; set; }
        public ShowButtonsEnum ShowButtons { get; set; }
        public Image CellButtonImage { get; set; }
        public bool AutoResize { get; set; }
        public string ColumnInfo { get; set; }
        public string StyleInfo { get; set; }

        public void BeginInit() { }
        public void EndInit() => LayoutChanged();

        // ---- cells ----
        internal Cell CellAt(int r, int c, bool create)
        {
            var cells = Rows[r].Cells;
            var column = Cols[c];
            if (!cells.TryGetValue(column, out var cell) && create) cells[column] = cell = new Cell();
            return cell;
        }

        // A value is stored as the column's DataType when it converts, else as given.
        public object this[int row, int col]
        {
            get => CellAt(row, col, false)?.Data;
            set
            {
                var t = Cols[col].DataType;
                if (value != null && t != null && !t.IsInstanceOfType(value) && value is IConvertible)
                    try { value = Convert.ChangeType(value, t); } catch (Exception) { }
                CellAt(row, col, true).Data = value;
                Invalidate();
            }
        }
        public object this[int row, string colName] { get => this[row, Cols.IndexOf(colName)]; set => this[row, Cols.IndexOf(colName)] = value; }
        public object GetData(int row, string colName) => this[row, colName];

        // Adds a row holding items from column colIndex on, at rowIndex (the end when not given).
        public Row AddItem(object[] items) => AddItem(items, Rows.Count, 0);
        public Row AddItem(object[] items, int rowIndex, int colIndex)
        {
            var r = new Row(this);
            Rows.List.Insert(rowIndex, r);
            for (int i = 0; i < items.Length && colIndex + i < Cols.Count; i++) this[rowIndex, colIndex + i] = items[i];
            LayoutChanged();
            return r;
        }

        public void Clear()
        {
            foreach (Row r in Rows) r.Cells.Clear();
            Invalidate();
        }
        public void Clear(ClearFlags flags, int row, int col)
        {
            var cell = CellAt(row, col, false);
            if (cell == null) return;
            if ((flags & ClearFlags.Content) != 0) cell.Data = null;
            if ((flags & ClearFlags.Style) != 0) cell.Style = null;
            if ((flags & ClearFlags.UserData) != 0) cell.UserData = null;
            Invalidate();
        }

        public CellRange GetCellRange(int row, int col) => new CellRange(this, row, col, row, col);
        public CellRange GetCellRange(int r1, int c1, int r2, int c2) => new CellRange(this, r1, c1, r2, c2);

        // ---- layout ----
        int ColWidth(int c) => Cols[c].Width < 0 ? 64 : Cols[c].Width;
        int ColLeft(int c) { int x = 0; for (int i = 0; i < c; i++) x += ColWidth(i); return x; }
        int FixedHeight => Rows.Fixed * Rows.DefaultSize;
        // Scrolled positions; fixed rows and columns stay in place.
        int X(int c, int sx) => ColLeft(c) - (c < Cols.Fixed ? 0 : sx);
        int Y(int r, int sy) => r * Rows.DefaultSize - (r < Rows.Fixed ? 0 : sy);

        internal void LayoutChanged()
        {
            if (Rows == null || Cols == null) return;
            if (row >= Rows.Count || col >= Cols.Count) row = col = -1;
            int w = ColLeft(Cols.Count), h = Rows.Count * Rows.DefaultSize, fw = ColLeft(Cols.Fixed);
            bool needH = w > ClientSize.Width, needV = h > ClientSize.Height;
            needV |= needH && h > ClientSize.Height - hs.Height;
            needH |= needV && w > ClientSize.Width - vs.Width;
            int vw = ClientSize.Width - (needV ? vs.Width : 0), vh = ClientSize.Height - (needH ? hs.Height : 0);
            SetScroll(vs, needV, h - FixedHeight, vh - FixedHeight, Rows.DefaultSize);
            SetScroll(hs, needH, w - fw, vw - fw, 20);
            vs.Bounds = new Rectangle(vw, 0, vs.Width, Math.Max(0, vh));
            hs.Bounds = new Rectangle(0, vh, Math.Max(0, vw), hs.Height);
            Invalidate();
        }
        static void SetScroll(ScrollBar s, bool on, int content, int view, int step)
        {
            view = Math.Max(1, view);
            s.Visible = on;
            s.Maximum = Math.Max(0, content - 1);
            s.LargeChange = view;
            s.SmallChange = step;
            s.Value = on ? Math.Min(s.Value, Math.Max(0, content - view)) : 0;
        }
        protected override void OnSizeChanged(EventArgs e) { base.OnSizeChanged(e); LayoutChanged(); }

        void HitTest(Point p, out int r, out int c)
        {
            r = c = -1;
            for (int i = 0; i < Rows.Count; i++)
                if ((i < Rows.Fixed || p.Y >= FixedHeight) && p.Y >= Y(i, vs.Value) && p.Y < Y(i, vs.Value) + Rows.DefaultSize) r = i;
            for (int i = 0; i < Cols.Count; i++)
                if ((i < Cols.Fixed || p.X >= ColLeft(Cols.Fixed)) && p.X >= X(i, hs.Value) && p.X < X(i, hs.Value) + ColWidth(i)) c = i;
            if (r < 0 || c < 0) r = c = -1;
        }

        // ---- drawing ----
        protected override void OnPaint(PaintEventArgs e)
        {
            if (!redraw) return;
            e.Graphics.SetClip(new Rectangle(0, 0, vs.Visible ? vs.Left : ClientSize.Width, hs.Visible ? hs.Top : ClientSize.Height));
            PaintCells(e.Graphics, hs.Value, vs.Value, true);
        }

        // Scrolling cells first, then the fixed columns, the fixed rows and their corner over them.
        void PaintCells(Graphics g, int sx, int sy, bool screen)
        {
            foreach (bool fr in new[] { false, true })
                foreach (bool fc in new[] { false, true })
                    for (int r = fr ? 0 : Rows.Fixed; r < (fr ? Rows.Fixed : Rows.Count); r++)
                        for (int c = fc ? 0 : Cols.Fixed; c < (fc ? Cols.Fixed : Cols.Count); c++)
                            PaintCell(g, r, c, sx, sy, screen);
        }

        string CellText(int r, int c) => Convert.ToString(this[r, c]);
        (int, int) HExtent(int r, int c)
        {
            int a = c, b = c, lo = c < Cols.Fixed ? 0 : Cols.Fixed, hi = c < Cols.Fixed ? Cols.Fixed - 1 : Cols.Count - 1;
            string t = CellText(r, c);
            if (t == "" || !Rows[r].AllowMerging) return (a, b);
            while (a > lo && CellText(r, a - 1) == t) a--;
            while (b < hi && CellText(r, b + 1) == t) b++;
            return (a, b);
        }
        // With merging on, fixed cells join equal neighbours along a row whose AllowMerging is set, else
        // down a column whose AllowMerging is set.
        void MergedRange(int r, int c, out int r1, out int c1, out int r2, out int c2)
        {
            r1 = r2 = r; c1 = c2 = c;
            // Any AllowMerging value other than None merges only fixed cells in this stub. In
            // C1FlexGrid, modes such as Free also merge equal cells in the scrollable area.
            if (AllowMerging == AllowMergingEnum.None || (r >= Rows.Fixed && c >= Cols.Fixed)) return;
            (c1, c2) = HExtent(r, c);
            string t = CellText(r, c);
            if (c1 != c2 || t == "" || !Cols[c].AllowMerging) return;
            int lo = r < Rows.Fixed ? 0 : Rows.Fixed, hi = r < Rows.Fixed ? Rows.Fixed - 1 : Rows.Count - 1;
            bool Same(int i) { var (a, b) = HExtent(i, c); return a == b && CellText(i, c) == t; }
            while (r1 > lo && Same(r1 - 1)) r1--;
            while (r2 < hi && Same(r2 + 1)) r2++;
        }

        void PaintCell(Graphics g, int r, int c, int sx, int sy, bool screen)
        {
            MergedRange(r, c, out int r1, out int c1, out int r2, out int c2);
            if (r1 != r || c1 != c) return;
            var rect = Rectangle.FromLTRB(X(c1, sx), Y(r1, sy), X(c2, sx) + ColWidth(c2), Y(r2, sy) + Rows.DefaultSize);
            if (rect.Width <= 0 || !g.IsVisible(rect)) return;
            bool isFixed = r < Rows.Fixed || c < Cols.Fixed;
            var column = Cols[c];
            var cell = CellAt(r, c, false);
            CellStyle style = cell?.Style, colStyle = isFixed ? null : column.StyleOrNull;
            Color back = Pick(style?.BackColor, colStyle?.BackColor, isFixed ? SystemColors.Control : SystemColors.Window);
            Color fore = Pick(style?.ForeColor, colStyle?.ForeColor, SystemColors.ControlText);
            if (screen && !isFixed && (Rows[r].Selected || (r == row && (SelectionMode == SelectionModeEnum.Row || c == col))))
            {
                back = SystemColors.Highlight;
                fore = SystemColors.HighlightText;
            }
            using (var b = new SolidBrush(back)) g.FillRectangle(b, rect);
            using (var p = new Pen(isFixed ? SystemColors.ControlDark : Color.LightGray))
            {
                g.DrawLine(p, rect.Right - 1, rect.Top, rect.Right - 1, rect.Bottom - 1);
                g.DrawLine(p, rect.Left, rect.Bottom - 1, rect.Right - 1, rect.Bottom - 1);
            }
            object v = cell?.Data;
            if (!isFixed && column.DataType == typeof(bool))
            {
                var box = new Rectangle(rect.X + (rect.Width - 13) / 2, rect.Y + (rect.Height - 13) / 2, 13, 13);
                g.FillRectangle(Brushes.White, box);
                g.DrawRectangle(Pens.DimGray, box);
                if (v is bool on && on)
                    using (var p = new Pen(Color.Black, 2))
                        g.DrawLines(p, new[] { new Point(box.X + 3, box.Y + 6), new Point(box.X + 5, box.Y + 9), new Point(box.X + 10, box.Y + 3) });
            }
            else if (v is Image img)
            {
                float k = Math.Min(1f, Math.Min((float)(rect.Width - 2) / img.Width, (float)(rect.Height - 2) / img.Height));
                int w = (int)(img.Width * k), h = (int)(img.Height * k);
                int x = column.ImageAlign == ImageAlignEnum.CenterCenter ? rect.X + (rect.Width - w) / 2 : rect.X + 1;
                g.DrawImage(img, x, rect.Y + (rect.Height - h) / 2, w, h);
            }
            else if (v != null)
            {
                var align = style != null && style.TextAlign != TextAlignEnum.GeneralCenter ? style.TextAlign
                    : isFixed ? column.TextAlignFixed : colStyle?.TextAlign ?? TextAlignEnum.GeneralCenter;
                var code = Type.GetTypeCode(v.GetType());
                bool right = align == TextAlignEnum.GeneralCenter && code >= TypeCode.SByte && code <= TypeCode.Decimal;
                using (var f = new StringFormat { LineAlignment = StringAlignment.Center, Alignment = right ? StringAlignment.Far : StringAlignment.Near, Trimming = StringTrimming.Character })
                using (var b = new SolidBrush(fore))
                {
                    if (style == null || !style.WordWrap) f.FormatFlags |= StringFormatFlags.NoWrap;
                    g.DrawString(Convert.ToString(v), Font, b, new RectangleF(rect.X + 2, rect.Y, rect.Width - 4, rect.Height), f);
                }
            }
        }
        static Color Pick(Color? a, Color? b, Color d) => a.HasValue && !a.Value.IsEmpty ? a.Value : b.HasValue && !b.Value.IsEmpty ? b.Value : d;

        // ---- editing ----
        bool CanEdit(int r, int c) =>
            r >= Rows.Fixed && c >= Cols.Fixed && r < Rows.Count && c < Cols.Count && AllowEditing && Cols[c].AllowEditing
            && Cols[c].DataType != typeof(Image) && ColWidth(c) > 0;

        // BeforeEdit may cancel; a Boolean cell is ticked or cleared at once, any other gets a text box.
        public bool StartEditing(int r, int c)
        {
            if (!CanEdit(r, c)) return false;
            var e = new RowColEventArgs(r, c);
            BeforeEdit?.Invoke(this, e);
            if (e.Cancel) return false;
            if (Cols[c].DataType == typeof(bool))
            {
                this[r, c] = !(this[r, c] is bool on && on);
                AfterEdit?.Invoke(this, new RowColEventArgs(r, c));
                return true;
            }
            editRow = r;
            editCol = c;
            editor.Font = Font;
            editor.Bounds = new Rectangle(X(c, hs.Value) + 1, Y(r, vs.Value) + 1, ColWidth(c) - 2, Rows.DefaultSize - 2);
            editor.Text = CellText(r, c);
            editor.Visible = true;
            editor.Focus();
            editor.SelectAll();
            return true;
        }
        void FinishEdit(bool save)
        {
            if (editRow < 0) return;
            int r = editRow, c = editCol;
            editRow = editCol = -1;
            editor.Visible = false;
            if (!save) return;
            this[r, c] = editor.Text;
            AfterEdit?.Invoke(this, new RowColEventArgs(r, c));
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            FinishEdit(true);
            Focus();
            HitTest(e.Location, out int r, out int c);
            if (r < Rows.Fixed || c < Cols.Fixed) return;
            row = r;
            col = c;
            Invalidate();
            if (e.Button == MouseButtons.Left && Cols[c].DataType == typeof(bool)) StartEditing(r, c);
        }
        protected override void OnDoubleClick(EventArgs e)
        {
            base.OnDoubleClick(e);
            if (row >= 0 && Cols[col].DataType != typeof(bool)) StartEditing(row, col);
        }
        protected override void OnMouseMove(MouseEventArgs e)
        {
            HitTest(e.Location, out int r, out int c);
            MouseRow = r;
            MouseCol = c;
            base.OnMouseMove(e);
        }
        protected override void OnMouseLeave(EventArgs e) { MouseRow = MouseCol = -1; base.OnMouseLeave(e); }
        protected override void OnMouseWheel(MouseEventArgs e)
        {
            base.OnMouseWheel(e);
            if (vs.Visible) vs.Value = Math.Max(0, Math.Min(vs.Maximum - vs.LargeChange + 1, vs.Value - e.Delta / 40 * Rows.DefaultSize));
        }
        protected override bool IsInputKey(Keys k)
        {
            var code = k & Keys.KeyCode;
            return code == Keys.Up || code == Keys.Down || code == Keys.Left || code == Keys.Right || base.IsInputKey(k);
        }
        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e);
            if (row < 0) return;
            int r = row, c = col;
            switch (e.KeyCode)
            {
                case Keys.Up: r--; break;
                case Keys.Down: r++; break;
                case Keys.Left: c--; break;
                case Keys.Right: c++; break;
                case Keys.F2: case Keys.Enter: case Keys.Space: StartEditing(row, col); return;
                default: return;
            }
            if (r < Rows.Fixed || r >= Rows.Count || c < Cols.Fixed || c >= Cols.Count) return;
            row = r;
            col = c;
            Invalidate();
        }

        // ---- printing ----
        // Mono's PrintPreviewDialog needs an installed printer for its page settings, so the preview is
        // a dialog of page images: A4 at 100 dpi, 1-inch margins, the fixed rows repeated on every page,
        // the grid scaled down to the page width when wider.
        public void PrintGrid(string docName, PrintGridFlags flags)
        {
            // The flags argument is never read, so every call ends in this preview window, nothing
            // reaches a printer, and docName only goes into the window title. C1FlexGrid's
            // PrintGrid sends the grid to a printer under docName unless the flags ask for a
            // preview or print dialogs.
            FinishEdit(true);
            int w = ColLeft(Cols.Count), h = Rows.DefaultSize, first = Rows.Fixed;
            var m = new Rectangle(100, 100, 627, 969);
            float k = Math.Min(1f, (float)m.Width / Math.Max(1, w));
            int n = Math.Max(1, (int)((m.Height / k - FixedHeight) / h));
            var pages = new FlowLayoutPanel { Dock = DockStyle.Fill, AutoScroll = true, BackColor = SystemColors.AppWorkspace };
            do
            {
                var page = new Bitmap(827, 1169);
                using (var g = Graphics.FromImage(page))
                {
                    g.Clear(Color.White);
                    g.TranslateTransform(m.Left, m.Top);
                    g.ScaleTransform(k, k);
                    g.SetClip(new Rectangle(0, 0, w, FixedHeight + Math.Min(n, Rows.Count - first) * h));
                    PaintCells(g, 0, (first - Rows.Fixed) * h, false);
                }
                pages.Controls.Add(new PictureBox { Image = page, Size = new Size(620, 877), SizeMode = PictureBoxSizeMode.Zoom, Margin = new Padding(12) });
                first += n;
            } while (first < Rows.Count);
            using (var preview = new Form { Text = "Print Preview " + docName, Size = new Size(700, 800), StartPosition = FormStartPosition.CenterScreen })
            {
                preview.Controls.Add(pages);
                preview.ShowDialog();
            }
        }
    }
}
