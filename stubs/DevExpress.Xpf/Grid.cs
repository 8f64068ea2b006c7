// Stand-in for DevExpress.Xpf.Grid (DevExpress WPF 16.2): grid, views and columns as plain WPF controls holding their state; no rendering engine.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Markup;
using System.Windows.Media;
using DevExpress.Xpf.Bars;

namespace DevExpress.Xpf.Grid {
    public enum GridMenuType { Column, RowCell, GroupPanel, TotalSummary, GroupFooter, FixedTotalSummary }
    public enum HeaderPresenterType { Headers, GroupPanel, ColumnChooser }
    public enum ColumnFilterPopupMode { Default, List, CheckedList, Custom }
    public enum ClipboardMode { PlainText, Formatted }
    public enum AutoGenerateColumnsMode { None, AddNew, KeepOld, RemoveOld }
    public enum MultiSelectMode { None, Row, Cell, MultipleRow }

    public abstract class ColumnBase : FrameworkContentElement {
        public static readonly DependencyProperty FieldNameProperty = DependencyProperty.Register("FieldName", typeof(string), typeof(ColumnBase));
        public static readonly DependencyProperty VisibleProperty = DependencyProperty.Register("Visible", typeof(bool), typeof(ColumnBase), new FrameworkPropertyMetadata(true, FrameworkPropertyMetadataOptions.BindsTwoWayByDefault));
        public static readonly DependencyProperty VisibleIndexProperty = DependencyProperty.Register("VisibleIndex", typeof(int), typeof(ColumnBase), new PropertyMetadata(-1));
        public static readonly DependencyProperty HeaderProperty = DependencyProperty.Register("Header", typeof(object), typeof(ColumnBase));

        public string FieldName { get => (string)GetValue(FieldNameProperty); set => SetValue(FieldNameProperty, value); }
        public bool Visible { get => (bool)GetValue(VisibleProperty); set => SetValue(VisibleProperty, value); }
        public int VisibleIndex { get => (int)GetValue(VisibleIndexProperty); set => SetValue(VisibleIndexProperty, value); }
        public object Header { get => GetValue(HeaderProperty); set => SetValue(HeaderProperty, value); }
        public object HeaderCaption => Header ?? FieldName;
        public DataViewBase View { get; internal set; }
        public DataViewBase Owner => View;

        public string FormatValue(object value) => value == null || value is DBNull ? string.Empty : Convert.ToString(value);
    }

    public class GridColumn : ColumnBase { }

    public class GridColumnCollection : ObservableCollection<GridColumn> { }

    public class FormatConditionBase : DependencyObject {
        public string FieldName { get; set; }
        public string Expression { get; set; }
    }

    public class FormatConditionCollection : ObservableCollection<FormatConditionBase> { }

    public class GridCell {
        public GridCell(int rowHandle, GridColumn column) { RowHandle = rowHandle; Column = column; }
        public int RowHandle { get; }
        public GridColumn Column { get; }
    }

    public partial class RowData : DependencyObject, System.ComponentModel.INotifyPropertyChanged {
        object row;
        public object Row { get => row; set { row = value; PropertyChanged?.Invoke(this, new System.ComponentModel.PropertyChangedEventArgs(nameof(Row))); } }
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
    }

    public class GridCellData {
        public ColumnBase Column { get; set; }
        public object Value { get; set; }
        public RowData RowData { get; set; }
    }

    public class DataControlPopupMenu : PopupMenu {
        public GridMenuInfo MenuInfo { get; set; }
    }

    public class GridMenuInfo {
        public DataControlPopupMenu Menu { get; set; }
        public ColumnBase Column { get; set; }
        public DataControlBase DataControl { get; set; }
    }

    public class GridCellMenuInfo : GridMenuInfo {
        public RowData Row { get; set; }
    }

    public class GridMenuEventArgs : RoutedEventArgs {
        public GridMenuType? MenuType { get; set; }
        public GridMenuInfo MenuInfo { get; set; }
        public ObservableCollection<RemoveBarItemLinkAction> Customizations { get; } = new ObservableCollection<RemoveBarItemLinkAction>();
        public IEnumerable<BarItem> Items => MenuInfo?.Menu?.Items.OfType<BarItem>() ?? Enumerable.Empty<BarItem>();
    }

    public delegate void GridMenuEventHandler(object sender, GridMenuEventArgs e);

    public class GridViewHitInfo {
        public ColumnBase Column { get; set; }
        public int RowHandle { get; set; }
    }

    public class RowDoubleClickEventArgs : RoutedEventArgs {
        public GridViewHitInfo HitInfo { get; set; }
    }

    public delegate void RowDoubleClickEventHandler(object sender, RowDoubleClickEventArgs e);

    public class CopyingToClipboardEventArgsBase : RoutedEventArgs { }

    public class GridViewCommands {
        public GridViewCommands(DataViewBase view) {
            ShowSearchPanel = new DelegateCommand(_ => view.SearchPanelVisible = true);
            HideSearchPanel = new DelegateCommand(_ => view.SearchPanelVisible = false);
        }
        public ICommand ShowSearchPanel { get; }
        public ICommand HideSearchPanel { get; }
    }

    internal class DelegateCommand : ICommand {
        readonly Action<object> action;
        public DelegateCommand(Action<object> action) { this.action = action; }
        public event EventHandler CanExecuteChanged { add { } remove { } }
        public bool CanExecute(object parameter) => true;
        public void Execute(object parameter) => action(parameter);
    }

    public abstract class DataViewBase : Control {
        public static readonly DependencyProperty AllowEditingProperty = DependencyProperty.Register("AllowEditing", typeof(bool), typeof(DataViewBase), new FrameworkPropertyMetadata(true));
        public static readonly DependencyProperty AutoScrollOnSortingProperty = DependencyProperty.Register("AutoScrollOnSorting", typeof(bool), typeof(DataViewBase), new FrameworkPropertyMetadata(true));
        public static readonly DependencyProperty ShowSearchPanelFindButtonProperty = DependencyProperty.Register("ShowSearchPanelFindButton", typeof(bool), typeof(DataViewBase), new FrameworkPropertyMetadata(false));
        public static readonly DependencyProperty ShowSearchPanelCloseButtonProperty = DependencyProperty.Register("ShowSearchPanelCloseButton", typeof(bool), typeof(DataViewBase), new FrameworkPropertyMetadata(true));
        public static readonly DependencyProperty ColumnFilterPopupModeProperty = DependencyProperty.Register("ColumnFilterPopupMode", typeof(ColumnFilterPopupMode), typeof(DataViewBase), new FrameworkPropertyMetadata(ColumnFilterPopupMode.Default));
        public static readonly DependencyProperty ClipboardModeProperty = DependencyProperty.Register("ClipboardMode", typeof(ClipboardMode), typeof(DataViewBase), new FrameworkPropertyMetadata(ClipboardMode.PlainText));
        public static readonly DependencyProperty ShowTotalSummaryProperty = DependencyProperty.Register("ShowTotalSummary", typeof(bool), typeof(DataViewBase), new FrameworkPropertyMetadata(false));

        protected DataViewBase() { Commands = new GridViewCommands(this); }

        public bool AllowEditing { get => (bool)GetValue(AllowEditingProperty); set => SetValue(AllowEditingProperty, value); }

        public DataControlBase DataControl { get; internal set; }
        public GridViewCommands Commands { get; }
        public bool SearchPanelVisible { get; set; }
        public Brush AlternateRowBackground { get; set; }
        public ObservableCollection<ColumnBase> ColumnChooserColumns { get; } = new ObservableCollection<ColumnBase>();
        /// <summary>
        /// Lists visible columns in the order of the Columns collection and ignores VisibleIndex,
        /// while DevExpress orders them by visible position; a view not attached to a GridControl
        /// gets an empty list.
        /// </summary>
        public IList<ColumnBase> VisibleColumns => (DataControl as GridControl)?.Columns.Where(c => c.Visible).Cast<ColumnBase>().ToList() ?? new List<ColumnBase>();
        public bool ColumnChooserVisible { get; private set; }
        /// <summary>
        /// Only sets the flag; no chooser window opens as it does in DevExpress.
        /// </summary>
        public void ShowColumnChooser() { ColumnChooserVisible = true; }
        public void HideColumnChooser() { ColumnChooserVisible = false; }

        public event GridMenuEventHandler ShowGridMenu;
        protected void RaiseShowGridMenu(GridMenuEventArgs e) => ShowGridMenu?.Invoke(this, e);

        protected virtual bool RaiseCopyingToClipboard(CopyingToClipboardEventArgsBase e) => false;
        protected virtual Core.IDropTarget CreateEmptyDropTarget() => null;
    }

    public abstract class GridViewBase : DataViewBase {
        public static readonly DependencyProperty ShowGroupPanelProperty = DependencyProperty.Register("ShowGroupPanel", typeof(bool), typeof(GridViewBase), new FrameworkPropertyMetadata(true));
        public GridControl Grid => DataControl as GridControl;
        public GridColumnCollection Columns => Grid?.Columns ?? new GridColumnCollection();
    }

    public class TableView : GridViewBase {
        public static readonly DependencyProperty AllowGroupSummaryCascadeUpdateProperty = DependencyProperty.Register("AllowGroupSummaryCascadeUpdate", typeof(bool), typeof(TableView), new FrameworkPropertyMetadata(false));
        public static readonly DependencyProperty AllowConditionalFormattingMenuProperty = DependencyProperty.Register("AllowConditionalFormattingMenu", typeof(bool), typeof(TableView), new FrameworkPropertyMetadata(false));
        public static readonly DependencyProperty AllowFixedColumnMenuProperty = DependencyProperty.Register("AllowFixedColumnMenu", typeof(bool), typeof(TableView), new FrameworkPropertyMetadata(false));
        public static readonly DependencyProperty VerticalScrollbarVisibilityProperty = DependencyProperty.Register("VerticalScrollbarVisibility", typeof(ScrollBarVisibility), typeof(TableView), new FrameworkPropertyMetadata(ScrollBarVisibility.Visible));

        readonly List<GridCell> selectedCells = new List<GridCell>();

        public FormatConditionCollection FormatConditions { get; } = new FormatConditionCollection();

        public event RowDoubleClickEventHandler RowDoubleClick;
        protected void RaiseRowDoubleClick(RowDoubleClickEventArgs e) => RowDoubleClick?.Invoke(this, e);

        public IList<GridCell> GetSelectedCells() => selectedCells.ToList();

        public void SelectCells(int startRowHandle, ColumnBase startColumn, int endRowHandle, ColumnBase endColumn) {
            foreach (var cell in CellsIn(startRowHandle, startColumn, endRowHandle, endColumn))
                if (!selectedCells.Any(c => c.RowHandle == cell.RowHandle && c.Column == cell.Column)) selectedCells.Add(cell);
        }

        public void UnselectCells(int startRowHandle, ColumnBase startColumn, int endRowHandle, ColumnBase endColumn) {
            foreach (var cell in CellsIn(startRowHandle, startColumn, endRowHandle, endColumn))
                selectedCells.RemoveAll(c => c.RowHandle == cell.RowHandle && c.Column == cell.Column);
        }

        /// <summary>
        /// The rectangle spans the Columns collection order between the two columns, hidden columns
        /// included, while DevExpress selects across visible columns; an unknown column yields no
        /// cells, and the row ends may come in either order, so SelectCells(5, b, 2, a) covers rows
        /// 2 to 5.
        /// </summary>
        IEnumerable<GridCell> CellsIn(int startRowHandle, ColumnBase startColumn, int endRowHandle, ColumnBase endColumn) {
            var columns = Columns.ToList();
            int a = columns.IndexOf(startColumn as GridColumn), b = columns.IndexOf(endColumn as GridColumn);
            if (a < 0 || b < 0) yield break;
            for (int r = Math.Min(startRowHandle, endRowHandle); r <= Math.Max(startRowHandle, endRowHandle); r++)
                for (int c = Math.Min(a, b); c <= Math.Max(a, b); c++) yield return new GridCell(r, columns[c]);
        }

        /// <summary>
        /// Always null here; DevExpress returns the cell's element when it is on screen.
        /// </summary>
        public FrameworkElement GetCellElementByRowHandleAndColumn(int rowHandle, ColumnBase column) => null;

        public string GetRowCellDisplayText(int rowHandle, int visibleIndex) {
            var column = VisibleColumns.ElementAtOrDefault(visibleIndex);
            return column == null ? null : column.FormatValue(Grid?.GetCellValue(rowHandle, column));
        }

        protected virtual void OnColumnHeaderClick(ColumnBase column, bool isShift, bool isCtrl) { }

        protected virtual void HandleGroupMoveAction(ColumnBase source, int newVisibleIndex, HeaderPresenterType moveFrom, HeaderPresenterType moveTo) {
            source.VisibleIndex = newVisibleIndex;
        }
    }

    public abstract class DataControlBase : Control {
        public static readonly DependencyProperty ItemsSourceProperty = DependencyProperty.Register("ItemsSource", typeof(object), typeof(DataControlBase), new PropertyMetadata(null, (d, e) => ((DataControlBase)d).OnItemsSourceChanged()));
        public static readonly DependencyProperty ViewProperty = DependencyProperty.Register("View", typeof(DataViewBase), typeof(DataControlBase), new PropertyMetadata(null, OnViewChanged));
        public static readonly DependencyProperty FilterStringProperty = DependencyProperty.Register("FilterString", typeof(string), typeof(DataControlBase));

        public object ItemsSource { get => GetValue(ItemsSourceProperty); set => SetValue(ItemsSourceProperty, value); }
        public DataViewBase View { get => (DataViewBase)GetValue(ViewProperty); set => SetValue(ViewProperty, value); }
        public string FilterString { get => (string)GetValue(FilterStringProperty); set => SetValue(FilterStringProperty, value); }
        public IList SelectedItems { get; } = new ObservableCollection<object>();
        public MultiSelectMode SelectionMode { get; set; }

        protected virtual void OnItemsSourceChanged() { }

        static void OnViewChanged(DependencyObject d, DependencyPropertyChangedEventArgs e) {
            if (e.NewValue is DataViewBase view) view.DataControl = (DataControlBase)d;
        }

        /// <summary>Rows of the source as a list (a DataTable or DataView is read through its view).</summary>
        protected IList Rows {
            get {
                var source = ItemsSource is System.Data.DataTable table ? table.DefaultView : ItemsSource;
                return source as IList ?? (source as IEnumerable)?.Cast<object>().ToList() ?? new List<object>();
            }
        }

        /// <summary>
        /// Counts every row of the source, because FilterString is stored but never applied and
        /// there is no grouping; in DevExpress this counts the rows left after filtering, group
        /// rows included.
        /// </summary>
        public int VisibleRowCount => Rows.Count;
    }

    public partial class GridControl : DataControlBase {
        /// <summary>
        /// Columns get the view only when the collection changes, so setting View after the columns
        /// are added leaves their View null, since OnViewChanged sets only the view's DataControl;
        /// DevExpress columns follow the grid's view.
        /// </summary>
        public GridControl() { Columns.CollectionChanged += (s, e) => { foreach (var c in Columns) c.View = View; }; }

        public GridColumnCollection Columns { get; } = new GridColumnCollection();
        public AutoGenerateColumnsMode AutoGenerateColumns { get; set; }

        /// <summary>
        /// Columns for the fields of the source, as AutoGenerateColumns says: a DataTable's columns (FieldName the
        /// column's name, Header its caption), or the public properties of a list's items.
        /// </summary>
        protected override void OnItemsSourceChanged() {
            var table = ItemsSource as System.Data.DataTable ?? (ItemsSource as System.Data.DataView)?.Table;
            var itemType = ItemsSource?.GetType().GetInterfaces().FirstOrDefault(i => i.IsGenericType && i.GetGenericTypeDefinition() == typeof(IEnumerable<>))?.GetGenericArguments()[0];
            var fields = table != null ? table.Columns.Cast<System.Data.DataColumn>().Select(c => new { Name = c.ColumnName, Caption = c.Caption })
                : itemType?.GetProperties().Select(p => new { Name = p.Name, Caption = p.Name });
            if (fields == null || AutoGenerateColumns == AutoGenerateColumnsMode.None || (AutoGenerateColumns == AutoGenerateColumnsMode.KeepOld && Columns.Count > 0)) return;
            if (AutoGenerateColumns == AutoGenerateColumnsMode.RemoveOld) Columns.Clear();
            foreach (var field in fields.ToList())
                if (!Columns.Any(c => c.FieldName == field.Name)) Columns.Add(new GridColumn { FieldName = field.Name, Header = field.Caption });
        }

        public object GetCellValue(int rowHandle, ColumnBase column) {
            // The row handle is the index into the list read by Rows, so a DataTable follows its
            // DefaultView sort; DevExpress row handles follow the grid's own sorting and grouping,
            // and its negative handles for group rows give null here.
            var row = rowHandle >= 0 && rowHandle < Rows.Count ? Rows[rowHandle] : null;
            if (row == null || column?.FieldName == null) return null;
            if (row is System.Data.DataRowView drv) return drv[column.FieldName];
            return row.GetType().GetProperty(column.FieldName)?.GetValue(row);
        }

        /// <summary>Saves the view's format conditions (the layout this stand-in keeps) as XAML.</summary>
        public void SaveLayoutToStream(Stream stream) {
            // No other part of the layout, such as columns, sorting or grouping, is written,
            // unlike DevExpress; the stream is rewound afterwards, so it must be seekable.
            var conditions = new ArrayList((View as TableView)?.FormatConditions.ToList() ?? new List<FormatConditionBase>());
            XamlWriter.Save(conditions, stream);
            stream.Position = 0;
        }

        public void RestoreLayoutFromStream(Stream stream) {
            var table = View as TableView;
            if (table == null) return;
            // Conditions are added to those already in the view, so restoring twice doubles them;
            // DevExpress replaces the layout on restore.
            foreach (var condition in ((ArrayList)XamlReader.Load(stream)).OfType<FormatConditionBase>()) table.FormatConditions.Add(condition);
        }
    }
}
