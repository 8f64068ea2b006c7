using System;
using System.Collections.Generic;
using System.Collections.Specialized;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using System.Xml;
using System.Xml.Linq;

namespace Sydadex.Sql {
    public static partial class CoreModule {
        /// <summary>The address the text holds (ExtensionesDeString.ToUri), callable as a function.</summary>
        public static Uri ToUri(string text) {
            return text.ToUri();
        }

        /// <summary>The value rounded to that many decimals, callable as a function.</summary>
        public static double Round(double value, int decimals) {
            return Math.Round(value, decimals);
        }
    }

    /// <summary>Helpers on framework types (in a class of their own: Guid and Encoding would hide the types of those names in ExtensionesDeString).</summary>
    public static class ExtensionesGenerales {
        /// <summary>True when the sequence holds an item.</summary>
        public static bool IsNotEmpty<T>(this IEnumerable<T> items) {
            return items != null && items.Any();
        }

        /// <summary>True for a 2xx status.</summary>
        public static bool IsSuccessStatusCode(this HttpStatusCode status) {
            return (int)status >= 200 && (int)status <= 299;
        }

        /// <summary>The number as invariant-culture text (a dot for decimals).</summary>
        public static string ToNeutralFormat(this double value) {
            return value.ToString(CultureInfo.InvariantCulture);
        }

        /// <summary>Milliseconds from the date until now.</summary>
        public static int MilisecondsElapsed(this DateTime since) {
            return (int)(DateTime.Now - since).TotalMilliseconds;
        }

        /// <summary>Empties the folder: its files and subfolders are deleted, the folder stays.</summary>
        public static void EmptyDirectory(this DirectoryInfo directory) {
            if (!directory.Exists) return;
            foreach (var file in directory.GetFiles()) file.Delete();
            foreach (var sub in directory.GetDirectories()) sub.Delete(true);
        }

        /// <summary>Posts the content: a form collection as form values, anything else as its text. Gives the reply.</summary>
        public static string Upload(this WebClient client, Uri address, object content) {
            var form = content as NameValueCollection;
            return form != null ? client.Encoding.GetString(client.UploadValues(address, form)) : client.UploadString(address, Convert.ToString(content));
        }

        /// <summary>The encoding the text names.</summary>
        public static Encoding Encoding(this string name) {
            return System.Text.Encoding.GetEncoding(name);
        }

        /// <summary>A Guid made from the text: the same text always gives the same Guid.</summary>
        public static string Guid(this string text) {
            return new System.Guid(System.Security.Cryptography.MD5.Create().ComputeHash(System.Text.Encoding.UTF8.GetBytes(text ?? string.Empty))).ToString();
        }
    }

    /// <summary>
    /// Decryption of the credentials of a stored connection string. The key and algorithm they were
    /// encrypted with are not in the source tree, so this refuses; callers keep the text as it is.
    /// </summary>
    public static class Encryption {
        public static string Decrypt(string text) {
            throw new NotSupportedException("The key of encrypted connection-string credentials is not available.");
        }
    }

    public static partial class ExtensionesDeString {
        /// <summary>The absolute address the text holds.</summary>
        public static Uri ToAbsoluteUri(this string text) {
            return new Uri(text, UriKind.Absolute);
        }

        /// <summary>The first character as text; empty for no text.</summary>
        public static string FirstCharacter(this string text) {
            return string.IsNullOrEmpty(text) ? string.Empty : text.Substring(0, 1);
        }

        /// <summary>The text in the encoding, UTF-8 when none is given.</summary>
        public static byte[] GetBytes(this string text, Encoding encoding) {
            return (encoding ?? Encoding.UTF8).GetBytes(text);
        }

        /// <summary>The text as UTF-8 preceded by its byte order mark.</summary>
        public static byte[] GetBytesUTF8WithBom(this string text) {
            return Encoding.UTF8.GetPreamble().Concat(Encoding.UTF8.GetBytes(text)).ToArray();
        }

        /// <summary>The text without the characters that XML can't hold.</summary>
        public static string CleanInvalidXmlChars(this string text) {
            return text == null ? null : new string(text.Where(XmlConvert.IsXmlChar).ToArray());
        }

        /// <summary>The text followed by a new line and the line.</summary>
        public static string AddLine(this string text, string line) {
            return text + Environment.NewLine + line;
        }

        /// <summary>The relative path that leads from this absolute path (a page's) to the absolute location.</summary>
        public static string PathTo(this string fromPath, string absoluteLocation) {
            var root = new Uri("http://localhost");
            var relative = new Uri(root, fromPath).MakeRelativeUri(new Uri(root, absoluteLocation)).ToString();
            return relative.Length == 0 || relative.StartsWith("?") || relative.StartsWith("#") ? Path.GetFileName(fromPath) + relative : relative;
        }
    }

    public static partial class ExtensionesDeUri {
        /// <summary>The text at the address, fetched without credentials; a timeout in milliseconds when above 0.</summary>
        public static string DownloadStringAnonymously(this Uri uri, int msTimeout = 0) {
            var request = WebRequest.Create(uri);
            request.Credentials = null;
            if (msTimeout > 0) request.Timeout = msTimeout;
            using (var response = request.GetResponse())
            using (var reader = new StreamReader(response.GetResponseStream(), System.Text.Encoding.UTF8)) {
                return reader.ReadToEnd();
            }
        }

        /// <summary>The host with its port, as "host:port".</summary>
        public static string HostAndPort(this Uri uri) {
            return uri.Host + ":" + uri.Port;
        }

        /// <summary>Posts the form values to the address and gives the reply.</summary>
        public static string Post(this Uri uri, NameValueCollection values) {
            using (var client = new WebClient()) {
                return System.Text.Encoding.UTF8.GetString(client.UploadValues(uri, values));
            }
        }

        /// <summary>True when the link holds only a query or an anchor, so it stays on the current page.</summary>
        public static bool IsSelfUri(this Uri uri) {
            var text = uri.OriginalString;
            return text.Length == 0 || text.StartsWith("?") || text.StartsWith("#");
        }

        /// <summary>The query and anchor of the address ("?a=1#b"), empty when it has none.</summary>
        public static string GetQueryAndAnchor(this Uri uri) {
            var text = uri.OriginalString;
            var start = text.IndexOfAny(new[] { '?', '#' });
            return start < 0 ? string.Empty : text.Substring(start);
        }

        /// <summary>The address of the folder that holds the address's page, ending in "/".</summary>
        public static string GetDirectory(this Uri uri) {
            var text = uri.OriginalString.Split('?', '#')[0];
            return text.Substring(0, text.LastIndexOf('/') + 1);
        }

        /// <summary>The address with its query made part of the file name ("/a/b?x=1" gives "/a/b_x=1"), the anchor kept.</summary>
        public static Uri AttachQueryToFileName(this Uri uri) {
            var text = uri.OriginalString;
            var anchor = text.IndexOf('#') < 0 ? string.Empty : text.Substring(text.IndexOf('#'));
            var parts = text.Substring(0, text.Length - anchor.Length).Split(new[] { '?' }, 2);
            if (parts.Length == 1 || parts[1].Length == 0) return uri;
            var query = string.Concat(parts[1].Select(c => Path.GetInvalidFileNameChars().Contains(c) ? '_' : c));
            return new Uri(parts[0] + "_" + query + anchor, uri.IsAbsoluteUri ? UriKind.Absolute : UriKind.Relative);
        }

        public static bool HasAnchor(this Uri uri) {
            return uri.OriginalString.Contains("#");
        }

        /// <summary>The address without its anchor.</summary>
        public static Uri RemoveAnchor(this Uri uri) {
            return new Uri(uri.OriginalString.Split('#')[0], uri.IsAbsoluteUri ? UriKind.Absolute : UriKind.Relative);
        }

        /// <summary>The addresses, each once.</summary>
        public static List<Uri> DistinctUris(this IEnumerable<Uri> uris) {
            return uris.GroupBy(u => u.ToString()).Select(g => g.First()).ToList();
        }

        /// <summary>True when the address names an image file by its extension.</summary>
        public static bool IsImage(this Uri uri) {
            var extension = Path.GetExtension(uri.OriginalString.Split('?', '#')[0]).ToLowerInvariant();
            return new[] { ".png", ".jpg", ".jpeg", ".gif", ".bmp", ".svg", ".webp", ".ico", ".tif", ".tiff" }.Contains(extension);
        }

        /// <summary>True when the address answers a request.</summary>
        public static bool Accesible(this Uri uri) {
            try {
                using (WebRequest.Create(uri).GetResponse()) {
                    return true;
                }
            } catch (Exception) {
                return false;
            }
        }
    }

    public static partial class ExtensionesDeXml {
        /// <summary>The attributes that hold addresses: href, src and a form's action.</summary>
        public static IEnumerable<XAttribute> UriAttributes(this XDocument document) {
            return document.Descendants().Attributes().Where(a => new[] { "href", "src", "action" }.Contains(a.Name.LocalName)).ToList();
        }

        public static XmlDocument ToXmlDocument(this XDocument document) {
            var xml = new XmlDocument();
            using (var reader = document.CreateReader()) {
                xml.Load(reader);
            }
            return xml;
        }

        /// <summary>True when the element is a form.</summary>
        public static bool IsForm(this XElement element) {
            return element != null && string.Equals(element.Name.LocalName, "form", StringComparison.OrdinalIgnoreCase);
        }

        /// <summary>True when the element is an html element.</summary>
        public static bool IsHtml(this XElement element) {
            return element != null && string.Equals(element.Name.LocalName, "html", StringComparison.OrdinalIgnoreCase);
        }
    }
}
