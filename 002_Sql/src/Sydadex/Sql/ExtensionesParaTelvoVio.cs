using System;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;

namespace Sydadex.Sql {
    // Helpers that 010_TelvoVio calls: a file address's extension and name; 011_DralaZa: a page's text as XML,
    // the name a SELECT's first table goes by.

    public static partial class ExtensionesDeUri {
        /// <summary>The extension, with its dot, of the file the address ends in.</summary>
        public static string GetExtension(this Uri uri) {
            return Path.GetExtension(uri.GetFilename());
        }

        /// <summary>The name of the file the address ends in, without its extension.</summary>
        public static string GetFileNameWithoutExtension(this Uri uri) {
            return Path.GetFileNameWithoutExtension(uri.GetFilename());
        }
    }

    public static partial class ExtensionesDeString {
        /// <summary>The text as an XML document, or null when it isn't one.</summary>
        public static System.Xml.Linq.XDocument TryToXml(this string xml) {
            return CoreModule.Try(() => xml.ToXml(), null);
        }
    }

    public partial class SelectStm {
        private static readonly Regex firstTable = new Regex(@"\bFROM\s+(?<table>(?:\[[^\]]+\]|[\w#@]+)(?:\.(?:\[[^\]]+\]|[\w#@]+))*)(?:\s+(?:AS\s+)?(?!(?:WHERE|INNER|LEFT|RIGHT|FULL|CROSS|OUTER|JOIN|GROUP|ORDER|HAVING|UNION|WITH|ON|OPTION)\b)(?<alias>\[[^\]]+\]|\w+))?", RegexOptions.IgnoreCase);

        /// <summary>The name the first table of the FROM goes by, without brackets: its alias, else the last part of its name; null without one.</summary>
        public string FirstTableAliasName {
            get {
                Match m = firstTable.Match(SydadexSql());
                if (!m.Success) return null;
                string name = m.Groups["alias"].Success ? m.Groups["alias"].Value : m.Groups["table"].Value.DividePorPuntosConsiderandoCorchetes().Last();
                return name.Trim('[', ']');
            }
        }
    }
}
