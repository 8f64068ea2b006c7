// Stand-in for DevExpress.Xpf.Printing and DevExpress.XtraPrinting (DevExpress WPF 16.2): no print engine; CSV, HTML and XLSX (through ClosedXML) exports write the view's rows.
using System;
using System.IO;
using System.Collections.Generic;
using System.Linq;
using System.Net;
using ClosedXML.Excel;
using System.Windows;
using DevExpress.Xpf.Grid;

namespace DevExpress.XtraPrinting {
    public class XpsExportOptions { }
}

namespace DevExpress.Xpf.Printing {
    public abstract class LinkBase {
        public event EventHandler CreateDocumentFinished;
        /// <summary>
        /// Raises CreateDocumentFinished at once on the caller's thread and ignores
        /// buildPagesInBackground; no document is built, whereas DevExpress builds the pages first.
        /// </summary>
        public void CreateDocument(bool buildPagesInBackground) => CreateDocumentFinished?.Invoke(this, EventArgs.Empty);
    }

    public partial class PrintableControlLink : LinkBase {
        readonly DataViewBase view;
        public PrintableControlLink(DataViewBase view) { this.view = view; }

        GridControl Grid => (GridControl)view.DataControl;
        List<GridColumn> Columns => Grid.Columns.Where(c => c.Visible).ToList();
        IEnumerable<int> Rows => Enumerable.Range(0, Grid.VisibleRowCount);

        public void ExportToCsv(string path) {
            var columns = Columns;
            var lines = new[] { string.Join(",", columns.Select(c => Quote(Convert.ToString(c.HeaderCaption)))) }
                .Concat(Rows.Select(r => string.Join(",", columns.Select(c => Quote(c.FormatValue(Grid.GetCellValue(r, c)))))));
            File.WriteAllLines(path, lines);
        }

        static string Quote(string s) => "\"" + (s ?? "").Replace("\"", "\"\"") + "\"";

        /// <summary>The rows as an HTML table, headed by the column captions.</summary>
        public void ExportToHtml(string path) {
            var columns = Columns;
            var cells = new[] { "<tr>" + string.Concat(columns.Select(c => "<th>" + WebUtility.HtmlEncode(Convert.ToString(c.HeaderCaption)) + "</th>")) + "</tr>" }
                .Concat(Rows.Select(r => "<tr>" + string.Concat(columns.Select(c => "<td>" + WebUtility.HtmlEncode(c.FormatValue(Grid.GetCellValue(r, c))) + "</td>")) + "</tr>"));
            File.WriteAllText(path, "<html><body><table>" + string.Concat(cells) + "</table></body></html>");
        }

        /// <summary>The rows in one worksheet, under a row of column captions; the values keep their types.</summary>
        public void ExportToXlsx(string path) {
            var columns = Columns;
            using (var book = new XLWorkbook()) {
                var sheet = book.Worksheets.Add("Sheet1");
                for (int c = 0; c < columns.Count; c++) {
                    sheet.Cell(1, c + 1).Value = Convert.ToString(columns[c].HeaderCaption);
                    foreach (var r in Rows) {
                        var value = Grid.GetCellValue(r, columns[c]);
                        sheet.Cell(r + 2, c + 1).Value = value == DBNull.Value ? null : value;
                    }
                }
                book.SaveAs(path);
            }
        }

        /// <summary>
        /// This and the next three methods throw NotSupportedException, while DevExpress exports
        /// PDF, RTF and XPS and shows a print preview.
        /// </summary>
        public void ExportToPdf(string path) => throw new NotSupportedException("PDF");
        public void ExportToRtf(string path) => throw new NotSupportedException("RTF");
        public void ExportToXps(string path, XtraPrinting.XpsExportOptions options) => throw new NotSupportedException("XPS");
        public void ShowPrintPreviewDialog(Window owner) => throw new NotSupportedException("Print preview");
    }
}
