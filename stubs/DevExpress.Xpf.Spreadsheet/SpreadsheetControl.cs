// Stand-in for DevExpress.Xpf.Spreadsheet.SpreadsheetControl and DevExpress.Spreadsheet's workbook and
// worksheets (DevExpress WPF 16.2), as BellaLin's Excel export uses them: a workbook in memory, loaded from
// and saved to .xlsx through ClosedXML, whose worksheets take the content of another one.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using ClosedXML.Excel;

namespace DevExpress.Spreadsheet {
    public class Worksheet {
        internal Worksheet(IXLWorksheet sheet) { Sheet = sheet; }
        internal IXLWorksheet Sheet { get; }
        public string Name { get => Sheet.Name; set => Sheet.Name = value; }

        /// <summary>Takes the cells (values and formats) of another worksheet, from A1.</summary>
        public void CopyFrom(Worksheet source) {
            Sheet.Clear();
            var used = source.Sheet.RangeUsed();
            if (used != null) used.CopyTo(Sheet.Cell(1, 1));
        }
    }

    public class WorksheetCollection : IEnumerable<Worksheet> {
        private readonly IXLWorkbook workbook;
        internal WorksheetCollection(IXLWorkbook workbook) { this.workbook = workbook; }

        public int Count => workbook.Worksheets.Count;
        public Worksheet this[int index] => new Worksheet(workbook.Worksheet(index + 1));

        public Worksheet Add() {
            var n = workbook.Worksheets.Count + 1;
            while (workbook.Worksheets.Contains("Sheet" + n)) n++;
            return Add("Sheet" + n);
        }

        /// <summary>A new worksheet; Excel cuts names to 31 characters.</summary>
        public Worksheet Add(string name) {
            name = name.Length > 31 ? name.Substring(0, 31) : name;
            return new Worksheet(workbook.Worksheets.Add(name));
        }

        public void RemoveAt(int index) { workbook.Worksheet(index + 1).Delete(); }

        public IEnumerator<Worksheet> GetEnumerator() { return workbook.Worksheets.Select(s => new Worksheet(s)).GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return GetEnumerator(); }
    }

    public class Workbook {
        internal Workbook(IXLWorkbook workbook) { Book = workbook; Worksheets = new WorksheetCollection(workbook); }
        internal IXLWorkbook Book { get; }
        public WorksheetCollection Worksheets { get; }
    }
}

namespace DevExpress.Xpf.Spreadsheet {
    using DevExpress.Spreadsheet;

    public class SpreadsheetControl : IDisposable {
        public Workbook Document { get; private set; }

        /// <summary>A new workbook with one empty worksheet.</summary>
        public void CreateNewDocument() {
            var book = new XLWorkbook();
            book.Worksheets.Add("Sheet1");
            Document = new Workbook(book);
        }

        public void LoadDocument(string fileName) { Document = new Workbook(new XLWorkbook(fileName)); }

        public void SaveDocument(string fileName) { Document.Book.SaveAs(fileName); }

        public void Dispose() { Document?.Book.Dispose(); }
    }
}
