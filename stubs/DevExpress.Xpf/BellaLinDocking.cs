// Stand-in for DevExpress.Xpf.Docking (with .Base and .VisualElements) and DevExpress.Mvvm.UI.Interactivity
// (DevExpress WPF 16.2), as BellaLin's sheets use them: a dock layout manager holding a tree of layout groups
// and panels, moving panels between groups and floating groups through its controller, and behaviours
// attached to elements. Plain WPF elements; nothing is drawn but the panels' content.
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Markup;
using DevExpress.Xpf.Docking.Base;

namespace DevExpress.Xpf.Docking.Base {
    public enum DockOperation { Dock, Float, Close, Restore, Reorder, Move, Resize }

    public class DockOperationCompletedEventArgs : EventArgs {
        public DockOperationCompletedEventArgs(BaseLayoutItem item, DockOperation operation) { Item = item; DockOperation = operation; }
        public BaseLayoutItem Item { get; }
        public DockOperation DockOperation { get; }
    }

    public class DockOperationStartingEventArgs : EventArgs {
        public DockOperationStartingEventArgs(BaseLayoutItem item, DockOperation operation) { Item = item; DockOperation = operation; }
        public BaseLayoutItem Item { get; }
        public DockOperation DockOperation { get; }
        public bool Cancel { get; set; }
    }
}

namespace DevExpress.Xpf.Docking {
    public abstract class BaseLayoutItem : ContentControl {
        public static readonly DependencyProperty CaptionProperty = DependencyProperty.Register("Caption", typeof(object), typeof(BaseLayoutItem));
        public object Caption { get => GetValue(CaptionProperty); set => SetValue(CaptionProperty, value); }
        public Size FloatSize { get; set; }
        public bool AllowClose { get; set; } = true;
        public bool AllowFloat { get; set; } = true;
        public bool AllowDrag { get; set; } = true;
        public bool AllowSizing { get; set; } = true;
        public bool IsActive { get; set; }
        public GridLength ItemWidth { get; set; } = new GridLength(1, GridUnitType.Star);
        public GridLength ItemHeight { get; set; } = new GridLength(1, GridUnitType.Star);
        /// <summary>The group holding the item.</summary>
        public new LayoutGroup Parent { get; internal set; }
        public DockLayoutManager Manager => Parent?.Manager;
        /// <summary>True while the item stands in a floating group.</summary>
        public bool IsFloating => Parent is FloatGroup || Parent?.IsFloating == true;
        protected internal virtual void OnClosed() { }
    }

    public class LayoutPanel : BaseLayoutItem { }

    /// <summary>Items side by side (horizontal) or one above the other.</summary>
    [ContentProperty("Items")]
    public class LayoutGroup : BaseLayoutItem {
        private DockLayoutManager manager;
        public LayoutGroup() {
            Items.CollectionChanged += (s, e) => { foreach (var item in Items) item.Parent = this; };
        }
        public ObservableCollection<BaseLayoutItem> Items { get; } = new ObservableCollection<BaseLayoutItem>();
        public Orientation Orientation { get; set; } = Orientation.Horizontal;
        public bool DestroyOnClosingChildren { get; set; }
        public new DockLayoutManager Manager { get => manager ?? Parent?.Manager; internal set => manager = value; }
        public bool Remove(BaseLayoutItem item) { return Items.Remove(item); }
        public void Add(BaseLayoutItem item) { Items.Add(item); }
    }

    public class FloatGroup : LayoutGroup {
        public Point FloatLocation { get; set; }
    }

    public interface IActiveItemOwner {
        void Activate(BaseLayoutItem item);
    }

    public interface IDockController {
        void Close(BaseLayoutItem item);
        void Insert(LayoutGroup group, BaseLayoutItem item, int index);
        FloatGroup Float(BaseLayoutItem item);
    }

    /// <summary>Moves the manager's items between its groups and floating groups.</summary>
    public class DockController : IDockController, IActiveItemOwner {
        private readonly DockLayoutManager manager;
        internal DockController(DockLayoutManager manager) { this.manager = manager; }

        public void Close(BaseLayoutItem item) {
            item.Parent?.Remove(item);
            item.OnClosed();
        }

        public void Insert(LayoutGroup group, BaseLayoutItem item, int index) {
            item.Parent?.Remove(item);
            group.Items.Insert(Math.Min(index, group.Items.Count), item);
        }

        public FloatGroup Float(BaseLayoutItem item) {
            var group = new FloatGroup { Manager = manager };
            item.Parent?.Remove(item);
            group.Items.Add(item);
            manager.FloatGroups.Add(group);
            return group;
        }

        public void Activate(BaseLayoutItem item) { manager.ActiveDockItem = item; }
    }

    public class DockLayoutManager : Control {
        private LayoutGroup layoutRoot;
        public DockLayoutManager() { DockController = new DockController(this); }
        public DockController DockController { get; }
        public LayoutGroup LayoutRoot {
            get => layoutRoot;
            set { layoutRoot = value; if (value != null) value.Manager = this; }
        }
        public ObservableCollection<FloatGroup> FloatGroups { get; } = new ObservableCollection<FloatGroup>();
        public ObservableCollection<object> ContextMenuCustomizations { get; } = new ObservableCollection<object>();
        /// <summary>
        /// Nothing in this stub raises DockOperationStarting or DockOperationCompleted, so setting
        /// Cancel changes nothing here; the library raises them around a docking operation such as
        /// a drag, float or close.
        /// </summary>
        public event EventHandler<DockOperationCompletedEventArgs> DockOperationCompleted;
        public event EventHandler<DockOperationStartingEventArgs> DockOperationStarting;
        public event EventHandler DockItemActivated;
        private BaseLayoutItem activeDockItem;
        public BaseLayoutItem ActiveDockItem {
            get => activeDockItem;
            set { activeDockItem = value; DockItemActivated?.Invoke(this, EventArgs.Empty); }
        }

        /// <summary>
        /// Rename and ShowContextMenu do nothing in this stub; in the library, Rename begins
        /// in-place editing of the item's caption and ShowContextMenu opens the item's context
        /// menu.
        /// </summary>
        public void Rename(BaseLayoutItem item) { }
        public void ShowContextMenu(BaseLayoutItem item) { }
    }
}

namespace DevExpress.Xpf.Docking.VisualElements {
    /// <summary>The frame drawn around a layout panel.</summary>
    public class DockPane : ContentControl {
        public static readonly DependencyProperty FloatingActiveBorderBrushProperty = DependencyProperty.Register("FloatingActiveBorderBrush", typeof(System.Windows.Media.Brush), typeof(DockPane));
        public LayoutPanel LayoutItem { get; set; }
        private void UpdateActualBorderBrush(LayoutPanel panel) { BorderBrush = (System.Windows.Media.Brush)GetValue(FloatingActiveBorderBrushProperty) ?? BorderBrush; }
    }
}

namespace DevExpress.Mvvm.UI.Interactivity {
    /// <summary>Behaviour attached to an element of type T.</summary>
    public abstract class Behavior<T> : DependencyObject where T : DependencyObject {
        public T AssociatedObject { get; private set; }
        public void Attach(T element) { AssociatedObject = element; OnAttached(); }
        public void Detach() { OnDetaching(); AssociatedObject = null; }
        protected virtual void OnAttached() { }
        protected virtual void OnDetaching() { }
    }
}
