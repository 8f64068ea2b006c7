using System;
using System.IO;

namespace Sydadex.Sql {
    // Helpers that 010_TelvoVio calls: a file address's extension and name.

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
}
