// Stand-in for MindFusion.Diagramming.Wpf: a diagram that keeps its nodes and links, with the members the project calls.
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;

namespace MindFusion.Diagramming.Wpf {
    /// <summary>
    /// Keeps nodes and links in two observable collections: the Factory creates each link and
    /// appends it to Links, and a node's incoming and outgoing links are gathered anew from Links
    /// on every read, through the Diagram each node is given whenever Nodes changes.
    /// </summary>
    public enum Shape { None, Triangle, Arrow }

    public static class ArrowHeads {
        public static readonly Shape? Triangle = Shape.Triangle;
        public static readonly Shape? Arrow = Shape.Arrow;
    }

    public abstract class DiagramItem : Control {
        public object Text { get; set; }
        public Brush Brush { get; set; }
    }

    public class DiagramNode : DiagramItem {
        public Rect Bounds { get; set; }
        public bool Expandable { get; set; }
        public TextAlignment TextAlignment { get; set; }
        public Brush TextBrush { get; set; }
        internal Diagram Diagram { get; set; }
        public ReadOnlyCollection<DiagramLink> IncomingLinks => new ReadOnlyCollection<DiagramLink>(Diagram?.Links.Where(l => l.Destination == this).ToList() ?? new System.Collections.Generic.List<DiagramLink>());
        public ReadOnlyCollection<DiagramLink> OutgoingLinks => new ReadOnlyCollection<DiagramLink>(Diagram?.Links.Where(l => l.Origin == this).ToList() ?? new System.Collections.Generic.List<DiagramLink>());
    }

    public class TemplatedNode : DiagramNode {
        public DataTemplate Template { get; set; }
    }

    public class DiagramLink : DiagramItem {
        public DiagramLink(Diagram diagram, DiagramNode origin, DiagramNode destination) { Diagram = diagram; Origin = origin; Destination = destination; }
        public Diagram Diagram { get; }
        public DiagramNode Origin { get; }
        public DiagramNode Destination { get; }
        public bool Dynamic { get; set; }
        public bool RetainForm { get; set; }
        public Shape? HeadShape { get; set; }
        public Shape? BaseShape { get; set; }
        public double HeadShapeSize { get; set; }
        public double StrokeThickness { get; set; }
        public DashStyle StrokeDashStyle { get; set; }
        public Brush HeadBrush { get; set; }
    }

    public class Factory {
        readonly Diagram diagram;
        internal Factory(Diagram diagram) { this.diagram = diagram; }

        public DiagramLink CreateDiagramLink(DiagramNode origin, DiagramNode destination) {
            var link = new DiagramLink(diagram, origin, destination);
            diagram.Links.Add(link);
            return link;
        }
    }

    public class Diagram : Control {
        public Diagram() {
            Factory = new Factory(this);
            Nodes.CollectionChanged += (s, e) => { foreach (var n in Nodes) n.Diagram = this; };
        }
        public Factory Factory { get; }
        public ObservableCollection<DiagramNode> Nodes { get; } = new ObservableCollection<DiagramNode>();
        public ObservableCollection<DiagramLink> Links { get; } = new ObservableCollection<DiagramLink>();
    }
}

namespace MindFusion.Licensing {
    public static class LicenseManager {
        public static void AddLicense(string key) { }
    }
}
