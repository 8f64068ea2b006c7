// Stand-in for DevExpress.Xpf.Printing's composite and templated links (DevExpress WPF 16.2), as BellaLin's
// sheet export uses them: one document made of the links of each panel, with a page break after each.
// No print engine: the links are only held together.
using System.Collections.Generic;
using System.Linq;

namespace DevExpress.Xpf.Printing {
    /// <summary>A document made from another link's.</summary>
    public class TemplatedLink : LinkBase {
        public TemplatedLink() { }
        public TemplatedLink(LinkBase link) { Link = link; }
        public LinkBase Link { get; }
    }

    public class PageBreakInfo {
        public PageBreakInfo(LinkBase link) { Link = link; }
        public LinkBase Link { get; }
        public bool PageBreakAfter { get; set; }
    }

    public class CompositeLink : LinkBase {
        public CompositeLink(IEnumerable<LinkBase> links) { Links = links.ToList(); }
        public List<LinkBase> Links { get; }
        public List<PageBreakInfo> PageBreaks { get; } = new List<PageBreakInfo>();
    }
}
