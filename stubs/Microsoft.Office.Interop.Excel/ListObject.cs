// Stand-in for the Excel host's tables and XML maps (Microsoft.Office.Interop.Excel.ListObject(s),
// ListColumn(s), XPath, AutoFilter, Filter, XmlMap(s)) and for the pivot and data-model collections the code
// walks (PivotCaches, PivotTables, Connections, ModelTables), which stay empty: there is no pivot engine.
// Importing XML fills each table column mapped to the XML map with the nodes its XPath selects.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Runtime.InteropServices;
using System.Xml.Linq;
using System.Xml.XPath;

namespace Microsoft.Office.Interop.Excel
{
    public class ListObjects : IEnumerable
    {
        private readonly List<ListObject> list = new List<ListObject>();
        private readonly Worksheet sheet;
        internal ListObjects(Worksheet ws) { sheet = ws; }

        public int Count => list.Count;
        [System.Runtime.CompilerServices.IndexerName("Item")]
        public ListObject this[object Index] => Index is string s ? list.First(t => t.Name == s) : list[Convert.ToInt32(Index) - 1];
        public IEnumerator GetEnumerator() { return list.ToList().GetEnumerator(); }

        /// <summary>A table over the range Source (or Destination); its first row holds the headers, and it keeps at least one data row.</summary>
        public ListObject Add(XlListObjectSourceType SourceType = XlListObjectSourceType.xlSrcRange, object Source = null, object LinkSource = null,
            XlYesNoGuess XlListObjectHasHeaders = XlYesNoGuess.xlGuess, object Destination = null, object TableStyleName = null)
        {
            // SourceType, LinkSource, XlListObjectHasHeaders and TableStyleName are ignored, and
            // the first row is always taken as headers, whereas Excel with xlNo adds a header row
            // of its own.
            var r = (Range)(Source ?? Destination);
            int n = 1;
            foreach (Worksheet ws in sheet.Parent.Sheets) n += ws.ListObjects.Count;
            var table = new ListObject(sheet, "Table" + n, new Range(sheet, r.R1, r.C1, Math.Max(r.R2, r.R1 + 1), r.C2));
            list.Add(table);
            return table;
        }

        internal void Remove(ListObject t) { list.Remove(t); }
    }

    public class ListObject
    {
        internal readonly Range Area;
        internal readonly List<ListColumn> Columns = new List<ListColumn>();

        internal ListObject(Worksheet ws, string name, Range area)
        {
            Parent = ws;
            Name = name;
            Area = area;
            ListColumns = new ListColumns(this);
            for (int c = area.C1; c <= area.C2; c++)
            {
                var column = new ListColumn(this);
                Columns.Add(column);
                if (column.Header.Value == null) column.Name = column.FreeName();
            }
        }

        public string Name { get; set; }
        public Worksheet Parent { get; }
        public Application Application => Parent.Application;
        public ListColumns ListColumns { get; }
        public AutoFilter AutoFilter { get; } = new AutoFilter();
        public Range Range => new Range(Parent, Area.R1, Area.C1, Area.R2, Area.C2);
        public Range HeaderRowRange => new Range(Parent, Area.R1, Area.C1, Area.R1, Area.C2);
        public Range DataBodyRange => new Range(Parent, Area.R1 + 1, Area.C1, Area.R2, Area.C2);
        /// <summary>The map that the table's columns are bound to, or Nothing.</summary>
        public XmlMap XmlMap => Columns.Select(c => c.XPath.Map).FirstOrDefault(m => m != null);

        public void Delete()
        {
            Range.Clear();
            Parent.ListObjects.Remove(this);
        }

        /// <summary>Grows or shrinks the data rows to 'rows' (at least one), moving the cells below within the table's columns.</summary>
        internal void SetDataRows(int rows)
        {
            int now = Area.R2 - Area.R1, want = Math.Max(rows, 1);
            if (want > now) Parent.Shift(true, Area.C1, Area.C2, Area.R2, want - now);
            else if (want < now) Parent.Shift(true, Area.C1, Area.C2, Area.R1 + 1 + want, want - now);
            Area.R2 = Area.R1 + want;
        }
    }

    public class ListColumns : IEnumerable
    {
        private readonly ListObject table;
        internal ListColumns(ListObject t) { table = t; }

        public int Count => table.Columns.Count;
        [System.Runtime.CompilerServices.IndexerName("Item")]
        public ListColumn this[object Index] => Index is string s ? table.Columns.First(c => c.Name == s) : table.Columns[Convert.ToInt32(Index) - 1];
        public IEnumerator GetEnumerator() { return table.Columns.ToList().GetEnumerator(); }

        /// <summary>Inserts an empty column at Position (1-based; the end when omitted), moving the table's cells to its right.</summary>
        public ListColumn Add(object Position = null)
        {
            int at = Position == null ? Count + 1 : Convert.ToInt32(Position), c1 = table.Area.C1, c2 = table.Area.C2;
            table.Parent.Shift(false, table.Area.R1, table.Area.R2, c1 + at - 1, 1);
            table.Area.C1 = c1;
            table.Area.C2 = c2 + 1;
            var column = new ListColumn(table);
            table.Columns.Insert(at - 1, column);
            column.Name = column.FreeName();
            return column;
        }
    }

    public class ListColumn
    {
        private readonly ListObject table;
        internal ListColumn(ListObject t) { table = t; XPath = new XPath(); }

        public int Index => table.Columns.IndexOf(this) + 1;
        public XPath XPath { get; }
        public object Parent => table;
        internal Range Header => table.Range[1, Index];
        public string Name
        {
            get { return Convert.ToString(Header.Value, CultureInfo.InvariantCulture); }
            set { Header.Value = value; }
        }
        public Range Range => new Range(table.Parent, table.Area.R1, table.Area.C1 + Index - 1, table.Area.R2, table.Area.C1 + Index - 1);
        public Range DataBodyRange => new Range(table.Parent, table.Area.R1 + 1, table.Area.C1 + Index - 1, table.Area.R2, table.Area.C1 + Index - 1);

        internal string FreeName()
        {
            int n = Index;
            while (table.Columns.Any(c => c != this && c.Name == "Column" + n)) n++;
            return "Column" + n;
        }

        public void Delete()
        {
            int c1 = table.Area.C1, c2 = table.Area.C2;
            table.Parent.Shift(false, table.Area.R1, table.Area.R2, c1 + Index - 1, -1);
            table.Columns.Remove(this);
            table.Area.C1 = c1;
            table.Area.C2 = c2 - 1;
        }
    }

    /// <summary>The binding of a table column to an element of an XML map.</summary>
    public class XPath
    {
        public XmlMap Map { get; private set; }
        public string Value { get; private set; }
        public bool Repeating { get; private set; }

        public void SetValue(XmlMap Map, string XPath, object SelectionNamespace = null, object Repeating = null)
        {
            // SelectionNamespace is ignored, and the XPath is not checked against the map's
            // schema, whereas Excel rejects a path the schema does not define.
            this.Map = Map;
            Value = XPath;
            this.Repeating = Repeating is bool b && b;
        }

        public void Clear()
        {
            Map = null;
            Value = null;
        }
    }

    public class AutoFilter
    {
        private readonly Dictionary<int, Filter> filters = new Dictionary<int, Filter>();
        public Filters Filters => new Filters(filters);
    }

    public class Filters
    {
        private readonly Dictionary<int, Filter> filters;
        internal Filters(Dictionary<int, Filter> f) { filters = f; }

        [System.Runtime.CompilerServices.IndexerName("Item")]
        public Filter this[int Index] => filters.TryGetValue(Index, out var f) ? f : filters[Index] = new Filter();
        public int Count => filters.Count;
    }

    /// <summary>A column's filter; its criteria can't be read while it is off, as in Excel.</summary>
    public class Filter
    {
        internal object criteria1, criteria2;
        public bool On { get; internal set; }
        public XlAutoFilterOperator Operator { get; internal set; }
        public object Criteria1 => On ? criteria1 : throw new COMException("The filter has no criteria.");
        public object Criteria2 => On && criteria2 != null ? criteria2 : throw new COMException("The filter has no second criteria.");
    }

    public class XmlMaps : IEnumerable
    {
        private readonly List<XmlMap> list = new List<XmlMap>();
        private readonly Workbook workbook;
        internal XmlMaps(Workbook wb) { workbook = wb; }

        public int Count => list.Count;
        [System.Runtime.CompilerServices.IndexerName("Item")]
        public XmlMap this[object Index] => Index is string s ? list.First(m => m.Name == s) : list[Convert.ToInt32(Index) - 1];
        public IEnumerator GetEnumerator() { return list.ToList().GetEnumerator(); }

        /// <summary>A map named "Root_Map", "Root_Map1", ... for the schema given as text or as an address.</summary>
        public XmlMap Add(string Schema, object RootElementName = null)
        {
            // The schema is stored as given and never read, so without RootElementName the root is
            // "Root" rather than the root element the schema declares, which is what Excel takes.
            var root = RootElementName as string ?? "Root";
            var name = root + "_Map";
            for (int n = 1; list.Any(m => m.Name == name); n++) name = root + "_Map" + n;
            var map = new XmlMap(workbook, name, Schema, root);
            list.Add(map);
            return map;
        }

        internal void Remove(XmlMap m) { list.Remove(m); }
    }

    public class XmlMap
    {
        private readonly Workbook workbook;

        internal XmlMap(Workbook wb, string name, string schema, string root)
        {
            workbook = wb;
            Name = name;
            Schema = schema;
            RootElementName = root;
        }

        public string Name { get; set; }
        public object Parent => workbook;
        public string RootElementName { get; }
        public string Schema { get; }
        public WorkbookConnection WorkbookConnection => null;

        private IEnumerable<ListColumn> MappedColumns =>
            workbook.Sheets.Cast<Worksheet>().SelectMany(ws => ws.ListObjects.Cast<ListObject>()).SelectMany(t => t.Columns).Where(c => c.XPath.Map == this);

        public void Delete()
        {
            foreach (var c in MappedColumns.ToList()) c.XPath.Clear();
            workbook.XmlMaps.Remove(this);
        }

        /// <summary>
        /// Overwrite is ignored here and in ImportXml, so mapped columns are always replaced,
        /// whereas Excel with Overwrite set to False appends the new rows to the existing data.
        /// </summary>
        public XlXmlImportResult Import(string Url, object Overwrite = null) { return ImportXml(XDocument.Load(Url).ToString(), Overwrite); }

        /// <summary>Each mapped column takes, row by row, the values of the nodes its XPath selects; its table grows or shrinks to the longest list.</summary>
        public XlXmlImportResult ImportXml(string XmlData, object Overwrite = null)
        {
            // No schema validation is done, so the result is always xlXmlImportSuccess.
            var doc = XDocument.Parse(XmlData);
            foreach (var table in MappedColumns.GroupBy(c => (ListObject)c.Parent))
            {
                var values = table.ToDictionary(c => c, c => doc.XPathSelectElements(c.XPath.Value).Select(e => (object)e.Value).ToList());
                table.Key.SetDataRows(values.Values.Max(v => v.Count));
                foreach (var kv in values)
                {
                    kv.Key.DataBodyRange.ClearContents();
                    for (int i = 0; i < kv.Value.Count; i++)
                    {
                        var text = (string)kv.Value[i];
                        kv.Key.DataBodyRange[i + 1, 1].Value = double.TryParse(text, NumberStyles.Float, CultureInfo.InvariantCulture, out var d) ? d : (object)text;
                    }
                }
            }
            return XlXmlImportResult.xlXmlImportSuccess;
        }

        /// <summary>A new table at 'at' whose columns are the child elements of the document's repeating row element, mapped to this map.</summary>
        internal XlXmlImportResult ImportInto(Range at, XDocument doc)
        {
            var row = doc.Root.Elements().FirstOrDefault(e => e.HasElements) ?? throw new COMException("The XML holds no rows.");
            var names = doc.Root.Elements(row.Name).SelectMany(e => e.Elements()).Select(e => e.Name.LocalName).Distinct().ToList();
            for (int i = 0; i < names.Count; i++) at[1, i + 1].Value = names[i];
            var table = at.Worksheet.ListObjects.Add(XlListObjectSourceType.xlSrcXml, at.Worksheet.Range(at[1, 1], at[2, names.Count]));
            for (int i = 0; i < names.Count; i++)
                table.ListColumns[i + 1].XPath.SetValue(this, "/" + doc.Root.Name.LocalName + "/" + row.Name.LocalName + "/" + names[i], null, true);
            return ImportXml(doc.ToString());
        }
    }

    public class PivotCache { public void Refresh() { } }
    public class PivotCaches : IEnumerable
    {
        public int Count => 0;
        public IEnumerator GetEnumerator() { return Enumerable.Empty<PivotCache>().GetEnumerator(); }
    }

    public class PivotTable
    {
        public string Name { get; set; }
        public object SourceData { get; set; }
        public object RefreshTable() { return true; }
    }

    public class PivotTables : IEnumerable
    {
        public int Count => 0;
        public IEnumerator GetEnumerator() { return Enumerable.Empty<PivotTable>().GetEnumerator(); }
    }

    public class ModelTable { public string Name { get; set; } }
    public class ModelTables : IEnumerable
    {
        public int Count => 0;
        public IEnumerator GetEnumerator() { return Enumerable.Empty<ModelTable>().GetEnumerator(); }
    }

    public class WorkbookConnection
    {
        public string Name { get; set; }
        public ModelTables ModelTables => new ModelTables();
        /// <summary>
        /// Refresh and Delete do nothing, whereas Excel's Delete removes the connection from the
        /// workbook.
        /// </summary>
        public void Refresh() { }
        public void Delete() { }
    }

    public class Connections : IEnumerable
    {
        public int Count => 0;
        public IEnumerator GetEnumerator() { return Enumerable.Empty<WorkbookConnection>().GetEnumerator(); }
    }

    public enum XlInsertShiftDirection { xlShiftToRight = -4161, xlShiftDown = -4121 }
    public enum XlDeleteShiftDirection { xlShiftToLeft = -4159, xlShiftUp = -4162 }
    public enum XlReferenceStyle { xlA1 = 1, xlR1C1 = -4150 }
    public enum XlYesNoGuess { xlGuess = 0, xlYes = 1, xlNo = 2 }
    public enum XlListObjectSourceType { xlSrcExternal = 0, xlSrcRange = 1, xlSrcXml = 2, xlSrcQuery = 3, xlSrcModel = 4 }
    public enum XlXmlImportResult { xlXmlImportSuccess = 0, xlXmlImportElementsTruncated = 1, xlXmlImportValidationFailed = 2 }
    public enum XlAutoFilterOperator
    {
        xlAnd = 1, xlOr = 2, xlTop10Items = 3, xlBottom10Items = 4, xlTop10Percent = 5, xlBottom10Percent = 6,
        xlFilterValues = 7, xlFilterCellColor = 8, xlFilterFontColor = 9, xlFilterIcon = 10, xlFilterDynamic = 11
    }
}
