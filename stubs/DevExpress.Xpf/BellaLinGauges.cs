// Stand-in for DevExpress.Xpf.Gauges (DevExpress WPF 16.2), as BellaLin's gauge panel uses it: a circular
// gauge holding arc scales, their ranges and needles, and the style models it can take. Plain WPF elements.
using System.Collections.ObjectModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Markup;
using System.Windows.Media;

namespace DevExpress.Xpf.Gauges {
    [ContentProperty("Scales")]
    public class CircularGaugeControl : Control {
        public ObservableCollection<ArcScale> Scales { get; } = new ObservableCollection<ArcScale>();
        public CircularGaugeModel Model { get; set; }
        public bool AllowDuplicatedKeys { get; set; }
        public bool UseRenderTransform { get; set; }
    }

    [ContentProperty("Needles")]
    public class ArcScale : FrameworkElement {
        public double StartAngle { get; set; }
        public double EndAngle { get; set; }
        public double Radius { get; set; }
        public ObservableCollection<DefaultArcScaleRangePresentation> Ranges { get; } = new ObservableCollection<DefaultArcScaleRangePresentation>();
        public ObservableCollection<ArcScaleNeedle> Needles { get; } = new ObservableCollection<ArcScaleNeedle>();
    }

    /// <summary>A coloured stretch of a scale, from StartValue to EndValue.</summary>
    public class DefaultArcScaleRangePresentation : FrameworkElement {
        public static readonly DependencyProperty FillProperty = DependencyProperty.Register("Fill", typeof(Brush), typeof(DefaultArcScaleRangePresentation));
        public Brush Fill { get => (Brush)GetValue(FillProperty); set => SetValue(FillProperty, value); }
        public double StartValue { get; set; }
        public double EndValue { get; set; }
    }

    public class ArcScaleNeedle : Control {
        public static readonly DependencyProperty ValueProperty = DependencyProperty.Register("Value", typeof(double), typeof(ArcScaleNeedle));
        public static readonly DependencyProperty RadiusXProperty = DependencyProperty.Register("RadiusX", typeof(double), typeof(ArcScaleNeedle));
        public static readonly DependencyProperty RadiusYProperty = DependencyProperty.Register("RadiusY", typeof(double), typeof(ArcScaleNeedle));
        public double Value { get => (double)GetValue(ValueProperty); set => SetValue(ValueProperty, value); }
        public double RadiusX { get => (double)GetValue(RadiusXProperty); set => SetValue(RadiusXProperty, value); }
        public double RadiusY { get => (double)GetValue(RadiusYProperty); set => SetValue(RadiusYProperty, value); }
    }

    /// <summary>
    /// These models hold nothing and draw nothing here; in the library, the model a gauge is given
    /// sets how the whole gauge looks.
    /// </summary>
    public abstract class CircularGaugeModel : DependencyObject { }
    public class CircularDefaultModel : CircularGaugeModel { }
    public class CircularCleanWhiteModel : CircularGaugeModel { }
    public class CircularCosmicModel : CircularGaugeModel { }
    public class CircularSmartModel : CircularGaugeModel { }
    public class CircularRedClockModel : CircularGaugeModel { }
    public class CircularProgressiveModel : CircularGaugeModel { }
    public class CircularEcoModel : CircularGaugeModel { }
    public class CircularFutureModel : CircularGaugeModel { }
    public class CircularClassicModel : CircularGaugeModel { }
    public class CircularIStyleModel : CircularGaugeModel { }
    public class CircularMagicLightModel : CircularGaugeModel { }
    public class CircularYellowSubmarineModel : CircularGaugeModel { }
    public class CircularFlatLightModel : CircularGaugeModel { }
    public class CircularFlatDarkModel : CircularGaugeModel { }
}
