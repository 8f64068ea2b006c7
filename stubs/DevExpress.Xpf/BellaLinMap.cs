// Stand-in for DevExpress.Xpf.Map (DevExpress WPF 16.2), as BellaLin's map panel uses it: a map control with
// an image layer (OpenStreetMap tiles) and vector layers of shapes or pies, their colorizers and legends.
// Plain WPF elements; shapefiles are not read and no tiles are drawn.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Markup;
using System.Windows.Media;

[assembly: XmlnsDefinition("http://schemas.devexpress.com/winfx/2008/xaml/map", "DevExpress.Xpf.Map")]

namespace DevExpress.Xpf.Map {
    public delegate void MapItemSelectionChangedEventHandler(object sender, MapItemSelectionChangedEventArgs e);

    public class MapItemSelectionChangedEventArgs : EventArgs {
        public MapItemSelectionChangedEventArgs(IList<object> selection) { Selection = selection.ToList(); }
        public List<object> Selection { get; }
    }

    public class MapControl : Control {
        public ObservableCollection<LayerBase> Layers { get; } = new ObservableCollection<LayerBase>();
        public ObservableCollection<MapLegendBase> Legends { get; } = new ObservableCollection<MapLegendBase>();
        public bool UseSprings { get; set; }
        public event MapItemSelectionChangedEventHandler SelectionChanged;

        /// <summary>
        /// Does nothing in this stub; the library's ZoomToFit zooms and centres the map so the
        /// given items fit, with the padding factor leaving room around them.
        /// </summary>
        public void ZoomToFit(IEnumerable<MapItem> items, double paddingFactor) { }

        internal void RaiseSelectionChanged(IList<object> selection) { SelectionChanged?.Invoke(this, new MapItemSelectionChangedEventArgs(selection)); }
    }

    public abstract class LayerBase : FrameworkElement { }

    public class ImageLayer : LayerBase {
        public MapDataProviderBase DataProvider { get; set; }
    }

    public abstract class MapDataProviderBase : DependencyObject { }

    public delegate void MapWebRequestEventHandler(object sender, MapWebRequestEventArgs e);

    public class MapWebRequestEventArgs : EventArgs {
        public string Referer { get; set; }
        public string UserAgent { get; set; }
    }

    public class OpenStreetMapDataProvider : MapDataProviderBase {
        /// <summary>
        /// Never raised in this stub, so handlers that set Referer or UserAgent have no effect; the
        /// library raises it for each tile request it sends.
        /// </summary>
        public event MapWebRequestEventHandler WebRequest;
    }

    /// <summary>A layer of shapes or pies; selecting items tells the map control holding it.</summary>
    public class VectorLayer : LayerBase {
        private IList selectedItems;
        public MapDataAdapterBase Data { get; set; }
        public MapColorizer Colorizer { get; set; }
        public DataTemplate ToolTipContentTemplate { get; set; }
        public IList SelectedItems {
            get => selectedItems;
            set {
                selectedItems = value;
                (Parent as MapControl)?.RaiseSelectionChanged((value ?? new object[0]).Cast<object>().ToList());
            }
        }
    }

    public abstract class MapDataAdapterBase : DependencyObject {
        public virtual IEnumerable<MapItem> DisplayItems => Enumerable.Empty<MapItem>();
    }

    public class MapItemStorage : MapDataAdapterBase {
        public ObservableCollection<MapItem> Items { get; } = new ObservableCollection<MapItem>();
        public override IEnumerable<MapItem> DisplayItems => Items;
    }

    public class ShapefileDataAdapter : MapDataAdapterBase {
        public Uri FileUri { get; set; }
    }

    public class MapItemAttribute {
        public string Name { get; set; }
        public Type Type { get; set; }
        public object Value { get; set; }
    }

    public class MapItemAttributeCollection : Collection<MapItemAttribute> {
        public MapItemAttribute this[string name] => this.FirstOrDefault(a => a.Name == name);
    }

    public abstract class MapItem : DependencyObject {
        public MapItemAttributeCollection Attributes { get; } = new MapItemAttributeCollection();
        public object Tag { get; set; }
        public string ToolTipPattern { get; set; }
    }

    public abstract class MapShapeBase : MapItem { }

    public struct GeoPoint {
        public GeoPoint(double latitude, double longitude) { Latitude = latitude; Longitude = longitude; }
        public double Latitude { get; }
        public double Longitude { get; }
        public GeoPoint Offset(double longitude, double latitude) { return new GeoPoint(Latitude + latitude, Longitude + longitude); }
    }

    public class PieSegment {
        public double Value { get; set; }
        public object SegmentId { get; set; }
        public MapItemAttributeCollection Attributes { get; } = new MapItemAttributeCollection();
    }

    /// <summary>A pie at a place, one segment a value; TotalValue sums them.</summary>
    public class MapPie : MapShapeBase {
        public object ItemId { get; set; }
        public GeoPoint Location { get; set; }
        public double Size { get; set; }
        public ObservableCollection<PieSegment> Segments { get; } = new ObservableCollection<PieSegment>();
        public double TotalValue => Segments.Where(s => !double.IsNaN(s.Value)).Sum(s => s.Value);
        public Color Fill { get; protected set; }
        /// <summary>
        /// Takes the colorizer's first colour whatever the pie's segments or key hold; the
        /// library's colorizers choose a colour for each item from its key or value.
        /// </summary>
        protected virtual void ColorizeCore(MapColorizer colorizer) { if (colorizer.Colors.Count > 0) Fill = colorizer.Colors[0]; }
    }

    public abstract class MapColorizer : DependencyObject {
        public List<Color> Colors { get; } = new List<Color>();
    }

    public interface IColorizerItemKeyProvider { }
    public class IdItemKeyProvider : IColorizerItemKeyProvider { }

    public class KeyColorColorizer : MapColorizer {
        public IColorizerItemKeyProvider ItemKeyProvider { get; set; }
    }

    public interface IColorizerValueProvider { }
    public class ShapeAttributeValueProvider : IColorizerValueProvider {
        public string AttributeName { get; set; }
    }

    /// <summary>Colours a value by the range it falls in, RangeStops giving the ranges' bounds.</summary>
    public class ChoroplethColorizer : MapColorizer {
        public IColorizerValueProvider ValueProvider { get; set; }
        public List<double> RangeStops { get; } = new List<double>();
    }

    public abstract class MapLegendBase : FrameworkElement {
        public LayerBase Layer { get; set; }
        public string Header { get; set; }
    }

    public class ColorListLegend : MapLegendBase {
        public string RangeStopsFormat { get; set; }
    }
}
