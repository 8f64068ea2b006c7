// Stand-in for the DevExpress WPF 16.2 members BellaLin calls beyond the rest of this stand-in: the ribbon's
// application menu, the ribbon of a dialog (DXRibbonControl with its quick toolbar), a grid's total summaries
// and rows, and the printable links of a map and a pivot grid. Plain WPF; no print engine.
using System.Collections.ObjectModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Markup;

namespace DevExpress.Xpf.Ribbon {
    public partial class RibbonControl {
        /// <summary>What the application button opens (the backstage, for example).</summary>
        public object ApplicationMenu { get; set; }
        public bool IsApplicationMenuOpen { get; set; }
        public void CloseApplicationMenu() { IsApplicationMenuOpen = false; }
    }

    [ContentProperty("PageCategories")]
    public class DXRibbonControl : RibbonControl {
        public ObservableCollection<object> PageCategories { get; } = new ObservableCollection<object>();
        public object Toolbar { get; set; }
    }

    public class RibbonQuickToolbar : ItemsControl { }
}

namespace DevExpress.Xpf.Grid {
    public class GridSummaryItemCollection : ObservableCollection<GridSummaryItem> {
        /// <summary>Adds a total of that type over the field, and returns it.</summary>
        public GridSummaryItem Add(DevExpress.Data.SummaryItemType summaryType, string fieldName) {
            var item = new GridSummaryItem { SummaryType = summaryType, FieldName = fieldName };
            Add(item);
            return item;
        }
    }

    public partial class GridControl {
        public GridSummaryItemCollection TotalSummary { get; } = new GridSummaryItemCollection();
        /// <summary>The source's row at that handle.</summary>
        public object GetRow(int rowHandle) => rowHandle >= 0 && rowHandle < Rows.Count ? Rows[rowHandle] : null;
        /// <summary>The first selected row, or null.</summary>
        public object SelectedItem => SelectedItems.Count > 0 ? SelectedItems[0] : null;
    }
}

namespace DevExpress.Xpf.Bars {
    public partial class BarItemLinkControl {
        /// <summary>The link this control shows.</summary>
        public BarItemLinkBase Link { get; set; }
    }

    public partial class ItemClickEventArgs {
        /// <summary>The link of the item that was clicked (the menu entry that holds its DataContext).</summary>
        public FrameworkElement Link { get; set; }
    }
}

namespace DevExpress.Xpf.Docking.VisualElements {
    /// <summary>The header of a dock pane.</summary>
    public class DockPaneHeaderPresenter : ContentControl { }
}

namespace DevExpress.Xpf.Printing {
    public partial class PrintableControlLink {
        readonly FrameworkElement control;
        public PrintableControlLink(DevExpress.Xpf.Map.MapControl map) { control = map; }
        public PrintableControlLink(DevExpress.Xpf.PivotGrid.PivotGridControl pivotGrid) { control = pivotGrid; }
    }
}
