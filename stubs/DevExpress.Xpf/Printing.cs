// Stand-in for DevExpress.Xpf.Printing and DevExpress.XtraPrinting (DevExpress WPF 16.2): no print engine; CSV export writes the view's rows.
using System;
using System.IO;
using System.Linq;
using System.Windows;
using DevExpress.Xpf.Grid;

namespace DevExpress.XtraPrinting {
    public class XpsExportOptions { }
}

namespace DevExpress.Xpf.Printing {
    public abstract class LinkBase {
        public event EventHandler CreateDocumentFinished;
        public void CreateDocument(bool buildPagesInBackground) => CreateDocumentFinished?.Invoke(this, EventArgs.Empty);
    }

    public partial class PrintableControlLink : LinkBase {
        readonly DataViewBase view;
        public PrintableControlLink(DataViewBase view) { this.view = view; }

        public void ExportToCsv(string path) {
            var grid = view.DataControl as GridControl;
            var columns = grid.Columns.Where(c => c.Visible).ToList();
            var lines = new[] { string.Join(",", columns.Select(c => Quote(Convert.ToString(c.HeaderCaption)))) }
                .Concat(Enumerable.Range(0, grid.VisibleRowCount).Select(r => string.Join(",", columns.Select(c => Quote(c.FormatValue(grid.GetCellValue(r, c)))))));
            File.WriteAllLines(path, lines);
        }

        static string Quote(string s) => "\"" + (s ?? "").Replace("\"", "\"\"") + "\"";

        public void ExportToPdf(string path) => throw new NotSupportedException("PDF");
        public void ExportToRtf(string path) => throw new NotSupportedException("RTF");
        public void ExportToHtml(string path) => throw new NotSupportedException("HTML");
        public void ExportToXlsx(string path) => throw new NotSupportedException("XLSX");
        public void ExportToXps(string path, XtraPrinting.XpsExportOptions options) => throw new NotSupportedException("XPS");
        public void ShowPrintPreviewDialog(Window owner) => throw new NotSupportedException("Print preview");
    }
}
