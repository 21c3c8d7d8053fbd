// Replacement of the C1FlexGrid grid control (C1.Win.C1FlexGrid): rows, columns, cell ranges, styles and enums.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;

namespace C1.Win.C1FlexGrid
{
    /// <summary>
    /// These enums hold only some of the values that the library's enums define.
    /// </summary>
    public enum AllowDraggingEnum { None }
    public enum AllowFreezingEnum { None, Both }
    public enum AllowMergingEnum { None, Fixed, FixedOnly }
    public enum AllowSortingEnum { None }
    public enum SelectionModeEnum { Cell, Row }
    public enum ShowButtonsEnum { WhenEditing, Always }
    public enum TextAlignEnum { GeneralCenter, LeftCenter }
    public enum ImageAlignEnum { LeftCenter, CenterCenter }
    [Flags] public enum ClearFlags { Content = 1, Style = 2, UserData = 4, All = 7 }
    public enum PrintGridFlags { ShowPreviewDialog = 4 }

    public class RowColEventArgs : EventArgs
    {
        public RowColEventArgs(int row, int col) { Row = row; Col = col; }
        public int Row { get; }
        public int Col { get; }
        public bool Cancel { get; set; }
    }
    public delegate void RowColEventHandler(object sender, RowColEventArgs e);

    /// <summary>
    /// The library's CellStyle has many more settings than the four kept here.
    /// </summary>
    public class CellStyle
    {
        public Color BackColor { get; set; }
        public Color ForeColor { get; set; }
        public TextAlignEnum TextAlign { get; set; }
        public bool WordWrap { get; set; }
    }

    public class CellStyleCollection
    {
        readonly Dictionary<string, CellStyle> styles = new Dictionary<string, CellStyle>();
        // An existing name gives back its style, so a form may set up its styles again.
        public CellStyle Add(string name)
        {
            if (!styles.TryGetValue(name, out var s)) styles[name] = s = new CellStyle();
            return s;
        }
    }

    internal class Cell { public object Data, UserData; public CellStyle Style; }

    public class Row
    {
        readonly C1FlexGrid grid;
        bool selected;
        internal readonly Dictionary<Column, Cell> Cells = new Dictionary<Column, Cell>();
        internal Row(C1FlexGrid grid) { this.grid = grid; }
        public int Index => grid.Rows.List.IndexOf(this);
        public bool AllowMerging { get; set; }
        public bool Selected { get => selected; set { selected = value; grid.Invalidate(); } }
        public object this[int col] { get => grid[Index, col]; set => grid[Index, col] = value; }
    }

    public class Column
    {
        readonly C1FlexGrid grid;
        CellStyle style;
        int width = -1;
        internal Column(C1FlexGrid grid) { this.grid = grid; }
        public string Name { get; set; }
        public int Width { get => width; set { width = value; grid.LayoutChanged(); } }
        public bool AllowEditing { get; set; } = true;
        public bool AllowMerging { get; set; }
        public Type DataType { get; set; }
        public ImageAlignEnum ImageAlign { get; set; }
        public TextAlignEnum TextAlignFixed { get; set; }
        public TextAlignEnum TextAlign { get => Style.TextAlign; set => Style.TextAlign = value; }
        public CellStyle Style => style ?? (style = new CellStyle());
        internal CellStyle StyleOrNull => style;
    }

    public class RowCollection : IEnumerable
    {
        readonly C1FlexGrid grid;
        int fixedCount = 1;
        internal readonly List<Row> List = new List<Row>();
        internal RowCollection(C1FlexGrid grid) { this.grid = grid; }
        public Row this[int index] => List[index];
        public int DefaultSize { get; set; } = 17;
        // Fewer rows than fixed ones leave only those rows fixed.
        public int Count
        {
            get => List.Count;
            set
            {
                while (List.Count < value) List.Add(new Row(grid));
                if (List.Count > value) List.RemoveRange(value, List.Count - value);
                fixedCount = Math.Min(fixedCount, value);
                grid.LayoutChanged();
            }
        }
        public int Fixed { get => fixedCount; set { if (Count < value) Count = value; fixedCount = value; grid.LayoutChanged(); } }
        public IEnumerator GetEnumerator() => List.GetEnumerator();
    }

    public class ColumnCollection
    {
        readonly C1FlexGrid grid;
        int fixedCount = 1;
        internal readonly List<Column> List = new List<Column>();
        internal ColumnCollection(C1FlexGrid grid) { this.grid = grid; Count = 10; }
        public Column this[int index] => List[index];
        public Column this[string name] => List[IndexOf(name)];
        internal int IndexOf(string name) => List.FindIndex(c => c.Name == name);
        public int Count
        {
            get => List.Count;
            set
            {
                while (List.Count < value) List.Add(new Column(grid));
                if (List.Count > value) List.RemoveRange(value, List.Count - value);
                fixedCount = Math.Min(fixedCount, value);
                grid.LayoutChanged();
            }
        }
        public int Fixed { get => fixedCount; set { if (Count < value) Count = value; fixedCount = value; grid.LayoutChanged(); } }
    }

    public class CellRange
    {
        readonly C1FlexGrid grid;
        readonly int r1, c1, r2, c2;
        internal CellRange(C1FlexGrid grid, int r1, int c1, int r2, int c2)
        {
            if (Math.Min(r1, r2) < 0 || Math.Min(c1, c2) < 0 || Math.Max(r1, r2) >= grid.Rows.Count || Math.Max(c1, c2) >= grid.Cols.Count)
                throw new ArgumentOutOfRangeException();
            this.grid = grid; this.r1 = Math.Min(r1, r2); this.c1 = Math.Min(c1, c2); this.r2 = Math.Max(r1, r2); this.c2 = Math.Max(c1, c2);
        }
        IEnumerable<Cell> Cells()
        {
            for (int r = r1; r <= r2; r++)
                for (int c = c1; c <= c2; c++) yield return grid.CellAt(r, c, true);
        }
        // The top-left cell's value; setting it sets every cell of the range.
        public object UserData
        {
            get => grid.CellAt(r1, c1, false)?.UserData;
            set { foreach (var cell in Cells()) cell.UserData = value; }
        }
        // The range's own style: the one its cells already share, else a new one given to all of them.
        public CellStyle StyleNew
        {
            get
            {
                var s = grid.CellAt(r1, c1, false)?.Style;
                foreach (var cell in Cells()) if (cell.Style != s) s = null;
                if (s == null) { s = new CellStyle(); foreach (var cell in Cells()) cell.Style = s; }
                grid.Invalidate();
                return s;
            }
        }
    }
}
