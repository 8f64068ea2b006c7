using System;
using System.IO;

namespace Sydadex.Sql {
    // Helpers that 010_TelvoVio calls: a file address's extension and name; 011_DralaZa: a page's text as XML.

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
}
