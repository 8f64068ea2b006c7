// Stand-in for the Excel host's application and workbooks (Microsoft.Office.Interop.Excel.Application,
// Workbooks, Workbook, Sheets, Names, Name). CreateObject("Excel.Application") finds the Application class by
// its ProgId. A workbook is saved as an XML Spreadsheet 2003 file (cell values and formulas, plus its names
// and custom XML parts as extra elements) and opened from one.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Runtime.InteropServices;
using System.Xml.Linq;
using Microsoft.Office.Core;

namespace Microsoft.Office.Interop.Excel
{
    public delegate void AppEvents_WorkbookActivateEventHandler(Workbook Wb);
    public delegate void AppEvents_WorkbookBeforeCloseEventHandler(Workbook Wb, ref bool Cancel);

    [ComVisible(true), ProgId("Excel.Application")]
    public class Application
    {
        public Application() { Workbooks = new Workbooks(this); }

        public event AppEvents_WorkbookActivateEventHandler WorkbookActivate;
        public event AppEvents_WorkbookBeforeCloseEventHandler WorkbookBeforeClose;

        public string Name => "Microsoft Excel";
        public bool Visible { get; set; }
        /// <summary>
        /// DisplayAlerts is only stored: no method in this stub prompts, whatever its value, where
        /// Excel asks before closing unsaved books or overwriting files.
        /// </summary>
        public bool DisplayAlerts { get; set; } = true;
        public bool ScreenUpdating { get; set; } = true;
        public Workbooks Workbooks { get; }
        public Workbook ActiveWorkbook { get; internal set; }
        public object ActiveSheet => ActiveWorkbook?.ActiveSheet;
        public Range ActiveCell => ActiveWorkbook?.ActiveSheet.ActiveCell;
        public object Selection => ActiveWorkbook?.ActiveSheet.Selected ?? ActiveCell;

        /// <summary>The cells that both ranges hold, or Nothing.</summary>
        public Range Intersect(Range Arg1, Range Arg2)
        {
            // Only two ranges, each one rectangle, are taken here; Excel's Intersect takes up to
            // thirty and also accepts multi-area ranges.
            if (Arg1 == null || Arg2 == null || Arg1.Worksheet != Arg2.Worksheet) return null;
            int r1 = Math.Max(Arg1.R1, Arg2.R1), r2 = Math.Min(Arg1.R2, Arg2.R2), c1 = Math.Max(Arg1.C1, Arg2.C1), c2 = Math.Min(Arg1.C2, Arg2.C2);
            return r1 > r2 || c1 > c2 ? null : new Range(Arg1.Worksheet, r1, c1, r2, c2);
        }

        /// <summary>
        /// Quit only closes each workbook without saving, and a WorkbookBeforeClose handler that
        /// cancels keeps that book open. Nothing prompts or ends the application as in Excel.
        /// </summary>
        public void Quit() { Workbooks.Close(); }

        internal void Activated(Workbook wb)
        {
            ActiveWorkbook = wb;
            WorkbookActivate?.Invoke(wb);
        }

        internal bool BeforeClose(Workbook wb)
        {
            bool cancel = false;
            WorkbookBeforeClose?.Invoke(wb, ref cancel);
            return !cancel;
        }
    }

    public class Workbooks : IEnumerable
    {
        private readonly List<Workbook> list = new List<Workbook>();
        internal Workbooks(Application app) { Application = app; }

        public Application Application { get; }
        public int Count => list.Count;
        [System.Runtime.CompilerServices.IndexerName("Item")]
        public Workbook this[object Index] => Index is string s ? list.First(w => w.Name == s) : list[Convert.ToInt32(Index) - 1];
        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }

        /// <summary>A new workbook with one sheet, made the active one.</summary>
        public Workbook Add(object Template = null)
        {
            // Template is ignored. The name counts the open books, so after a close a name such as
            // Book2 can come again, unlike Excel's running count.
            var wb = new Workbook(Application, "Book" + (list.Count + 1));
            wb.Sheets.Add();
            return Opened(wb);
        }

        public Workbook Open(string Filename, object UpdateLinks = null, object ReadOnly = null)
        {
            // UpdateLinks and ReadOnly are ignored, and only the XML layout that SaveAs writes can
            // be read; Excel opens its own file formats.
            var wb = new Workbook(Application, Path.GetFileName(Filename)) { FullName = Path.GetFullPath(Filename) };
            wb.Load(XDocument.Load(Filename));
            return Opened(wb);
        }

        private Workbook Opened(Workbook wb)
        {
            list.Add(wb);
            wb.Activate();
            return wb;
        }

        public void Close()
        {
            foreach (var wb in list.ToList()) wb.Close(false);
        }

        internal void Closed(Workbook wb)
        {
            list.Remove(wb);
            if (Application.ActiveWorkbook == wb) Application.ActiveWorkbook = null;
            if (list.Count > 0) list[list.Count - 1].Activate();
        }
    }

    public class Workbook
    {
        private static readonly XNamespace Ss = "urn:schemas-microsoft-com:office:spreadsheet";
        private static readonly XNamespace Parts = "urn:stand-in:custom-xml-parts";

        internal Workbook(Application app, string name)
        {
            Application = app;
            Name = name;
            Sheets = new Sheets(this);
            Names = new Names(this);
            CustomXMLParts = new CustomXMLParts();
            XmlMaps = new XmlMaps(this);
        }

        public Application Application { get; }
        public object Parent => Application;
        public string Name { get; private set; }
        public string FullName { get; internal set; }
        public string Path => FullName == null ? "" : System.IO.Path.GetDirectoryName(FullName);
        public Sheets Sheets { get; }
        public Sheets Worksheets => Sheets;
        public Names Names { get; }
        public CustomXMLParts CustomXMLParts { get; }
        public XmlMaps XmlMaps { get; }
        public Connections Connections { get; } = new Connections();
        public bool Saved { get; set; }
        public Worksheet ActiveSheet { get; internal set; }

        /// <summary>
        /// This returns a new empty collection on each call, where Excel gives the workbook's pivot
        /// caches.
        /// </summary>
        public PivotCaches PivotCaches() { return new PivotCaches(); }

        public void Activate() { Application.Activated(this); }

        public void Save() { SaveAs(FullName ?? System.IO.Path.Combine(Environment.CurrentDirectory, Name + ".xml")); }

        /// <summary>
        /// FileFormat is ignored: the file is always the XML layout, written over any existing
        /// file.
        /// </summary>
        public void SaveAs(object Filename = null, object FileFormat = null)
        {
            var sheets = Sheets.Cast<Worksheet>().Select(ws => new XElement(Ss + "Worksheet", new XAttribute(Ss + "Name", ws.Name),
                new XElement(Ss + "Table", ws.CellsByPosition.Where(kv => kv.Value.Value != null).GroupBy(kv => kv.Key.Item1).OrderBy(g => g.Key)
                    .Select(row => new XElement(Ss + "Row", new XAttribute(Ss + "Index", row.Key), row.OrderBy(kv => kv.Key.Item2)
                        .Select(kv => new XElement(Ss + "Cell", new XAttribute(Ss + "Index", kv.Key.Item2),
                            kv.Value.Formula == null ? null : new XAttribute(Ss + "Formula", kv.Value.Formula),
                            new XElement(Ss + "Data", new XAttribute(Ss + "Type", TypeName(kv.Value.Value)), ToText(kv.Value.Value)))))))));
            var names = new XElement(Ss + "Names", Names.Cast<Name>().Select(n => new XElement(Ss + "NamedRange",
                new XAttribute(Ss + "Name", n.Name), new XAttribute(Ss + "RefersTo", n.RefersTo), new XAttribute(Ss + "Hidden", n.Visible ? 0 : 1))));
            var parts = CustomXMLParts.Cast<CustomXMLPart>().Select(p => new XElement(Parts + "Part", p.XML));
            FullName = System.IO.Path.GetFullPath(Convert.ToString(Filename));
            Name = System.IO.Path.GetFileName(FullName);
            new XDocument(new XElement(Ss + "Workbook", new XAttribute(XNamespace.Xmlns + "ss", Ss), names, sheets, parts)).Save(FullName);
            Saved = true;
        }

        internal void Load(XDocument doc)
        {
            foreach (var x in doc.Root.Elements(Ss + "Worksheet"))
            {
                var ws = Sheets.Add(After: Sheets.Count == 0 ? null : Sheets[Sheets.Count]);
                ws.Name = (string)x.Attribute(Ss + "Name");
                foreach (var row in x.Descendants(Ss + "Row"))
                    foreach (var c in row.Elements(Ss + "Cell"))
                    {
                        var cell = ws.GetCell((int)row.Attribute(Ss + "Index"), (int)c.Attribute(Ss + "Index"), true);
                        var data = c.Element(Ss + "Data");
                        cell.Value = FromText((string)data.Attribute(Ss + "Type"), data.Value);
                        cell.Formula = (string)c.Attribute(Ss + "Formula");
                    }
            }
            foreach (var n in doc.Root.Elements(Ss + "Names").Elements())
                Names.Add((string)n.Attribute(Ss + "Name"), (string)n.Attribute(Ss + "RefersTo"), (int?)n.Attribute(Ss + "Hidden") != 1);
            foreach (var p in doc.Root.Elements(Parts + "Part")) CustomXMLParts.Add(p.Value);
            Saved = true;
        }

        private static string TypeName(object v)
        {
            return v is double ? "Number" : v is bool ? "Boolean" : v is DateTime ? "DateTime" : "String";
        }

        private static string ToText(object v)
        {
            return v is DateTime d ? d.ToString("s") : v is bool b ? (b ? "1" : "0") : Convert.ToString(v, CultureInfo.InvariantCulture);
        }

        private static object FromText(string type, string text)
        {
            switch (type)
            {
                case "Number": return double.Parse(text, CultureInfo.InvariantCulture);
                case "Boolean": return text == "1";
                case "DateTime": return DateTime.Parse(text, CultureInfo.InvariantCulture);
                default: return text;
            }
        }

        /// <summary>Closes the workbook unless a WorkbookBeforeClose handler cancels; SaveChanges True saves it first.</summary>
        public void Close(object SaveChanges = null, object Filename = null)
        {
            // With SaveChanges omitted, an unsaved book closes without saving and without Excel's
            // prompt. A Filename saves even when SaveChanges is False, where Excel uses it only
            // when saving.
            if (!Application.BeforeClose(this)) return;
            if (Filename != null) SaveAs(Filename);
            else if (SaveChanges is bool save && save) Save();
            Application.Workbooks.Closed(this);
        }

        /// <summary>Imports the XML at Url into a new table at Destination (see XmlMap.ImportXml).</summary>
        public XlXmlImportResult XmlImport(string Url, out XmlMap ImportMap, object Overwrite = null, object Destination = null)
        {
            // Overwrite is ignored in this stub.
            ImportMap = XmlMaps.Add(Url);
            return ImportMap.ImportInto((Range)Destination ?? ActiveSheet.ActiveCell, XDocument.Load(Url));
        }
    }

    public class Sheets : IEnumerable
    {
        private readonly List<Worksheet> list = new List<Worksheet>();
        private readonly Workbook workbook;
        internal Sheets(Workbook wb) { workbook = wb; }

        public int Count => list.Count;
        [System.Runtime.CompilerServices.IndexerName("Item")]
        public Worksheet this[object Index] => Index is string s ? list.First(w => w.Name == s) : list[Convert.ToInt32(Index) - 1];
        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
        internal int IndexOf(Worksheet ws) { return list.IndexOf(ws); }

        /// <summary>Adds Count sheets before Before, after After, or before the active sheet; returns the last one added.</summary>
        public Worksheet Add(object Before = null, object After = null, object Count = null, object Type = null)
        {
            int at = Before is Worksheet b ? list.IndexOf(b) : After is Worksheet a ? list.IndexOf(a) + 1 : workbook.ActiveSheet == null ? 0 : list.IndexOf(workbook.ActiveSheet);
            Worksheet ws = null;
            for (int i = 0; i < (Count == null ? 1 : Convert.ToInt32(Count)); i++)
            {
                int n = list.Count + 1;
                while (list.Any(s => s.Name == "Sheet" + n)) n++;
                list.Insert(at, ws = new Worksheet(workbook, "Sheet" + n));
            }
            workbook.ActiveSheet = ws;
            return ws;
        }
    }

    public class Names : IEnumerable
    {
        private readonly List<Name> list = new List<Name>();
        private readonly Workbook workbook;
        internal Names(Workbook wb) { workbook = wb; }

        public int Count => list.Count;
        [System.Runtime.CompilerServices.IndexerName("Item")]
        public Name this[object Index] => Index is string s ? list.FirstOrDefault(n => n.Name == s) ?? throw new COMException("No name " + s) : list[Convert.ToInt32(Index) - 1];
        public IEnumerator GetEnumerator() { return list.ToList().GetEnumerator(); }

        /// <summary>Adds the name, or points an existing one with the same name at RefersTo.</summary>
        public Name Add(object Name = null, object RefersTo = null, object Visible = null)
        {
            // Names match case-sensitively here, while Excel treats defined names without regard
            // to case, so Total and total become two names.
            var n = list.FirstOrDefault(x => x.Name == (string)Name);
            if (n == null) list.Add(n = new DefinedName(workbook, (string)Name));
            n.RefersTo = RefersTo;
            if (Visible is bool v) n.Visible = v;
            return n;
        }

        internal void Remove(Name n) { list.Remove(n); }
    }

    /// <summary>A defined name of a workbook (an interface here only because a C# class can't hold a member of its own name).</summary>
    public interface Name
    {
        string Name { get; set; }
        object Parent { get; }
        bool Visible { get; set; }
        object RefersTo { get; set; }
        Range RefersToRange { get; }
        void Delete();
    }

    internal class DefinedName : Name
    {
        private readonly Workbook workbook;
        private Range range;
        private string badReference;

        internal DefinedName(Workbook wb, string name)
        {
            workbook = wb;
            Name = name;
        }

        public string Name { get; set; }
        public object Parent => workbook;
        public bool Visible { get; set; } = true;

        /// <summary>Reads as "=Sheet1!$B$6:$D$7" (or "=#REF!..." once its cells are deleted); takes a Range or such a text.</summary>
        public object RefersTo
        {
            get
            {
                if (range == null) return "=" + badReference;
                return "=" + (range.RefError ? "#REF!" : range.Worksheet.Name + "!" + range.Address());
            }
            set
            {
                range = value as Range;
                if (range == null)
                {
                    var text = Convert.ToString(value);
                    var first = workbook.Sheets.Count == 0 ? null : workbook.Sheets[1];
                    range = text.Contains("#REF!") ? null : first?.ParseAddress(text);
                    badReference = text.TrimStart('=');
                }
                if (range != null) range = new Range(range.Worksheet, range.R1, range.C1, range.R2, range.C2);
            }
        }

        public Range RefersToRange
        {
            get
            {
                if (range == null || range.RefError) throw new COMException("Name " + Name + " refers to no cells.");
                return new Range(range.Worksheet, range.R1, range.C1, range.R2, range.C2);
            }
        }

        public void Delete() { workbook.Names.Remove(this); }
    }
}
