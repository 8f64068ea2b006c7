using System.IO;

namespace Sydadex.Sql {
    public static partial class ExtensionesDeFileInfo {
        /// <summary>The whole text of the file; the encoding is taken from its byte order mark, UTF-8 without one.</summary>
        public static string ReadAllText(this FileInfo file) {
            return File.ReadAllText(file.FullName);
        }

        /// <summary>Replaces the file's contents with the text, in UTF-8.</summary>
        public static void WriteAllText(this FileInfo file, string text) {
            File.WriteAllText(file.FullName, text);
        }
    }
}
