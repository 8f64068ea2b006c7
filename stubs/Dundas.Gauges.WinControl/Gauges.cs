// Stand-in for Dundas.Gauges.WinControl (Dundas Gauge for Windows Forms, not served): GaugeContainer is a plain
// UserControl that holds the gauge object model (gauges, pointers, scales, ranges, frames, indicators) as the
// project's BingoGauge sets it. It draws no dial: it shows the numeric indicator's value as text.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using System.Windows.Forms;

namespace Dundas.Gauges.WinControl
{
    public enum GaugeHatchStyle { None, BackwardDiagonal, Cross, DarkDownwardDiagonal, DarkHorizontal, DarkUpwardDiagonal, DarkVertical, DiagonalCross, ForwardDiagonal, Horizontal, LargeGrid, Percent05, Percent10, Percent25, Percent50, Vertical }
    public enum GradientType { None, LeftRight, TopBottom, Center, DiagonalLeft, DiagonalRight, HorizontalCenter, VerticalCenter }
    public enum RangeGradientType { None, LeftRight, TopBottom, Center, DiagonalLeft, DiagonalRight, HorizontalCenter, VerticalCenter, StartToEnd, InsideOutside, OutsideInside }
    public enum Placement { Inside, Cross, Outside }
    public enum GaugeDashStyle { NotSet, Dash, DashDot, DashDotDot, Dot, Solid }
    public enum NumericIndicatorStyle { Mechanical, Digital7Segment, Digital14Segment }
    public enum NeedleStyle { Style1, Style2, Style3, Style4, Style5, Style6, Style7, Style8, Style9, Style10, Style11, Style12, Style13, Style14, Style15, Style16, Style17, Style18 }
    public enum MarkerStyle { None, Triangle, Rectangle, Circle, Diamond, Trapezoid, Star, Wedge, Pentagon }
    public enum LinearPointerType { Marker, Bar, Thermometer }
    public enum CircularPointerType { Needle, Marker, Bar }
    public enum GlassEffect { None, Simple }
    public enum BackFrameStyle { None, Simple, Edged }
    public enum BackFrameShape { Circular, Rectangular, RoundedRectangular, AutoShape }
    public enum GaugeImageFormat { Bmp, Jpeg, Png, Gif, Emf }

    /// <summary>A position in percent of the container; a class so that X and Y can be set in place.</summary>
    public class GaugeLocation { public float X { get; set; } public float Y { get; set; } }
    public class GaugeSize { public float Width { get; set; } public float Height { get; set; } }

    public class NamedElement
    {
        public string Name { get; set; }
        public bool Visible { get; set; } = true;
    }

    public class BackFrame
    {
        public Color BackColor { get; set; }
        public Color BackGradientEndColor { get; set; }
        public GradientType BackGradientType { get; set; }
        public GaugeHatchStyle BackHatchStyle { get; set; }
        public GlassEffect GlassEffect { get; set; }
        public float FrameWidth { get; set; }
        public BackFrameShape Shape { get; set; }
        public BackFrameStyle Style { get; set; }
        public Color BorderColor { get; set; }
        public GaugeDashStyle BorderStyle { get; set; }
        public int BorderWidth { get; set; }
    }

    public class PointerBase : NamedElement
    {
        public double Value { get; set; }
        public Color BorderColor { get; set; }
        public GaugeDashStyle BorderStyle { get; set; }
        public int BorderWidth { get; set; }
        public Color FillColor { get; set; }
        public Color FillGradientEndColor { get; set; }
        public GradientType FillGradientType { get; set; }
        public GaugeHatchStyle FillHatchStyle { get; set; }
        public MarkerStyle MarkerStyle { get; set; }
        public float Width { get; set; }
        public float DistanceFromScale { get; set; }
    }

    public class CircularPointer : PointerBase
    {
        public CircularPointerType Type { get; set; }
        public NeedleStyle NeedleStyle { get; set; }
        public bool CapVisible { get; set; } = true;
        public float CapWidth { get; set; }
        public Color CapFillColor { get; set; }
        public Color CapFillGradientEndColor { get; set; }
        public GradientType CapFillGradientType { get; set; }
        public GaugeHatchStyle CapFillHatchStyle { get; set; }
    }

    public class LinearPointer : PointerBase
    {
        public LinearPointerType Type { get; set; }
        public Color ThermometerBackColor { get; set; }
        public Color ThermometerBackGradientEndColor { get; set; }
        public float ThermometerBulbSize { get; set; }
    }

    public class TickMark
    {
        public Color FillColor { get; set; }
        public MarkerStyle Shape { get; set; }
        public float Width { get; set; }
    }

    public class ScaleLabelStyle { public Color TextColor { get; set; } }

    public class ScaleBase : NamedElement
    {
        public double Minimum { get; set; }
        public double Maximum { get; set; } = 100;
        public double Multiplier { get; set; } = 1;
        public float Width { get; set; }
        public Color BorderColor { get; set; }
        public int BorderWidth { get; set; }
        public Color FillColor { get; set; }
        public Color FillGradientEndColor { get; set; }
        public GradientType FillGradientType { get; set; }
        public GaugeHatchStyle FillHatchStyle { get; set; }
        public ScaleLabelStyle LabelStyle { get; } = new ScaleLabelStyle();
        public TickMark MajorTickMark { get; } = new TickMark();
        public TickMark MinorTickMark { get; } = new TickMark();
    }

    public class CircularScale : ScaleBase
    {
        public float Radius { get; set; }
        public float StartAngle { get; set; }
        public float SweepAngle { get; set; }
    }

    public class LinearScale : ScaleBase { }

    public class RangeBase : NamedElement
    {
        public double StartValue { get; set; }
        public double EndValue { get; set; }
        public float StartWidth { get; set; }
        public float EndWidth { get; set; }
        public float DistanceFromScale { get; set; }
        public Placement Placement { get; set; }
        public Color BorderColor { get; set; }
        public GaugeDashStyle BorderStyle { get; set; }
        public Color FillColor { get; set; }
        public Color FillGradientEndColor { get; set; }
        public RangeGradientType FillGradientType { get; set; }
        public GaugeHatchStyle FillHatchStyle { get; set; }
    }
    public class CircularRange : RangeBase { }
    public class LinearRange : RangeBase { }

    public class GaugeBase : NamedElement
    {
        public BackFrame BackFrame { get; } = new BackFrame();
        public GaugeLocation Location { get; } = new GaugeLocation();
        public GaugeSize Size { get; } = new GaugeSize();
    }

    public class CircularGauge : GaugeBase
    {
        public GaugeLocation PivotPoint { get; } = new GaugeLocation();
        public List<CircularPointer> Pointers { get; } = new List<CircularPointer>();
        public List<CircularScale> Scales { get; } = new List<CircularScale>();
        public List<CircularRange> Ranges { get; } = new List<CircularRange>();
    }

    public class LinearGauge : GaugeBase
    {
        public List<LinearPointer> Pointers { get; } = new List<LinearPointer>();
        public List<LinearScale> Scales { get; } = new List<LinearScale>();
        public List<LinearRange> Ranges { get; } = new List<LinearRange>();
    }

    public class NumericIndicator : NamedElement
    {
        public double Value { get; set; }
        public Color BackColor { get; set; }
        public Color BackGradientEndColor { get; set; }
        public GradientType BackGradientType { get; set; }
        public GaugeHatchStyle BackHatchStyle { get; set; }
        public Color BorderColor { get; set; }
        public Color DecimalColor { get; set; }
        public Color DigitColor { get; set; }
        public Color LedDimColor { get; set; }
        public int Decimals { get; set; }
        public int Digits { get; set; } = 6;
        public bool ShowDecimalPoint { get; set; }
        public NumericIndicatorStyle Style { get; set; }
        public string Parent { get; set; }
        public float ShadowOffset { get; set; }
        public GaugeLocation Location { get; } = new GaugeLocation();
        public GaugeSize Size { get; } = new GaugeSize();
    }

    public class InputValue : NamedElement { public double Value { get; set; } }

    public class GaugeContainer : UserControl, ISupportInitialize
    {
        public BackFrame BackFrame { get; } = new BackFrame();
        public bool AutoLayout { get; set; }
        public List<CircularGauge> CircularGauges { get; } = new List<CircularGauge>();
        public List<LinearGauge> LinearGauges { get; } = new List<LinearGauge>();
        public List<NumericIndicator> NumericIndicators { get; } = new List<NumericIndicator>();
        public List<InputValue> Values { get; } = new List<InputValue>();
        public void BeginInit() { }
        public void EndInit() { Invalidate(); }

        /// <summary>Writes what the control shows to the stream in the given format.</summary>
        public void SaveAsImage(Stream stream, GaugeImageFormat format)
        {
            using (var bmp = new Bitmap(Math.Max(1, Width), Math.Max(1, Height)))
            {
                DrawToBitmap(bmp, new Rectangle(0, 0, bmp.Width, bmp.Height));
                // Emf, like every format other than Jpeg, Png and Gif, is written as a Bmp bitmap
                // in this stub, while the library writes a metafile for Emf.
                ImageFormat f = format == GaugeImageFormat.Jpeg ? ImageFormat.Jpeg : format == GaugeImageFormat.Png ? ImageFormat.Png
                    : format == GaugeImageFormat.Gif ? ImageFormat.Gif : ImageFormat.Bmp;
                bmp.Save(stream, f);
            }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            foreach (var n in NumericIndicators)
                if (n.Visible) TextRenderer.DrawText(e.Graphics, n.Value.ToString("N" + n.Decimals), Font, ClientRectangle, ForeColor);
        }
    }
}
