// Stand-in for the DevExpress WPF 16.2 bar, ribbon, core and grid types that BellaLin's main window and
// panels use beyond the rest of this stand-in: split check buttons and their links, galleries and their
// drop-down menu, the ribbon's backstage, key tips, a grid's summaries and rows, and layout helpers.
// Plain WPF elements.
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Markup;
using System.Windows.Media;
using DevExpress.Xpf.Bars;

[assembly: XmlnsDefinition("http://schemas.devexpress.com/winfx/2008/xaml/ribbon", "DevExpress.Xpf.Bars")]

namespace DevExpress.Xpf.Bars {
    /// <summary>A button of a family that stays checked, with a drop-down of the family.</summary>
    public class BarSplitCheckItem : BarCheckItem {
        public IPopupControl PopupControl { get; set; }
    }

    public class BarSplitButtonItemLink : BarItemLink { }

    public class BarSplitButtonItemLinkControl : BarItemLinkControl {
        public BarSplitButtonItem SplitButtonItem => Item as BarSplitButtonItem;

        /// <summary>Opens the item's drop-down, when it is a popup.</summary>
        public void ShowPopup() {
            if (SplitButtonItem?.PopupControl is Popup popup) popup.IsOpen = true;
        }
    }

    [ContentProperty("Items")]
    public class GalleryItemGroup : FrameworkContentElement {
        public ObservableCollection<GalleryItem> Items { get; } = new ObservableCollection<GalleryItem>();
    }

    public class GalleryItem : FrameworkContentElement {
        public static readonly DependencyProperty IsCheckedProperty = DependencyProperty.Register("IsChecked", typeof(bool), typeof(GalleryItem), new FrameworkPropertyMetadata(false, FrameworkPropertyMetadataOptions.BindsTwoWayByDefault));
        public bool IsChecked { get => (bool)GetValue(IsCheckedProperty); set => SetValue(IsCheckedProperty, value); }
        public object Caption { get; set; }
    }

    [ContentProperty("Groups")]
    public class Gallery : FrameworkContentElement {
        public ObservableCollection<GalleryItemGroup> Groups { get; } = new ObservableCollection<GalleryItemGroup>();
    }
}

namespace DevExpress.Xpf.Ribbon {
    /// <summary>A gallery shown in a drop-down; Opening may be cancelled.</summary>
    public class GalleryDropDownPopupMenu : Popup, IPopupControl {
        public Gallery Gallery { get; set; }
        public event CancelEventHandler Opening;
        protected override void OnOpened(EventArgs e) {
            var args = new CancelEventArgs();
            Opening?.Invoke(this, args);
            if (args.Cancel) IsOpen = false; else base.OnOpened(e);
        }
    }

    public class BackstageTabItem : ContentControl {
        public object ControlPane { get; set; }
    }

    [ContentProperty("Items")]
    public class BackstageViewControl : Control {
        public ObservableCollection<object> Items { get; } = new ObservableCollection<object>();
    }

    [ContentProperty("Pages")]
    public class RibbonPageCategory : FrameworkContentElement {
        public ObservableCollection<RibbonPage> Pages { get; } = new ObservableCollection<RibbonPage>();
    }

    public static class KeyTipService {
        public static readonly DependencyProperty KeyTipProperty = DependencyProperty.RegisterAttached("KeyTip", typeof(string), typeof(KeyTipService));
        public static string GetKeyTip(DependencyObject d) { return (string)d.GetValue(KeyTipProperty); }
        public static void SetKeyTip(DependencyObject d, string value) { d.SetValue(KeyTipProperty, value); }
    }
}

namespace DevExpress.Xpf.Core {
    public class CancelRoutedEventArgs : RoutedEventArgs {
        public bool Cancel { get; set; }
    }

    public class DXTabControl : TabControl {
        /// <summary>The content of the selected tab.</summary>
        public object SelectedItemContent => SelectedItem is ContentControl tab ? tab.Content : SelectedItem;
    }

    public class SimpleButton : Button {
        public ImageSource Glyph { get; set; }
        public string Text { get => Content as string; set => Content = value; }
    }

    /// <summary>An image of DevExpress's own gallery by name: the gallery is not shipped, so no image.</summary>
    public class DXImageExtension : MarkupExtension {
        public string Image { get; set; }
        public override object ProvideValue(IServiceProvider serviceProvider) => null;
    }
}

namespace DevExpress.Xpf.Core.Native {
    public static class LayoutHelper {
        /// <summary>The element of that name in the visual tree under root, or null.</summary>
        public static FrameworkElement FindElementByName(DependencyObject root, string name) {
            for (int i = 0; i < VisualTreeHelper.GetChildrenCount(root); i++) {
                var child = VisualTreeHelper.GetChild(root, i);
                if (child is FrameworkElement element && element.Name == name) return element;
                var found = FindElementByName(child, name);
                if (found != null) return found;
            }
            return null;
        }
    }
}

namespace DevExpress.Xpf.Grid {
    public enum NewItemRowPosition { None, Top, Bottom }

    public abstract class SummaryItemBase : DependencyObject {
        public static readonly DependencyProperty DisplayFormatProperty = DependencyProperty.Register("DisplayFormat", typeof(string), typeof(SummaryItemBase));
        public string DisplayFormat { get => (string)GetValue(DisplayFormatProperty); set => SetValue(DisplayFormatProperty, value); }
        public string FieldName { get; set; }
        public DevExpress.Data.SummaryItemType SummaryType { get; set; }
    }

    public class GridSummaryItem : SummaryItemBase { }

    public class GridSelectionChangedEventArgs : RoutedEventArgs { }

    /// <summary>The rows shown by a grid (or one of its details).</summary>
    public class DetailRowsContainer {
        public ObservableCollection<RowData> Items { get; } = new ObservableCollection<RowData>();
    }
}

namespace DevExpress.Data {
    public enum SummaryItemType { Sum, Min, Max, Count, Average, Custom, None }
}
