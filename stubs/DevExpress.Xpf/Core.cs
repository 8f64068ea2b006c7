// Stand-in for DevExpress.Xpf.Core (with Core.Serialization), DevExpress.Utils.Serializing and DevExpress.Data (DevExpress WPF 16.2): window, theme registry, wait indicator and serialization hooks.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;

namespace DevExpress.Xpf.Core {
    public class DXWindow : Window { }

    public class HeaderItemControl : ContentControl { }

    public interface IDropTarget { }

    public class WaitIndicator : ContentControl {
        /// <summary>
        /// Visibility follows the value at once, both ways; DevExpress shows the indicator only
        /// after a short delay.
        /// </summary>
        public static readonly DependencyProperty DeferedVisibilityProperty = DependencyProperty.Register("DeferedVisibility", typeof(bool), typeof(WaitIndicator), new PropertyMetadata(false, (d, e) => ((UIElement)d).Visibility = (bool)e.NewValue ? Visibility.Visible : Visibility.Collapsed));
        public WaitIndicator() { Visibility = Visibility.Collapsed; }
        public bool DeferedVisibility { get => (bool)GetValue(DeferedVisibilityProperty); set => SetValue(DeferedVisibilityProperty, value); }
    }

    /// <summary>A named theme kept in the registry; the stand-in draws nothing with it.</summary>
    public class Theme {
        static readonly Dictionary<string, Theme> registered = new Dictionary<string, Theme>();
        public Theme(string name) { Name = name; }
        public string Name { get; }
        public string AssemblyName { get; set; }
        public static void RegisterTheme(Theme theme) { registered[theme.Name] = theme; }
        public static Theme FindTheme(string name) => name != null && registered.TryGetValue(name, out var t) ? t : null;
    }

    public static class ApplicationThemeHelper {
        public static string ApplicationThemeName { get; set; }
        public static void UpdateApplicationThemeName() { }
    }

    public static class ThemeManager {
        public static readonly DependencyProperty ThemeNameProperty = DependencyProperty.RegisterAttached("ThemeName", typeof(string), typeof(ThemeManager));
        public static void SetThemeName(DependencyObject element, string value) => element.SetValue(ThemeNameProperty, value);
        public static string GetThemeName(DependencyObject element) => (string)element.GetValue(ThemeNameProperty);
    }
}

namespace DevExpress.Utils.Serializing {
    [AttributeUsage(AttributeTargets.Property)]
    public class XtraSerializablePropertyAttribute : Attribute { }
}

namespace DevExpress.Xpf.Core.Serialization {
    public static class DXSerializer {
        /// <summary>
        /// Registered but raised by nothing in this stub; DevExpress raises it while serializing a
        /// layout so a handler can set Allow to false and skip a property.
        /// </summary>
        public static readonly RoutedEvent AllowPropertyEvent = EventManager.RegisterRoutedEvent("AllowProperty", RoutingStrategy.Direct, typeof(AllowPropertyEventHandler), typeof(DXSerializer));
    }

    public class AllowPropertyEventArgs : RoutedEventArgs {
        public AllowPropertyEventArgs(PropertyDescriptor property) { Property = property; }
        public PropertyDescriptor Property { get; }
        public bool Allow { get; set; } = true;
    }

    public delegate void AllowPropertyEventHandler(object sender, AllowPropertyEventArgs e);
}

namespace DevExpress.Data {
    public enum ColumnSortOrder { None, Ascending, Descending }
}
