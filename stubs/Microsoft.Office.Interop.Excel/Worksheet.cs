// Stand-in for the Excel host's sheets and cells (Microsoft.Office.Interop.Excel.Worksheet, Range, Interior):
// cells live in memory, and every Range object follows its cells when rows or columns are inserted or
// deleted, as Excel's own references do. Values are stored as given; no formula is calculated.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Runtime.InteropServices;
using System.Text.RegularExpressions;

namespace Microsoft.Office.Interop.Excel
{
    internal class Cell
    {
        public object Value;
        public string Formula;
        public object Color;
        public string NumberFormat = "General";

        public Cell CopyOf() { return (Cell)MemberwiseClone(); }
    }

    public class Worksheet
    {
        internal const int MaxRows = 1048576, MaxColumns = 16384;
        internal readonly Dictionary<(int, int), Cell> CellsByPosition = new Dictionary<(int, int), Cell>();
        internal readonly HashSet<int> HiddenRows = new HashSet<int>();
        private readonly List<WeakReference<Range>> liveRanges = new List<WeakReference<Range>>();
        internal Range Selected;

        internal Worksheet(Workbook parent, string name)
        {
            Parent = parent;
            Name = name;
            ListObjects = new ListObjects(this);
        }

        public string Name { get; set; }
        public Workbook Parent { get; }
        public Application Application => Parent.Application;
        public int Index => Parent.Sheets.IndexOf(this) + 1;
        public bool AutoFilterMode { get; set; }
        public ListObjects ListObjects { get; }
        public Range Cells => new Range(this, 1, 1, MaxRows, MaxColumns);
        public Range ActiveCell => new Range(this, Selected?.R1 ?? 1, Selected?.C1 ?? 1, Selected?.R1 ?? 1, Selected?.C1 ?? 1);

        /// <summary>Range("B2"), Range("A1:C3"), Range(cell1, cell2): the smallest range holding both.</summary>
        public Range Range(object Cell1, object Cell2 = null)
        {
            Range a = ToRange(Cell1), b = Cell2 == null ? a : ToRange(Cell2);
            return new Range(this, Math.Min(a.R1, b.R1), Math.Min(a.C1, b.C1), Math.Max(a.R2, b.R2), Math.Max(a.C2, b.C2));
        }

        private Range ToRange(object cell)
        {
            if (cell is Range r) return r;
            return ParseAddress(Convert.ToString(cell, CultureInfo.InvariantCulture)) ?? throw new COMException("Not a cell address: " + cell);
        }

        /// <summary>Reads "A1", "$B$6:$D$7" or "Sheet1!$A$1" (the sheet must be this one).</summary>
        internal Range ParseAddress(string address)
        {
            // Only single cells and cell rectangles in A1 form are read. Whole columns ("A:A"),
            // whole rows ("1:1"), R1C1 text and defined names, which Excel accepts, give null here
            // and so a COMException from ToRange.
            var m = Regex.Match(address.TrimStart('='), @"^(?:'?(?<s>[^!']+)'?!)?\$?(?<c1>[A-Z]+)\$?(?<r1>\d+)(?::\$?(?<c2>[A-Z]+)\$?(?<r2>\d+))?$", RegexOptions.IgnoreCase);
            if (!m.Success) return null;
            var ws = m.Groups["s"].Success ? Parent.Sheets.Cast<Worksheet>().First(s => s.Name == m.Groups["s"].Value) : this;
            int r1 = int.Parse(m.Groups["r1"].Value), c1 = ColumnNumber(m.Groups["c1"].Value);
            return m.Groups["c2"].Success
                ? new Range(ws, r1, c1, int.Parse(m.Groups["r2"].Value), ColumnNumber(m.Groups["c2"].Value))
                : new Range(ws, r1, c1, r1, c1);
        }

        internal static int ColumnNumber(string letters)
        {
            return letters.ToUpperInvariant().Aggregate(0, (n, ch) => n * 26 + ch - 'A' + 1);
        }

        internal static string ColumnLetters(int column)
        {
            var s = "";
            for (; column > 0; column = (column - 1) / 26) s = (char)('A' + (column - 1) % 26) + s;
            return s;
        }

        /// <summary>
        /// This is always an empty collection, whatever Index is, whereas Excel returns the indexed
        /// PivotTable when Index is given.
        /// </summary>
        public object PivotTables(object Index = null) { return new PivotTables(); }

        public void Select(object Replace = null) { Activate(); }

        public void Activate()
        {
            Parent.ActiveSheet = this;
            Parent.Activate();
        }

        internal Cell GetCell(int row, int column, bool create)
        {
            if (!CellsByPosition.TryGetValue((row, column), out var cell) && create) CellsByPosition[(row, column)] = cell = new Cell();
            return cell;
        }

        internal void Track(Range r)
        {
            if (liveRanges.Count > 256 && liveRanges.Count % 256 == 0) liveRanges.RemoveAll(w => !w.TryGetTarget(out _));
            liveRanges.Add(new WeakReference<Range>(r));
        }

        /// <summary>
        /// Inserts (count &gt; 0) or deletes (count &lt; 0) lines at position 'at' along rows or columns, only
        /// between 'from' and 'to' across them. Cells move, and each live range lying wholly across that
        /// band moves, grows or shrinks with its cells; one whose cells are all deleted turns to #REF!.
        /// </summary>
        internal void Shift(bool alongRows, int from, int to, int at, int count)
        {
            var moved = new Dictionary<(int, int), Cell>();
            foreach (var kv in CellsByPosition)
            {
                int along = alongRows ? kv.Key.Item1 : kv.Key.Item2, across = alongRows ? kv.Key.Item2 : kv.Key.Item1;
                int? newAlong = across < from || across > to ? along : Map(along, at, count);
                if (newAlong == null) continue;
                moved[alongRows ? (newAlong.Value, across) : (across, newAlong.Value)] = kv.Value;
            }
            CellsByPosition.Clear();
            foreach (var kv in moved) CellsByPosition[kv.Key] = kv.Value;

            foreach (var w in liveRanges)
            {
                if (!w.TryGetTarget(out var r) || r.RefError) continue;
                int a1 = alongRows ? r.R1 : r.C1, a2 = alongRows ? r.R2 : r.C2;
                int b1 = alongRows ? r.C1 : r.R1, b2 = alongRows ? r.C2 : r.R2;
                if (b1 < from || b2 > to) continue;
                if (count > 0)
                {
                    if (a1 >= at) { a1 += count; a2 += count; }
                    else if (a2 >= at) a2 += count;
                }
                else
                {
                    int end = at - count;
                    int n1 = a1 >= end ? a1 + count : a1 >= at ? at : a1;
                    int n2 = a2 >= end ? a2 + count : a2 >= at ? at - 1 : a2;
                    if (n2 < n1) { r.RefError = true; continue; }
                    a1 = n1; a2 = n2;
                }
                if (alongRows) { r.R1 = a1; r.R2 = a2; } else { r.C1 = a1; r.C2 = a2; }
            }
        }

        private static int? Map(int x, int at, int count)
        {
            if (count > 0) return x >= at ? x + count : x;
            if (x < at) return x;
            return x < at - count ? (int?)null : x + count;
        }
    }

    public enum RangeKind { Cells, Rows, Columns }

    /// <summary>A rectangle of cells of one sheet. Cells(r, c) and Item count from the range's own first cell.</summary>
    public class Range : IEnumerable
    {
        internal int R1, C1, R2, C2;
        internal bool RefError;
        private readonly RangeKind kind;

        internal Range(Worksheet sheet, int r1, int c1, int r2, int c2, RangeKind kind = RangeKind.Cells)
        {
            Worksheet = sheet;
            R1 = Math.Min(r1, r2); R2 = Math.Max(r1, r2);
            C1 = Math.Min(c1, c2); C2 = Math.Max(c1, c2);
            this.kind = kind;
            sheet.Track(this);
        }

        public Worksheet Worksheet { get; }
        public object Parent => Worksheet;
        public Application Application => Worksheet.Application;
        public int Row => R1;
        public int Column => C1;
        public Range Cells => Same(RangeKind.Cells);
        public Range Rows => Same(RangeKind.Rows);
        public Range Columns => Same(RangeKind.Columns);
        public Range EntireColumn => new Range(Worksheet, 1, C1, Worksheet.MaxRows, C2, RangeKind.Columns);
        public Range EntireRow => new Range(Worksheet, R1, 1, R2, Worksheet.MaxColumns, RangeKind.Rows);
        public Interior Interior => new Interior(this);
        public int Count => kind == RangeKind.Rows ? R2 - R1 + 1 : kind == RangeKind.Columns ? C2 - C1 + 1 : (R2 - R1 + 1) * (C2 - C1 + 1);

        private Range Same(RangeKind k) { return new Range(Worksheet, R1, C1, R2, C2, k); }

        /// <summary>Item(row, column) is one cell, also outside the range (Cells(0, 1) is the cell above); Item(i) is the i-th row, column or cell.</summary>
        [System.Runtime.CompilerServices.IndexerName("Item")]
        public Range this[object RowIndex, object ColumnIndex = null]
        {
            get
            {
                int i = Convert.ToInt32(RowIndex);
                if (ColumnIndex != null)
                {
                    int r = R1 + i - 1, c = C1 + Convert.ToInt32(ColumnIndex) - 1;
                    return new Range(Worksheet, r, c, r, c);
                }
                if (kind == RangeKind.Rows) return new Range(Worksheet, R1 + i - 1, C1, R1 + i - 1, C2);
                if (kind == RangeKind.Columns) return new Range(Worksheet, R1, C1 + i - 1, R2, C1 + i - 1);
                int width = C2 - C1 + 1, rr = R1 + (i - 1) / width, cc = C1 + (i - 1) % width;
                return new Range(Worksheet, rr, cc, rr, cc);
            }
        }

        public IEnumerator GetEnumerator()
        {
            for (int i = 1; i <= Count; i++) yield return this[i];
        }

        private IEnumerable<(int, int)> Positions()
        {
            for (int r = R1; r <= R2; r++)
                for (int c = C1; c <= C2; c++) yield return (r, c);
        }

        /// <summary>One cell: its value. Several: an object(1 To rows, 1 To columns). Setting an array fills cell by cell from its first element.</summary>
        public object Value
        {
            get
            {
                CheckRef();
                if (R1 == R2 && C1 == C2) return Worksheet.GetCell(R1, C1, false)?.Value;
                var a = Array.CreateInstance(typeof(object), new[] { R2 - R1 + 1, C2 - C1 + 1 }, new[] { 1, 1 });
                foreach (var (r, c) in Positions()) a.SetValue(Worksheet.GetCell(r, c, false)?.Value, r - R1 + 1, c - C1 + 1);
                return a;
            }
            set
            {
                CheckRef();
                var a = value as Array;
                foreach (var (r, c) in Positions())
                {
                    object v = value;
                    if (a != null)
                    {
                        // A one-dimensional array fills down the first column only, whereas Excel
                        // treats such an array as one row and spreads it across the columns. Cells
                        // beyond the array's bounds become empty here, where Excel writes #N/A.
                        int i = a.GetLowerBound(0) + r - R1, j = a.Rank > 1 ? a.GetLowerBound(1) + c - C1 : 0;
                        bool inside = i <= a.GetUpperBound(0) && (a.Rank == 1 ? c == C1 : j <= a.GetUpperBound(1));
                        v = !inside ? null : a.Rank > 1 ? a.GetValue(i, j) : a.GetValue(i);
                    }
                    var cell = Worksheet.GetCell(r, c, true);
                    cell.Value = CellValue(v);
                    cell.Formula = null;
                }
            }
        }

        /// <summary>Excel keeps numbers as Double, and an empty string or a null as an empty cell.</summary>
        private static object CellValue(object v)
        {
            if (v == null || v is DBNull || (v is string s && s.Length == 0)) return null;
            if (v is int || v is long || v is short || v is byte || v is float || v is decimal || v is uint || v is ushort || v is ulong || v is sbyte)
                return Convert.ToDouble(v, CultureInfo.InvariantCulture);
            return v;
        }

        /// <summary>The text of the first cell's formula, or of its constant. Setting "=..." keeps the formula as text (no calculation); any other text is read as a constant.</summary>
        public object Formula
        {
            get
            {
                // Only the first cell is read, whereas Excel returns an array of formulas for a
                // range of several cells.
                var cell = Worksheet.GetCell(R1, C1, false);
                return cell?.Formula ?? Convert.ToString(cell?.Value, CultureInfo.InvariantCulture) ?? "";
            }
            set
            {
                var text = Convert.ToString(value, CultureInfo.InvariantCulture) ?? "";
                foreach (var (r, c) in Positions())
                {
                    var cell = Worksheet.GetCell(r, c, true);
                    bool isFormula = text.StartsWith("=");
                    cell.Formula = isFormula ? text : null;
                    // The formula's own text is also stored as the cell's Value, so reading Value
                    // gives "=..." where Excel would give the calculated result.
                    cell.Value = isFormula ? text : double.TryParse(text, NumberStyles.Float, CultureInfo.InvariantCulture, out var d) ? d : CellValue(text);
                }
            }
        }

        public object NumberFormat
        {
            // Only the first cell's format is read, whereas Excel returns null when the cells'
            // formats differ.
            get { return Worksheet.GetCell(R1, C1, false)?.NumberFormat ?? "General"; }
            set { foreach (var (r, c) in Positions()) Worksheet.GetCell(r, c, true).NumberFormat = Convert.ToString(value); }
        }

        internal object Color
        {
            get { return Worksheet.GetCell(R1, C1, false)?.Color; }
            set { foreach (var (r, c) in Positions()) Worksheet.GetCell(r, c, true).Color = value; }
        }

        public bool Hidden
        {
            // Only rows are tracked. On whole columns Excel hides the columns, while here rows R1
            // to R2 are marked. Excel also refuses Hidden on a range that is not whole rows or
            // columns, which is not checked here.
            get { return Enumerable.Range(R1, R2 - R1 + 1).All(Worksheet.HiddenRows.Contains); }
            set { for (int r = R1; r <= R2; r++) if (value) Worksheet.HiddenRows.Add(r); else Worksheet.HiddenRows.Remove(r); }
        }

        /// <summary>"$B$6:$D$7", or "[Book1]Sheet1!$B$6:$D$7" when External.</summary>
        public string Address(bool RowAbsolute = true, bool ColumnAbsolute = true, XlReferenceStyle ReferenceStyle = XlReferenceStyle.xlA1, bool External = false, object RelativeTo = null)
        {
            // ReferenceStyle and RelativeTo are ignored, so xlR1C1 still gives A1 text, and
            // AddressLocal returns the same text with no local formatting.
            string One(int r, int c) => (ColumnAbsolute ? "$" : "") + Worksheet.ColumnLetters(c) + (RowAbsolute ? "$" : "") + r;
            var s = One(R1, C1) + (R1 == R2 && C1 == C2 ? "" : ":" + One(R2, C2));
            return External ? "[" + Worksheet.Parent.Name + "]" + Worksheet.Name + "!" + s : s;
        }

        public string AddressLocal(bool RowAbsolute = true, bool ColumnAbsolute = true, XlReferenceStyle ReferenceStyle = XlReferenceStyle.xlA1, bool External = false, object RelativeTo = null)
        {
            return Address(RowAbsolute, ColumnAbsolute, ReferenceStyle, External, RelativeTo);
        }

        public ListObject ListObject => Worksheet.ListObjects.Cast<ListObject>().FirstOrDefault(t => Application.Intersect(t.Range, this) != null);

        /// <summary>Without a direction, whole columns and ranges taller than wide move right; others move down.</summary>
        public object Insert(object Shift = null, object CopyOrigin = null)
        {
            // CopyOrigin is ignored, so inserted cells start empty, whereas Excel copies formats
            // from the neighbouring cells.
            bool right = Shift == null ? kind == RangeKind.Columns || R2 - R1 > C2 - C1 : Convert.ToInt32(Shift) == (int)XlInsertShiftDirection.xlShiftToRight;
            if (right) Worksheet.Shift(false, R1, R2, C1, C2 - C1 + 1);
            else Worksheet.Shift(true, C1, C2, R1, R2 - R1 + 1);
            return true;
        }

        public object Delete(object Shift = null)
        {
            bool left = Shift == null ? kind == RangeKind.Columns || R2 - R1 > C2 - C1 : Convert.ToInt32(Shift) == (int)XlDeleteShiftDirection.xlShiftToLeft;
            if (left) Worksheet.Shift(false, R1, R2, C1, -(C2 - C1 + 1));
            else Worksheet.Shift(true, C1, C2, R1, -(R2 - R1 + 1));
            return true;
        }

        public object Clear() { foreach (var p in Positions()) Worksheet.CellsByPosition.Remove(p); return true; }

        public object ClearContents()
        {
            foreach (var (r, c) in Positions())
            {
                var cell = Worksheet.GetCell(r, c, false);
                if (cell != null) { cell.Value = null; cell.Formula = null; }
            }
            return true;
        }

        public object ClearComments() { return true; }
        public object ClearNotes() { return true; }

        /// <summary>Copies contents and formats into Destination, repeating the source over a larger destination.</summary>
        public object Copy(object Destination = null)
        {
            // Destination is required here, whereas Excel copies to the Clipboard when it is
            // omitted.
            var d = (Range)Destination;
            int h = R2 - R1 + 1, w = C2 - C1 + 1;
            var source = Positions().ToDictionary(p => p, p => Worksheet.GetCell(p.Item1, p.Item2, false)?.CopyOf());
            int dh = Math.Max(d.R2 - d.R1 + 1, h), dw = Math.Max(d.C2 - d.C1 + 1, w);
            for (int r = 0; r < dh; r++)
                for (int c = 0; c < dw; c++)
                {
                    var cell = source[(R1 + r % h, C1 + c % w)];
                    if (cell == null) d.Worksheet.CellsByPosition.Remove((d.R1 + r, d.C1 + c));
                    else d.Worksheet.CellsByPosition[(d.R1 + r, d.C1 + c)] = cell.CopyOf();
                }
            return true;
        }

        public object Cut(object Destination = null)
        {
            var d = (Range)Destination;
            var source = Positions().ToDictionary(p => p, p => Worksheet.GetCell(p.Item1, p.Item2, false));
            Clear();
            foreach (var kv in source)
                if (kv.Value != null) d.Worksheet.CellsByPosition[(d.R1 + kv.Key.Item1 - R1, d.C1 + kv.Key.Item2 - C1)] = kv.Value;
            return true;
        }

        /// <summary>Sets the filter of column Field of the table holding this range; rows are not hidden.</summary>
        public object AutoFilter(object Field = null, object Criteria1 = null, XlAutoFilterOperator Operator = XlAutoFilterOperator.xlAnd, object Criteria2 = null, object VisibleDropDown = null)
        {
            // On a range outside any table, Excel sets up a sheet AutoFilter, and called without
            // arguments it toggles the AutoFilter arrows. Here a range outside a table throws, and
            // VisibleDropDown is ignored.
            var table = ListObject ?? throw new COMException("AutoFilter method of Range class failed");
            var f = table.AutoFilter.Filters[Convert.ToInt32(Field)];
            f.On = true;
            f.criteria1 = Criteria1;
            f.criteria2 = Criteria2;
            f.Operator = Operator;
            return true;
        }

        public object Select()
        {
            Worksheet.Selected = this;
            Worksheet.Activate();
            return true;
        }

        public object Activate() { return Select(); }

        internal void CheckRef()
        {
            if (RefError) throw new COMException("Reference is not valid (#REF!).");
        }
    }

    public class Interior
    {
        private readonly Range range;
        internal Interior(Range range) { this.range = range; }
        public object Color { get { return range.Color; } set { range.Color = value; } }
    }
}
