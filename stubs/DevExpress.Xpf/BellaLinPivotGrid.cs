// Stand-in for DevExpress.Xpf.PivotGrid (DevExpress WPF 16.2), as BellaLin's pivot-table panel uses it: a
// control holding its fields by area, whose layout (the fields' areas, order and captions) is saved to and
// restored from a stream. Plain WPF elements; no pivoting is drawn.
using System;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Markup;
using System.Xml.Linq;

[assembly: XmlnsDefinition("http://schemas.devexpress.com/winfx/2008/xaml/pivotgrid", "DevExpress.Xpf.PivotGrid")]

namespace DevExpress.Xpf.PivotGrid {
    public enum FieldArea { RowArea, ColumnArea, FilterArea, DataArea }
    public enum FieldSortMode { Default, Value, DisplayText, Custom, None }
    public enum FieldRowTotalsLocation { Far, Near, Tree }
    public enum FieldColumnTotalsLocation { Far, Near }
    public enum PivotGridMenuType { HeaderArea, Header, FieldValue, Cell }

    public class PivotGridField : FrameworkContentElement {
        public PivotGridField() { }
        public PivotGridField(string fieldName, FieldArea area) { FieldName = fieldName; Area = area; }
        public string FieldName { get; set; }
        public FieldArea Area { get; set; }
        public int AreaIndex { get; set; }
        public string Caption { get; set; }
        public string CellFormat { get; set; }
        public FieldSortMode SortMode { get; set; }
    }

    public class PivotCustomFieldSortEventArgs : EventArgs {
        public PivotGridField Field { get; set; }
        public object Value1 { get; set; }
        public object Value2 { get; set; }
        public int Result { get; set; }
        public bool Handled { get; set; }
    }

    public class PopupMenuShowingEventArgs : RoutedEventArgs {
        public PivotGridMenuType MenuType { get; set; }
    }

    public class PivotGridControl : Control {
        public ObservableCollection<PivotGridField> Fields { get; } = new ObservableCollection<PivotGridField>();
        public object DataSource { get; set; }
        public event EventHandler<PivotCustomFieldSortEventArgs> CustomFieldSort;
        public event EventHandler<PopupMenuShowingEventArgs> PopupMenuShowing;

        public void BestFit(bool includeTotals) { }

        /// <summary>Writes, for each field by name, its area, place in the area and caption.</summary>
        public void SaveLayoutToStream(Stream stream) {
            var layout = new XElement("Layout", Fields.Select(f => new XElement("Field",
                new XAttribute("Name", f.Name ?? ""), new XAttribute("Area", f.Area), new XAttribute("AreaIndex", f.AreaIndex), new XAttribute("Caption", f.Caption ?? ""))));
            layout.Save(stream);
        }

        /// <summary>The fields of the stream that the control has (by name) take back their area, place and caption.</summary>
        public void RestoreLayoutFromStream(Stream stream) {
            if (stream.Length == 0) return;
            foreach (var e in XElement.Load(stream).Elements("Field")) {
                var field = Fields.FirstOrDefault(f => f.Name == (string)e.Attribute("Name"));
                if (field == null) continue;
                field.Area = (FieldArea)Enum.Parse(typeof(FieldArea), (string)e.Attribute("Area"));
                field.AreaIndex = (int)e.Attribute("AreaIndex");
                field.Caption = (string)e.Attribute("Caption");
            }
        }
    }
}
