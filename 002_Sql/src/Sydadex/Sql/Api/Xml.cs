using System;
using System.Collections.Generic;
using System.Linq;
using System.Text.RegularExpressions;
using System.Xml.Linq;

namespace Sydadex.Sql {
    /// <summary>
    /// XML pages: attributes named by text or by an enumeration value (its Description), and
    /// elements found with CSS selectors (tag, #id, .class, [attribute], [attribute=value], and
    /// descendants separated by spaces).
    /// </summary>
    public static partial class ExtensionesDeXml {
        private static XName NameOf(object name) {
            return name is Enum ? ((Enum)name).DescriptionAttribute() : name.ToString();
        }

        public static XElement AddAttribute(this XElement element, object name, object value) {
            element.SetAttributeValue(NameOf(name), value == null ? null : value.ToString());
            return element;
        }

        /// <summary>The attribute's value, or null when the element hasn't it.</summary>
        public static string GetAttribute(this XElement element, object name) {
            XAttribute attribute = element.Attribute(NameOf(name));
            return attribute == null ? null : attribute.Value;
        }

        public static string GetAttributeValue(this XElement element, object name) {
            return element.GetAttribute(name);
        }

        public static T AttributeValue<T>(this XElement element, object name) {
            string value = element.GetAttribute(name);
            return value == null ? default(T) : (T)typeof(T).CreateFrom(value);
        }

        public static bool HasAttribute(this XElement element, object name) {
            return element.Attribute(NameOf(name)) != null;
        }

        public static void RemoveAttributeIfExists(this XElement element, object name) {
            element.SetAttributeValue(NameOf(name), null);
        }

        /// <summary>Adds the CSS class to the element's classes, once.</summary>
        public static XElement AddClass(this XElement element, string cssClass) {
            List<string> classes = (element.GetAttribute("class") ?? string.Empty).Split(new[] { ' ' }, StringSplitOptions.RemoveEmptyEntries).ToList();
            if (!classes.Contains(cssClass)) {
                classes.Add(cssClass);
            }
            element.SetAttributeValue("class", string.Join(" ", classes));
            return element;
        }

        public static XElement AddText(this XElement element, string text) {
            element.Add(new XText(text ?? string.Empty));
            return element;
        }

        public static IEnumerable<XElement> MeAndDescendants(this XElement element) {
            return element.DescendantsAndSelf();
        }

        /// <summary>Makes the element be written with a closing tag even when it has no content (&lt;script&gt;&lt;/script&gt;).</summary>
        public static void NotEmptyTag(this XElement element) {
            if (element.IsEmpty) {
                element.Value = string.Empty;
            }
        }

        /// <summary>Adds the element and gives it back.</summary>
        public static XElement AddElement(this XContainer container, XElement element) {
            container.Add(element);
            return element;
        }

        /// <summary>The elements below that the CSS selector (one or several separated by commas) matches, in document order.</summary>
        public static IEnumerable<XElement> SelectWithCss(this XContainer container, string selector) {
            IEnumerable<XElement> all = container.Descendants().ToList();
            return all.Where(e => selector.Split(',').Any(s => Matches(e, s.Trim().Split(new[] { ' ' }, StringSplitOptions.RemoveEmptyEntries), container))).ToList();
        }

        /// <summary>The nearest element above that the (simple) CSS selector matches, or null.</summary>
        public static XElement FindCssElementMovingUp(this XElement element, string selector) {
            return element.Ancestors().FirstOrDefault(a => MatchesSimple(a, selector.Trim()));
        }

        /// <summary>True when the element matches the last part and its ancestors (below the root) match the parts before, in order.</summary>
        private static bool Matches(XElement element, string[] parts, XContainer root) {
            if (parts.Length == 0 || !MatchesSimple(element, parts[parts.Length - 1])) {
                return false;
            }
            int part = parts.Length - 2;
            for (XElement ancestor = element.Parent; ancestor != null && ancestor != root && part >= 0; ancestor = ancestor.Parent) {
                if (MatchesSimple(ancestor, parts[part])) {
                    part--;
                }
            }
            return part < 0;
        }

        private static readonly Regex simpleSelector = new Regex(@"^(?<tag>[\w-]+|\*)?(?<rest>(?:#[\w-]+|\.[\w-]+|\[[\w-]+(?:=[^\]]*)?\])*)$");
        private static readonly Regex selectorPart = new Regex(@"#(?<id>[\w-]+)|\.(?<class>[\w-]+)|\[(?<attribute>[\w-]+)(?:=(?<value>[^\]]*))?\]");

        private static bool MatchesSimple(XElement element, string selector) {
            Match match = simpleSelector.Match(selector);
            if (!match.Success) {
                return false;
            }
            string tag = match.Groups["tag"].Value;
            if (tag.Length > 0 && tag != "*" && !string.Equals(element.Name.LocalName, tag, StringComparison.OrdinalIgnoreCase)) {
                return false;
            }
            foreach (Match part in selectorPart.Matches(match.Groups["rest"].Value)) {
                if (part.Groups["id"].Success && element.GetAttribute("id") != part.Groups["id"].Value) {
                    return false;
                }
                if (part.Groups["class"].Success && !(element.GetAttribute("class") ?? string.Empty).Split(' ').Contains(part.Groups["class"].Value)) {
                    return false;
                }
                if (part.Groups["attribute"].Success) {
                    string value = element.GetAttribute(part.Groups["attribute"].Value);
                    if (value == null || part.Groups["value"].Success && value != part.Groups["value"].Value.Trim('"', '\'')) {
                        return false;
                    }
                }
            }
            return true;
        }
    }
}
