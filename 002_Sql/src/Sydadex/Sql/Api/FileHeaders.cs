using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Text;

namespace Sydadex.Sql {
    /// <summary>
    /// The header of a text file ("---", then "name: Sydadex SQL" lines, then "---") read and
    /// written as an ExpressionDictionary, and the properties of objects kept in it.
    /// </summary>
    public static partial class ExtensionesDeFileInfo {
        /// <summary>The entries of the file's header, or null when the file is missing or can't be read.</summary>
        public static ExpressionDictionary TrySydadexXmlHeader(this FileInfo file) {
            return CoreModule.Try(() => file.ExistsNow() ? file.ReadAllText().YamlHeader().ReadExpressionDictionaryHeader(file.Directory.ToGenericPathString()) : null, null);
        }

        /// <summary>A T made from the entries of the file's header, or T's default.</summary>
        public static T TrySydadexXmlHeader<T>(this FileInfo file) {
            ExpressionDictionary header = file.TrySydadexXmlHeader();
            return header == null ? default(T) : CoreModule.Try(() => header.ConvertTo<T>(), default(T));
        }

        public static T ReadProperty<T>(this FileInfo file, string name) {
            return file.ReadAllText().ReadProperty<T>(name);
        }

        public static T TryReadProperty<T>(this FileInfo file, string name) {
            return CoreModule.Try(() => file.ReadProperty<T>(name), default(T));
        }

        public static T TryReadHeaderProperty<T>(this FileInfo file, string name) {
            return file.TryReadProperty<T>(name);
        }

        /// <summary>The file's text after its header, read in the encoding given (UTF-8 or as the file says when none).</summary>
        public static string RemoveYamlHeader(this FileInfo file, Encoding encoding) {
            return (encoding == null ? File.ReadAllText(file.FullName) : File.ReadAllText(file.FullName, encoding)).RemoveYamlHeader();
        }

        /// <summary>Sets the entry of the file's header, keeping the rest of the file.</summary>
        public static void WriteHeaderProperty<T>(this FileInfo file, string name, T value) {
            ExpressionDictionary header = file.TrySydadexXmlHeader() ?? new ExpressionDictionary();
            header.SetItemOrNull(name, value);
            file.WriteHeader(header);
        }

        /// <summary>Writes the properties of the object (those SDL writes, as T declares them) into the file's header.</summary>
        public static void SaveObject<T>(this FileInfo file, T item) {
            ExpressionDictionary header = file.TrySydadexXmlHeader() ?? new ExpressionDictionary();
            foreach (PropertyInfo property in typeof(T).GetAllProperties().Where(p => p.CanRead && !p.IsDefined(typeof(NoSerialize), true) && p.GetIndexParameters().Length == 0)) {
                header.SetItemOrNull(property.Name, property.ConvertValueForSerializeAsString(property.GetValue(item)));
            }
            file.WriteHeader(header);
        }

        private static void WriteHeader(this FileInfo file, ExpressionDictionary header) {
            string body = file.ExistsNow() ? file.RemoveYamlHeader(null) : string.Empty;
            file.WriteText(header.SydadexXmlHeader() + body);
        }
    }

    public static partial class ExtensionesDeString {
        /// <summary>The entry of the text's header as T.</summary>
        public static T ReadProperty<T>(this string text, string name) {
            return (text.YamlHeader() ?? string.Empty).ReadExpressionDictionaryHeader().GetItem<T>(name);
        }

        /// <summary>The entry of the text's header as T, or the default when it can't be read.</summary>
        public static T TryReadProperty<T>(this string text, string name, T @default = default(T)) {
            return CoreModule.Try(() => text.ReadProperty<T>(name), @default);
        }

        /// <summary>The parts of a path, between slashes or backslashes, the empty ones left out.</summary>
        public static IEnumerable<string> PathPartsNotNull(this string path) {
            return (path ?? string.Empty).Split(new[] { '/', '\\' }, StringSplitOptions.RemoveEmptyEntries);
        }
    }

    public static partial class ExtensionesDeUri {
        /// <summary>The names and values of the address's query.</summary>
        public static System.Collections.Specialized.NameValueCollection QueryString(this Uri uri) {
            return System.Web.HttpUtility.ParseQueryString(uri.IsAbsoluteUri ? uri.Query : (uri.OriginalString.Contains("?") ? uri.OriginalString.Substring(uri.OriginalString.IndexOf('?')) : string.Empty));
        }
    }
}
