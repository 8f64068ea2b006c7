// Stand-in for the custom XML parts of Office documents (Microsoft.Office.Core.CustomXMLParts, CustomXMLPart,
// CustomXMLNode(s)): each part is an XML document held in memory, read and queried through System.Xml.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Xml;

namespace Microsoft.Office.Core
{
    public class CustomXMLParts : IEnumerable
    {
        private readonly List<CustomXMLPart> list = new List<CustomXMLPart>();

        public int Count => list.Count;
        [System.Runtime.CompilerServices.IndexerName("Item")]
        public CustomXMLPart this[object Index] => Index is string id ? list.FirstOrDefault(p => p.Id == id) : list[Convert.ToInt32(Index) - 1];
        public IEnumerator GetEnumerator() { return list.ToList().GetEnumerator(); }

        /// <summary>
        /// SchemaCollection is ignored, so the XML is never checked against a schema, while Office
        /// validates a new part against the schema collection it is given.
        /// </summary>
        public CustomXMLPart Add(string XML = "", object SchemaCollection = null)
        {
            var part = new CustomXMLPart(this, XML);
            list.Add(part);
            return part;
        }

        internal void Remove(CustomXMLPart p) { list.Remove(p); }
    }

    public class CustomXMLPart
    {
        private readonly CustomXMLParts parts;
        private readonly XmlDocument document = new XmlDocument();

        internal CustomXMLPart(CustomXMLParts parts, string xml)
        {
            this.parts = parts;
            if (!string.IsNullOrEmpty(xml)) document.LoadXml(xml);
        }

        public string Id { get; } = Guid.NewGuid().ToString("B").ToUpperInvariant();
        public string XML => document.OuterXml;
        public string NamespaceURI => document.DocumentElement?.NamespaceURI ?? "";
        public CustomXMLNode DocumentElement => CustomXMLNode.Of(document.DocumentElement);

        public bool LoadXML(string XML)
        {
            document.LoadXml(XML);
            return true;
        }

        public CustomXMLNode SelectSingleNode(string XPath) { return CustomXMLNode.Of(document.SelectSingleNode(XPath)); }
        public CustomXMLNodes SelectNodes(string XPath) { return new CustomXMLNodes(document.SelectNodes(XPath).Cast<XmlNode>()); }
        public void Delete() { parts.Remove(this); }
    }

    public enum MsoCustomXMLNodeType
    {
        msoCustomXMLNodeElement = 1, msoCustomXMLNodeAttribute = 2, msoCustomXMLNodeText = 3, msoCustomXMLNodeCData = 4,
        msoCustomXMLNodeProcessingInstruction = 7, msoCustomXMLNodeComment = 8, msoCustomXMLNodeDocument = 9
    }

    public class CustomXMLNode
    {
        private readonly XmlNode node;
        private CustomXMLNode(XmlNode n) { node = n; }
        internal static CustomXMLNode Of(XmlNode n) { return n == null ? null : new CustomXMLNode(n); }

        public string BaseName => node.LocalName;
        public string NamespaceURI => node.NamespaceURI;
        public MsoCustomXMLNodeType NodeType => (MsoCustomXMLNodeType)(int)node.NodeType;
        public string NodeValue { get { return node.Value; } set { node.Value = value; } }
        public string Text { get { return node.InnerText; } set { node.InnerText = value; } }
        public string XML => node.OuterXml;
        public CustomXMLNode ParentNode => Of(node is XmlAttribute a ? a.OwnerElement : node.ParentNode);
        public CustomXMLNode FirstChild => Of(node.FirstChild);
        public CustomXMLNodes ChildNodes => new CustomXMLNodes(node.ChildNodes.Cast<XmlNode>());
        public CustomXMLNodes Attributes => new CustomXMLNodes(node.Attributes?.Cast<XmlNode>() ?? Enumerable.Empty<XmlNode>());
        public bool HasChildNodes() { return node.HasChildNodes; }
        public CustomXMLNode SelectSingleNode(string XPath) { return Of(node.SelectSingleNode(XPath)); }
        public CustomXMLNodes SelectNodes(string XPath) { return new CustomXMLNodes(node.SelectNodes(XPath).Cast<XmlNode>()); }

        /// <summary>Adds a child element (or, with msoCustomXMLNodeAttribute, an attribute) holding NodeValue.</summary>
        public void AppendChildNode(string Name = "", string NamespaceURI = "", MsoCustomXMLNodeType NodeType = MsoCustomXMLNodeType.msoCustomXMLNodeElement, string NodeValue = "")
        {
            var doc = node.OwnerDocument ?? (XmlDocument)node;
            // Only attributes and text nodes get their own kind here. Any other NodeType, such as
            // a comment, CDATA section or processing instruction, is added as an element named
            // Name, where Office adds a node of that type.
            if (NodeType == MsoCustomXMLNodeType.msoCustomXMLNodeAttribute)
                ((XmlElement)node).SetAttribute(Name, NamespaceURI, NodeValue);
            else if (NodeType == MsoCustomXMLNodeType.msoCustomXMLNodeText)
                node.AppendChild(doc.CreateTextNode(NodeValue));
            else
                node.AppendChild(doc.CreateElement(Name, NamespaceURI)).InnerText = NodeValue;
        }

        public void Delete()
        {
            if (node is XmlAttribute a) a.OwnerElement.Attributes.Remove(a);
            else node.ParentNode.RemoveChild(node);
        }

        public override bool Equals(object obj) { return obj is CustomXMLNode other && other.node == node; }
        public override int GetHashCode() { return node.GetHashCode(); }
    }

    public class CustomXMLNodes : IEnumerable
    {
        private readonly List<CustomXMLNode> list;
        internal CustomXMLNodes(IEnumerable<XmlNode> nodes) { list = nodes.Select(CustomXMLNode.Of).ToList(); }

        public int Count => list.Count;
        [System.Runtime.CompilerServices.IndexerName("Item")]
        public CustomXMLNode this[int Index] => list[Index - 1];
        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
    }
}
