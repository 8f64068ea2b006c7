// Stand-in for DevExpress.Xpf.Ribbon, Editors, RichEdit and WindowsUI (DevExpress WPF 16.2): plain WPF controls holding their items.
using System.Collections.ObjectModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Markup;
using DevExpress.Xpf.Bars;

namespace DevExpress.Xpf.Ribbon {
    [ContentProperty("Items")]
    public partial class RibbonControl : Control {
        public ObservableCollection<object> Items { get; } = new ObservableCollection<object>();
        public ObservableCollection<RibbonPage> Pages { get; } = new ObservableCollection<RibbonPage>();
        public ObservableCollection<IBarItem> PageHeaderItems { get; } = new ObservableCollection<IBarItem>();
        public object RibbonStatusBarContent { get; set; }
        public bool ShowQuickAccessToolbar { get; set; } = true;
        public bool ShowApplicationButton { get; set; } = true;
    }

    [ContentProperty("Pages")]
    public class RibbonDefaultPageCategory : FrameworkContentElement {
        public ObservableCollection<RibbonPage> Pages { get; } = new ObservableCollection<RibbonPage>();
    }

    [ContentProperty("Groups")]
    public class RibbonPage : Control {
        public ObservableCollection<RibbonPageGroup> Groups { get; } = new ObservableCollection<RibbonPageGroup>();
        public object Caption { get; set; }
    }

    [ContentProperty("Items")]
    public class RibbonPageGroup : Control {
        public ObservableCollection<IBarItem> Items { get; } = new ObservableCollection<IBarItem>();
        public object Caption { get; set; }
        public bool AllowCollapse { get; set; }
    }

    public class RibbonStatusBarControl : Control { }

    /// <summary>Places the bar item named BarItemName in the ribbon.</summary>
    public class RibbonBarItem : FrameworkContentElement, IBarItem {
        public string BarItemName { get; set; }
        public bool DropDownContainsOnlyCommandBarItems { get; set; }
    }
}

namespace DevExpress.Xpf.Editors {
    public class TextEdit : TextBox {
        public static readonly DependencyProperty EditValueProperty = DependencyProperty.Register("EditValue", typeof(object), typeof(TextEdit), new FrameworkPropertyMetadata(null, FrameworkPropertyMetadataOptions.BindsTwoWayByDefault, (d, e) => ((TextBox)d).Text = e.NewValue?.ToString()));
        public TextEdit() { TextChanged += (s, e) => { if (!Equals(EditValue?.ToString(), Text)) EditValue = Text; }; }
        public object EditValue { get => GetValue(EditValueProperty); set => SetValue(EditValueProperty, value); }
    }
}

namespace DevExpress.Xpf.Editors.Settings {
    public class CheckEditSettings : DependencyObject { }
}

namespace DevExpress.Xpf.RichEdit {
    public class FontSizeEdit : ComboBox {
        /// <summary>
        /// Editable but with no items; the DevExpress editor offers a list of font sizes.
        /// </summary>
        public FontSizeEdit() { IsEditable = true; }
    }
}

namespace DevExpress.Xpf.WindowsUI {
    public class PageView : TabControl { }

    public class PageViewItem : TabItem { }
}
