// Stand-in for DevExpress.Xpf.Charts, its range-control client and DevExpress.Xpf.Editors.RangeControl
// (DevExpress WPF 16.2), as BellaLin's chart, map, tree-map and date-range panels use them: a chart control
// holding a diagram with its series of points, axes, palettes and markers. Plain WPF elements.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Markup;
using System.Windows.Media;

[assembly: XmlnsDefinition("http://schemas.devexpress.com/winfx/2008/xaml/charts", "DevExpress.Xpf.Charts")]
[assembly: XmlnsDefinition("http://schemas.devexpress.com/winfx/2008/xaml/charts/rangecontrolclient", "DevExpress.Xpf.Charts.RangeControlClient")]
[assembly: XmlnsDefinition("http://schemas.devexpress.com/winfx/2008/xaml/editors/rangecontrol", "DevExpress.Xpf.Editors.RangeControl")]

namespace DevExpress.Xpf.Charts {
    public class ChartControl : Control {
        public static readonly DependencyProperty DiagramProperty = DependencyProperty.Register("Diagram", typeof(Diagram), typeof(ChartControl));
        public Diagram Diagram { get => (Diagram)GetValue(DiagramProperty); set => SetValue(DiagramProperty, value); }
        public Palette Palette { get; set; }
        public Legend Legend { get; set; }

        /// <summary>The point whose element is under the given position of the chart, if any.</summary>
        public ChartHitInfo CalcHitInfo(Point point) {
            // The hit is the WPF element under the position, and a point is found only when that
            // element's DataContext is a SeriesPoint; nothing in this stub draws points, so
            // SeriesPoint stays null, unlike DevExpress, which finds the point the chart drew
            // there.
            var element = InputHitTest(point) as FrameworkElement;
            return new ChartHitInfo { SeriesPoint = element?.DataContext as SeriesPoint };
        }
    }

    public class ChartHitInfo {
        public SeriesPoint SeriesPoint { get; set; }
    }

    public class Legend : FrameworkElement { }

    public abstract class Diagram : FrameworkElement {
        public ObservableCollection<Series> Series { get; } = new ObservableCollection<Series>();
    }

    public class SimpleDiagram2D : Diagram { }

    public class XYDiagram2D : Diagram {
        public AxisX2D AxisX { get; set; }
        public AxisY2D AxisY { get; set; }
        public AxisX2D ActualAxisX => AxisX ?? (AxisX = new AxisX2D());
        public AxisY2D ActualAxisY => AxisY ?? (AxisY = new AxisY2D());
    }

    public abstract class Axis2D : FrameworkElement {
        public AxisLabel Label { get; set; }
        public AxisTitle Title { get; set; }
    }
    public class AxisX2D : Axis2D { }
    public class AxisY2D : Axis2D { }

    public class AxisLabel : FrameworkElement {
        public string TextPattern { get; set; }
    }

    public class AxisTitle : ContentControl { }

    public enum ScaleType { Auto, Qualitative, Numerical, DateTime }

    [ContentProperty("Points")]
    public abstract class Series : FrameworkElement {
        public SeriesPointCollection Points { get; } = new SeriesPointCollection();
        public string DisplayName { get; set; }
        public bool LabelsVisibility { get; set; }
        public bool ShowInLegend { get; set; } = true;
        public string ArgumentDataMember { get; set; }
        public string ValueDataMember { get; set; }
        public ScaleType ArgumentScaleType { get; set; }
    }

    public class SeriesPointCollection : ObservableCollection<SeriesPoint> {
        public void AddRange(IEnumerable<SeriesPoint> points) { foreach (var p in points) Add(p); }
    }

    /// <summary>A value over an argument; the argument reads as a number or a date when its text is one.</summary>
    public class SeriesPoint : DependencyObject {
        public object Argument { get; set; }
        public double Value { get; set; }
        public object Tag { get; set; }
        public string ActualArgument => string.Format(System.Globalization.CultureInfo.InvariantCulture, "{0}", Argument);
        public double NumericalArgument => double.TryParse(ActualArgument, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, out var d) ? d : double.NaN;
        public DateTime DateTimeArgument => Argument is DateTime date ? date : DateTime.TryParse(ActualArgument, System.Globalization.CultureInfo.InvariantCulture, System.Globalization.DateTimeStyles.None, out var t) ? t : DateTime.MinValue;
    }

    public class AreaSeries2D : Series { }
    public class AreaStackedSeries2D : Series { }
    public class AreaFullStackedSeries2D : Series { }
    public class AreaStepSeries2D : Series { }
    public class BarSideBySideSeries2D : Series { }
    public class BarStackedSeries2D : Series { }
    public class BarFullStackedSeries2D : Series { }
    public class SplineAreaSeries2D : Series { }
    public class SplineAreaStackedSeries2D : Series { }
    public class SplineAreaFullStackedSeries2D : Series { }
    public class SplineSeries2D : Series { }
    public class LineSeries2D : Series { }
    public class LineStepSeries2D : Series { }
    public class PointSeries2D : Series { }
    public class PieSeries2D : Series { }
    public class NestedDonutSeries2D : Series { }
    public class BubbleSeries2D : Series { }
    public class FunnelSeries2D : Series { }
    public class StockSeries2D : Series { }
    public class CandleStickSeries2D : Series { }

    public abstract class Marker2DModel : DependencyObject {
        public class Kind {
            public Type Type { get; set; }
        }
        /// <summary>The marker models there are, one a kind.</summary>
        public static IEnumerable<Kind> GetPredefinedKinds() {
            // Reflection gives the non-abstract Marker2DModel subclasses of the stub's own
            // assembly, two of which are defined in this file, whereas DevExpress predefines many
            // more kinds, such as square, diamond and star.
            return typeof(Marker2DModel).Assembly.GetTypes().Where(t => t.IsSubclassOf(typeof(Marker2DModel)) && !t.IsAbstract).Select(t => new Kind { Type = t }).ToList();
        }
    }
    public class RingMarker2DModel : Marker2DModel { }
    public class CircleMarker2DModel : Marker2DModel { }

    /// <summary>A list of colours for the series, one after another.</summary>
    public abstract class Palette : DependencyObject, IEnumerable<Color> {
        protected abstract IList<Color> PaletteColors { get; }
        public int Count => PaletteColors.Count;
        public Color this[int index] => PaletteColors[index];
        public IEnumerator<Color> GetEnumerator() { return PaletteColors.GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return GetEnumerator(); }
    }

    public class CustomPalette : Palette {
        public List<Color> Colors { get; } = new List<Color>();
        protected override IList<Color> PaletteColors => Colors;
    }

    public abstract class PredefinedPalette : Palette {
        public abstract string PaletteName { get; }
        protected static Color C(string hex) { return (Color)ColorConverter.ConvertFromString(hex); }
    }

    public class OfficePalette : PredefinedPalette {
        public override string PaletteName => "Office";
        protected override IList<Color> PaletteColors => new[] { C("#4F81BD"), C("#C0504D"), C("#9BBB59"), C("#8064A2"), C("#4BACC6"), C("#F79646") };
    }
    public class ApexPalette : PredefinedPalette {
        public override string PaletteName => "Apex";
        protected override IList<Color> PaletteColors => new[] { C("#CEB966"), C("#9CB084"), C("#6BB1C9"), C("#6585CF"), C("#7E6BC9"), C("#A379BB") };
    }
    public class AspectPalette : PredefinedPalette {
        public override string PaletteName => "Aspect";
        protected override IList<Color> PaletteColors => new[] { C("#F07F09"), C("#9F2936"), C("#1B587C"), C("#4E8542"), C("#604878"), C("#C19859") };
    }
    public class CivicPalette : PredefinedPalette {
        public override string PaletteName => "Civic";
        protected override IList<Color> PaletteColors => new[] { C("#D16349"), C("#CCB400"), C("#8CADAE"), C("#8C7B70"), C("#8FB08C"), C("#D19049") };
    }
    public class FlowPalette : PredefinedPalette {
        public override string PaletteName => "Flow";
        protected override IList<Color> PaletteColors => new[] { C("#0F6FC6"), C("#009DD9"), C("#0BD0D9"), C("#10CF9B"), C("#7CCA62"), C("#A5C249") };
    }
    public class GrayscalePalette : PredefinedPalette {
        public override string PaletteName => "Grayscale";
        protected override IList<Color> PaletteColors => new[] { C("#DDDDDD"), C("#B2B2B2"), C("#969696"), C("#808080"), C("#5F5F5F"), C("#4D4D4D") };
    }
    public class MetroPalette : PredefinedPalette {
        public override string PaletteName => "Metro";
        protected override IList<Color> PaletteColors => new[] { C("#7FD13B"), C("#EA157A"), C("#FEB80A"), C("#00ADDC"), C("#738AC8"), C("#1AB39F") };
    }
    public class SolsticePalette : PredefinedPalette {
        public override string PaletteName => "Solstice";
        protected override IList<Color> PaletteColors => new[] { C("#3891A7"), C("#FEB80A"), C("#C32D2E"), C("#84AA33"), C("#964305"), C("#475A8D") };
    }
    public class UrbanPalette : PredefinedPalette {
        public override string PaletteName => "Urban";
        protected override IList<Color> PaletteColors => new[] { C("#53548A"), C("#438086"), C("#A04DA3"), C("#C4652D"), C("#8B5D3D"), C("#5C92B5") };
    }
}

namespace DevExpress.Xpf.Charts.RangeControlClient {
    public abstract class RangeControlClientView : DependencyObject { }
    public class RangeControlClientAreaView : RangeControlClientView { }
    public class RangeControlClientLineView : RangeControlClientView { }
    public class RangeControlClientBarView : RangeControlClientView { }

    /// <summary>The chart under a range control: series over the dates of ItemsSource.</summary>
    public class DateTimeChartRangeControlClient : Control {
        /// <summary>
        /// ItemsSource, SeriesDataMember and View are only stored; no series is built from the
        /// items and nothing is drawn, whereas DevExpress's client plots the items by date in the
        /// chosen view.
        /// </summary>
        public static readonly DependencyProperty ItemsSourceProperty = DependencyProperty.Register("ItemsSource", typeof(IEnumerable), typeof(DateTimeChartRangeControlClient));
        public IEnumerable ItemsSource { get => (IEnumerable)GetValue(ItemsSourceProperty); set => SetValue(ItemsSourceProperty, value); }
        public string SeriesDataMember { get; set; }
        public ObservableCollection<Series> Series { get; } = new ObservableCollection<Series>();
        public RangeControlClientView View { get; set; }
    }
}

namespace DevExpress.Xpf.Editors.RangeControl {
    /// <summary>A range chosen over its client's values, from SelectionRangeStart to SelectionRangeEnd.</summary>
    public class RangeControl : Control {
        /// <summary>
        /// Nothing here draws the range or lets a user drag it, so the selection changes only when
        /// code or a binding sets it, unlike DevExpress's RangeControl, whose thumbs move it.
        /// </summary>
        public static readonly DependencyProperty SelectionRangeStartProperty = DependencyProperty.Register("SelectionRangeStart", typeof(object), typeof(RangeControl), new FrameworkPropertyMetadata(null, FrameworkPropertyMetadataOptions.BindsTwoWayByDefault));
        public static readonly DependencyProperty SelectionRangeEndProperty = DependencyProperty.Register("SelectionRangeEnd", typeof(object), typeof(RangeControl), new FrameworkPropertyMetadata(null, FrameworkPropertyMetadataOptions.BindsTwoWayByDefault));
        public object SelectionRangeStart { get => GetValue(SelectionRangeStartProperty); set => SetValue(SelectionRangeStartProperty, value); }
        public object SelectionRangeEnd { get => GetValue(SelectionRangeEndProperty); set => SetValue(SelectionRangeEndProperty, value); }
        public object Client { get; set; }
    }
}
