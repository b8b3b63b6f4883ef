// Stand-in for Excel automation: keeps workbooks of cells and shows the active one's sheets in a plain window.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using System.Runtime.InteropServices;
using System.Text.RegularExpressions;
using System.Windows.Forms;

namespace Office
{
    [ProgId("Excel.Application")]
    public class ExcelApplication
    {
        Form window;
        TabControl tabs;
        internal ExcelWorkbook Active;
        internal bool Dirty;

        public ExcelApplication() { Workbooks = new ExcelWorkbooks(this); }
        public ExcelWorkbooks Workbooks { get; }

        public bool Visible
        {
            get => window != null;
            set
            {
                if (value == Visible) return;
                if (!value) { window.Close(); return; }
                tabs = new TabControl { Dock = DockStyle.Fill };
                window = new Form { Text = "Excel", Width = 900, Height = 600 };
                window.Controls.Add(tabs);
                var timer = new Timer { Interval = 100 };
                timer.Tick += Sync;
                window.FormClosed += (s, e) => { timer.Dispose(); window = null; };
                timer.Start();
                Dirty = true;
                window.Show();
            }
        }

        // Brings the window up to date (on the window's timer).
        void Sync(object sender, EventArgs e)
        {
            if (!Dirty) return;
            Dirty = false;
            var pages = Active?.Worksheets.List.Select(s => s.Sync()).ToArray() ?? new TabPage[0];
            if (!tabs.TabPages.Cast<TabPage>().SequenceEqual(pages))
            {
                tabs.TabPages.Clear();
                tabs.TabPages.AddRange(pages);
            }
        }
    }

    public class ExcelWorkbooks
    {
        readonly ExcelApplication app;
        internal ExcelWorkbooks(ExcelApplication app) { this.app = app; }
        public ExcelWorkbook Add() => new ExcelWorkbook(app);
    }

    public class ExcelWorkbook
    {
        internal readonly ExcelApplication App;
        internal ExcelWorkbook(ExcelApplication app)
        {
            App = app;
            Worksheets = new ExcelSheets();
            for (int i = 1; i <= 3; i++) Worksheets.List.Add(new ExcelSheet(this, "Sheet" + i));
            Activate();
        }
        public ExcelSheets Worksheets { get; }
        public void Activate() { App.Active = this; App.Dirty = true; }
    }

    public class ExcelSheets
    {
        internal readonly List<ExcelSheet> List = new List<ExcelSheet>();
        public int Count => List.Count;
        public ExcelSheet this[int Index] => List[Index - 1];
    }

    public class ExcelSheet
    {
        readonly ExcelWorkbook book;
        readonly Dictionary<(int, int), object> cells = new Dictionary<(int, int), object>();
        internal readonly Dictionary<int, double> Widths = new Dictionary<int, double>();
        internal readonly Dictionary<int, DataGridViewCellStyle> RowStyles = new Dictionary<int, DataGridViewCellStyle>();
        internal int MaxRow, MaxCol, SelRow = 1, SelCol = 1;
        internal bool FitRows;
        string name;
        TabPage page;
        DataGridView grid;

        internal ExcelSheet(ExcelWorkbook book, string name) { this.book = book; this.name = name; }

        internal void Changed() => book.App.Dirty = true;

        public string Name { get => name; set { name = value; Changed(); } }
        public ExcelRange Cells => new ExcelRange(this, 1, 1, int.MaxValue, int.MaxValue);
        public ExcelColumns Columns => new ExcelColumns(this);

        // "A2" (a cell) or "1:1" (whole rows).
        public ExcelRange Range(string Address)
        {
            // Accepts only a single cell such as "B3" or a row span such as "1:4"; other
            // addresses, such as "A1:C5", whole columns or names, throw ArgumentException here,
            // while Excel accepts them.
            var m = Regex.Match(Address.ToUpperInvariant(), @"^(\d+):(\d+)$|^([A-Z]+)(\d+)$");
            if (!m.Success) throw new ArgumentException(Address);
            if (m.Groups[1].Success) return new ExcelRange(this, int.Parse(m.Groups[1].Value), 1, int.Parse(m.Groups[2].Value), int.MaxValue, true);
            int c = m.Groups[3].Value.Aggregate(0, (n, ch) => n * 26 + ch - 'A' + 1), r = int.Parse(m.Groups[4].Value);
            return new ExcelRange(this, r, c, r, c);
        }

        public void Delete() { book.Worksheets.List.Remove(this); Changed(); }

        internal object Get(int r, int c) => cells.TryGetValue((r, c), out var v) ? v : null;

        internal void Set(int r, int c, object v)
        {
            if (v == null || v is DBNull) cells.Remove((r, c));
            else { cells[(r, c)] = v; MaxRow = Math.Max(MaxRow, r); MaxCol = Math.Max(MaxCol, c); }
            Changed();
        }

        internal IEnumerable<object> Column(int c) => cells.Where(k => k.Key.Item2 == c).Select(k => k.Value);

        static string Letters(int c) => (c > 26 ? Letters((c - 1) / 26) : "") + (char)('A' + (c - 1) % 26);

        // The sheet's page, its grid showing the cells as they are now.
        internal TabPage Sync()
        {
            if (page == null || page.IsDisposed)
            {
                grid = new DataGridView { Dock = DockStyle.Fill, VirtualMode = true, ReadOnly = true, AllowUserToAddRows = false };
                grid.CellValueNeeded += (s, e) => e.Value = Get(e.RowIndex + 1, e.ColumnIndex + 1);
                grid.CellFormatting += (s, e) => { if (RowStyles.TryGetValue(e.RowIndex + 1, out var st)) e.CellStyle.ApplyStyle(st); };
                page = new TabPage();
                page.Controls.Add(grid);
            }
            page.Text = name;
            grid.ColumnCount = MaxCol;
            grid.RowCount = MaxRow;
            for (int c = 1; c <= MaxCol; c++)
            {
                grid.Columns[c - 1].HeaderText = Letters(c);
                grid.Columns[c - 1].Width = (int)(new ExcelRange(this, 1, c, int.MaxValue, c).ColumnWidth * 7) + 5;
            }
            grid.AutoSizeRowsMode = FitRows ? DataGridViewAutoSizeRowsMode.AllCells : DataGridViewAutoSizeRowsMode.None;
            if (SelRow <= MaxRow && SelCol <= MaxCol) grid.CurrentCell = grid[SelCol - 1, SelRow - 1];
            grid.Invalidate();
            return page;
        }
    }

    public class ExcelColumns
    {
        readonly ExcelSheet sheet;
        internal ExcelColumns(ExcelSheet sheet) { this.sheet = sheet; }
        public ExcelRange this[int Index] => new ExcelRange(sheet, 1, Index, int.MaxValue, Index);
    }

    // Rows R1..R2, columns C1..C2 (int.MaxValue: to the sheet's end).
    public class ExcelRange
    {
        readonly ExcelSheet sheet;
        readonly int r1, c1, r2, c2;
        readonly bool rows;

        internal ExcelRange(ExcelSheet sheet, int r1, int c1, int r2, int c2, bool rows = false)
        {
            this.sheet = sheet; this.r1 = r1; this.c1 = c1; this.r2 = r2; this.c2 = c2; this.rows = rows;
        }

        static int Last(int end, int used) => end == int.MaxValue ? used : end;

        public ExcelRange this[int Row, int Column] => new ExcelRange(sheet, r1 + Row - 1, c1 + Column - 1, r1 + Row - 1, c1 + Column - 1);

        /// <summary>
        /// Reads and writes only the range's top-left cell; for a multi-cell range Excel gets or
        /// sets a two-dimensional array of values.
        /// </summary>
        public object Value { get => sheet.Get(r1, c1); set => sheet.Set(r1, c1, value); }

        public ExcelRange EntireColumn => new ExcelRange(sheet, 1, c1, int.MaxValue, c2);
        public ExcelRange EntireRow => new ExcelRange(sheet, r1, 1, r2, int.MaxValue, true);

        // Rows: heights follow the text. Columns: widths (in characters) follow the longest text.
        public void AutoFit()
        {
            // Column width is the longest value's character count plus one, not measured with the
            // cell's font as Excel does it.
            if (rows) sheet.FitRows = true;
            else
                for (int c = c1; c <= Last(c2, sheet.MaxCol); c++)
                    sheet.Widths[c] = sheet.Column(c).Select(v => v.ToString().Length + 1.0).DefaultIfEmpty(8.43).Max();
            sheet.Changed();
        }

        public double ColumnWidth
        {
            get => sheet.Widths.TryGetValue(c1, out var w) ? w : 8.43;
            set { for (int c = c1; c <= Last(c2, sheet.MaxCol); c++) sheet.Widths[c] = value; sheet.Changed(); }
        }

        public ExcelFont Font => new ExcelFont(this);

        // -4108 centre, -4152 right, -4131 left.
        public int HorizontalAlignment
        {
            // Setter only, and any code other than the two named ones gives left; in Excel this
            // property can also be read.
            set => Style(s => s.Alignment = value == -4108 ? DataGridViewContentAlignment.MiddleCenter
                : value == -4152 ? DataGridViewContentAlignment.MiddleRight : DataGridViewContentAlignment.MiddleLeft);
        }

        internal void Style(Action<DataGridViewCellStyle> set)
        {
            for (int r = r1; r <= Last(r2, sheet.MaxRow); r++)
            {
                if (!sheet.RowStyles.TryGetValue(r, out var st)) sheet.RowStyles[r] = st = new DataGridViewCellStyle();
                set(st);
            }
            sheet.Changed();
        }

        // Writes the recordset's rows from here on (read late-bound: Fields, EOF, MoveNext); returns the row count.
        public int CopyFromRecordset(object Data)
        {
            dynamic rs = Data;
            int n = rs.Fields.Count, r = r1;
            for (; !rs.EOF; rs.MoveNext(), r++)
                for (int i = 0; i < n; i++) sheet.Set(r, c1 + i, rs.Fields[i].Value);
            return r - r1;
        }

        public void Select() { sheet.SelRow = r1; sheet.SelCol = c1; sheet.Changed(); }
    }

    public class ExcelFont
    {
        readonly ExcelRange range;
        internal ExcelFont(ExcelRange range) { this.range = range; }
        public bool Bold { set => range.Style(s => s.Font = new Font(Control.DefaultFont, value ? FontStyle.Bold : FontStyle.Regular)); }
    }
}
