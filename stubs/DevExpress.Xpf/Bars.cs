// Stand-in for DevExpress.Xpf.Bars (DevExpress WPF 16.2): bar items as plain WPF content elements, menus as WPF popups.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Input;
using System.Windows.Markup;
using System.Windows.Media;

namespace DevExpress.Xpf.Bars {
    public interface IBarItem { }

    public interface IPopupControl { }

    [ContentProperty("Content")]
    public abstract class BarItem : FrameworkContentElement, IBarItem {
        public static readonly DependencyProperty ContentProperty = DependencyProperty.Register("Content", typeof(object), typeof(BarItem));
        public static readonly DependencyProperty CommandProperty = DependencyProperty.Register("Command", typeof(ICommand), typeof(BarItem));
        public static readonly DependencyProperty CommandParameterProperty = DependencyProperty.Register("CommandParameter", typeof(object), typeof(BarItem));
        public static readonly DependencyProperty GlyphProperty = DependencyProperty.Register("Glyph", typeof(ImageSource), typeof(BarItem));
        public static readonly DependencyProperty LargeGlyphProperty = DependencyProperty.Register("LargeGlyph", typeof(ImageSource), typeof(BarItem));
        /// <summary>
        /// IsVisible and IsEnabled are only stored here, and nothing reads them, whereas DevExpress
        /// hides or disables the item's links.
        /// </summary>
        public static readonly DependencyProperty IsVisibleProperty = DependencyProperty.Register("IsVisible", typeof(bool), typeof(BarItem), new PropertyMetadata(true));
        public static readonly DependencyProperty IsEnabledProperty = DependencyProperty.Register("IsEnabled", typeof(bool), typeof(BarItem), new PropertyMetadata(true));
        public static readonly DependencyProperty HintProperty = DependencyProperty.Register("Hint", typeof(object), typeof(BarItem));
        public static readonly DependencyProperty DescriptionProperty = DependencyProperty.Register("Description", typeof(object), typeof(BarItem));

        public object Content { get => GetValue(ContentProperty); set => SetValue(ContentProperty, value); }
        public ICommand Command { get => (ICommand)GetValue(CommandProperty); set => SetValue(CommandProperty, value); }
        public object CommandParameter { get => GetValue(CommandParameterProperty); set => SetValue(CommandParameterProperty, value); }
        public ImageSource Glyph { get => (ImageSource)GetValue(GlyphProperty); set => SetValue(GlyphProperty, value); }
        public ImageSource LargeGlyph { get => (ImageSource)GetValue(LargeGlyphProperty); set => SetValue(LargeGlyphProperty, value); }
        public bool IsVisible { get => (bool)GetValue(IsVisibleProperty); set => SetValue(IsVisibleProperty, value); }
        public new bool IsEnabled { get => (bool)GetValue(IsEnabledProperty); set => SetValue(IsEnabledProperty, value); }
        public object Hint { get => GetValue(HintProperty); set => SetValue(HintProperty, value); }
        public object Description { get => GetValue(DescriptionProperty); set => SetValue(DescriptionProperty, value); }
        public string BarItemName { get; set; }

        public event ItemClickEventHandler ItemClick;

        /// <summary>What a click on the item does: raises ItemClick and runs the command.</summary>
        public virtual void PerformClick() {
            ItemClick?.Invoke(this, new ItemClickEventArgs(this));
            if (Command != null && Command.CanExecute(CommandParameter)) Command.Execute(CommandParameter);
        }
    }

    public delegate void ItemClickEventHandler(object sender, ItemClickEventArgs e);

    public partial class ItemClickEventArgs : RoutedEventArgs {
        public ItemClickEventArgs(BarItem item) { Item = item; }
        public BarItem Item { get; }
    }

    public class BarButtonItem : BarItem { }

    public class BarCheckItem : BarItem {
        public static readonly DependencyProperty IsCheckedProperty = DependencyProperty.Register("IsChecked", typeof(bool?), typeof(BarCheckItem), new FrameworkPropertyMetadata(false, FrameworkPropertyMetadataOptions.BindsTwoWayByDefault));
        public bool? IsChecked { get => (bool?)GetValue(IsCheckedProperty); set => SetValue(IsCheckedProperty, value); }

        public override void PerformClick() {
            IsChecked = !(IsChecked ?? false);
            base.PerformClick();
        }
    }

    [ContentProperty("Items")]
    public class BarSubItem : BarItem {
        public ObservableCollection<IBarItem> Items { get; } = new ObservableCollection<IBarItem>();
        public ObservableCollection<BarItemLinkBase> ItemLinks { get; } = new ObservableCollection<BarItemLinkBase>();
    }

    public class BarItemSeparator : BarItem { }

    public class BarItemLinkSeparator : BarItem { }

    public class BarEditItem : BarItem {
        public static readonly DependencyProperty EditValueProperty = DependencyProperty.Register("EditValue", typeof(object), typeof(BarEditItem), new FrameworkPropertyMetadata(null, FrameworkPropertyMetadataOptions.BindsTwoWayByDefault));
        public object EditValue { get => GetValue(EditValueProperty); set => SetValue(EditValueProperty, value); }
        public object EditSettings { get; set; }
        public double EditWidth { get; set; }
    }

    public class BarSplitButtonItem : BarButtonItem {
        public IPopupControl PopupControl { get; set; }
    }

    public class BarLinkContainerItem : BarItem {
        public static readonly DependencyProperty ItemLinksSourceProperty = DependencyProperty.Register("ItemLinksSource", typeof(object), typeof(BarLinkContainerItem));
        public object ItemLinksSource { get => GetValue(ItemLinksSourceProperty); set => SetValue(ItemLinksSourceProperty, value); }
    }

    public abstract class BarItemLinkBase : FrameworkContentElement { }

    public class BarItemLink : BarItemLinkBase {
        public BarItem Item { get; set; }
    }

    public class BarSubItemLink : BarItemLink { }

    public partial class BarItemLinkControl : ContentControl {
        public BarItem Item { get; set; }
    }

    public class BarSubItemLinkControl : BarItemLinkControl { }

    /// <summary>Registry of the link (and link control) factory for each bar item type.</summary>
    public class FactoryRegistry {
        readonly Dictionary<Type, Tuple<Type, Func<object, object>>> creators = new Dictionary<Type, Tuple<Type, Func<object, object>>>();
        public void RegisterObject(Type key, Type created, Func<object, object> creator) { creators[key] = Tuple.Create(created, creator); }
        public object Create(Type key, object arg) => creators.TryGetValue(key, out var c) ? c.Item2(arg) : null;
    }

    public class BarItemLinkCreator : FactoryRegistry {
        public static BarItemLinkCreator Default { get; } = new BarItemLinkCreator();
    }

    public class BarItemLinkControlCreator : FactoryRegistry {
        public static BarItemLinkControlCreator Default { get; } = new BarItemLinkControlCreator();
    }

    [ContentProperty("Items")]
    public class PopupMenu : Popup, IPopupControl {
        public ObservableCollection<IBarItem> Items { get; } = new ObservableCollection<IBarItem>();
        /// <summary>
        /// Items never reach the popup's Child, so an opened menu is empty, unlike DevExpress's
        /// PopupMenu, which shows a link for each item.
        /// </summary>
        public void ShowPopup(UIElement control) { PlacementTarget = control; IsOpen = true; }
        public void ClosePopup() { IsOpen = false; }
    }

    [ContentProperty("Items")]
    public class ToolBarControl : Control {
        public ObservableCollection<IBarItem> Items { get; } = new ObservableCollection<IBarItem>();
    }

    /// <summary>Hosts the bars of a window; its attached DXContextMenu is the menu a right click opens.</summary>
    public class BarManager : ContentControl {
        public static bool CheckBarItemNames { get; set; } = true;

        public static readonly DependencyProperty DXContextMenuProperty = DependencyProperty.RegisterAttached("DXContextMenu", typeof(IPopupControl), typeof(BarManager));
        public static void SetDXContextMenu(DependencyObject element, IPopupControl value) => element.SetValue(DXContextMenuProperty, value);
        public static IPopupControl GetDXContextMenu(DependencyObject element) => (IPopupControl)element.GetValue(DXContextMenuProperty);
    }

    /// <summary>A change to a menu before it shows: removes the link with the given name.</summary>
    public class RemoveBarItemLinkAction : DependencyObject {
        /// <summary>
        /// Only holds the name and index; nothing here applies the action, so no link is removed,
        /// unlike DevExpress, where applying it to a bar or menu removes the matching link.
        /// </summary>
        public string ItemLinkName { get; set; }
        public int ItemLinkIndex { get; set; } = -1;
    }
}
