using System;
using System.Data;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;
using System.Xml;
using System.Xml.Linq;

namespace Sydadex.Sql {
    // Folders, paths, names and texts as the site generator, the drives and the sync actions read them.

    public static partial class ExtensionesDeDirectoryInfo {
        /// <summary>True when the file or folder is this folder or lies below it.</summary>
        public static bool Contains(this DirectoryInfo directory, FileSystemInfo item) {
            return item != null && directory.Contains(item.FullName);
        }

        /// <summary>True when the path is this folder or lies below it.</summary>
        public static bool Contains(this DirectoryInfo directory, string path) {
            if (directory == null || string.IsNullOrEmpty(path)) {
                return false;
            }
            char[] separators = { Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar };
            string root = directory.FullName.TrimEnd(separators);
            string full = Path.GetFullPath(path).TrimEnd(separators);
            return full.Equals(root, StringComparison.OrdinalIgnoreCase)
                || full.StartsWith(root + Path.DirectorySeparatorChar, StringComparison.OrdinalIgnoreCase);
        }

        /// <summary>The path of the file or folder from this folder (see RelativePath).</summary>
        public static string RutaRelativa(this DirectoryInfo directory, FileSystemInfo item) {
            return directory.RelativePath(item);
        }

        /// <summary>True when the folder holds no file and no folder.</summary>
        public static bool IsEmpty(this DirectoryInfo directory) {
            return !directory.EnumerateFileSystemInfos().Any();
        }

        /// <summary>The files of the folder itself, not of its subfolders, that the pattern matches.</summary>
        public static IEnumerable<FileInfo> GetFilesTopDirectory(this DirectoryInfo directory, string pattern) {
            return directory.GetFiles(pattern, SearchOption.TopDirectoryOnly);
        }
    }

    public static class ExtensionesDeFileSystemInfo {
        /// <summary>True when the file or folder is marked hidden.</summary>
        public static bool Hidden(this FileSystemInfo item) {
            return (item.Attributes & FileAttributes.Hidden) == FileAttributes.Hidden;
        }
    }

    public static partial class ExtensionesDeString {
        public static bool IsNullOrEmpty(this string text) {
            return string.IsNullOrEmpty(text);
        }

        /// <summary>The file at the path; a relative path is taken from the folder. Null for no path.</summary>
        public static FileInfo ToFileInfo(this string path, DirectoryInfo directory) {
            if (string.IsNullOrEmpty(path)) {
                return null;
            }
            return new FileInfo(directory == null || Path.IsPathRooted(path) ? path : Path.Combine(directory.FullName, path));
        }

        /// <summary>The folder at the path; a relative path is taken from the folder. Null for no path.</summary>
        public static DirectoryInfo ToDirectoryInfo(this string path, DirectoryInfo directory) {
            if (string.IsNullOrEmpty(path)) {
                return null;
            }
            return new DirectoryInfo(directory == null || Path.IsPathRooted(path) ? path : Path.Combine(directory.FullName, path));
        }

        /// <summary>The folder at the path (see ToDirectoryInfo), or null when the text is no valid path.</summary>
        public static DirectoryInfo TryToDirectoryInfo(this string path, DirectoryInfo directory = null) {
            return CoreModule.Try(() => path.ToDirectoryInfo(directory), null);
        }

        /// <summary>
        /// The text as a name for an address: lower case, accents dropped, and every run of other
        /// characters than letters and digits made one hyphen ("¿Qué es SQL?" gives "que-es-sql").
        /// </summary>
        public static string NiceUrlName(this string text) {
            if (text == null) {
                return null;
            }
            var plain = new StringBuilder();
            foreach (char c in text.Normalize(NormalizationForm.FormD)) {
                if (CharUnicodeInfo.GetUnicodeCategory(c) != UnicodeCategory.NonSpacingMark) {
                    plain.Append(c);
                }
            }
            return Regex.Replace(plain.ToString().ToLowerInvariant(), "[^a-z0-9]+", "-").Trim('-');
        }

        /// <summary>
        /// True when the text matches the patterns: wildcards (* any run, ? one character), separated
        /// by commas, a leading ! excluding what it matches ("*.txt,!log*.txt"). The last pattern
        /// that matches decides; no pattern means "*". Case is ignored.
        /// </summary>
        public static bool MatchWildCards(this string text, string patterns) {
            List<string> list = (patterns ?? string.Empty).Split(',').Select(p => p.Trim()).Where(p => p.Length > 0).ToList();
            if (list.Count == 0) {
                list.Add("*");
            }
            for (int i = list.Count - 1; i >= 0; i--) {
                string pattern = "^" + Regex.Escape(list[i].TrimStart('!')).Replace("\\*", ".*").Replace("\\?", ".") + "$";
                if (Regex.IsMatch(text ?? string.Empty, pattern, RegexOptions.IgnoreCase | RegexOptions.Singleline)) {
                    return !list[i].StartsWith("!");
                }
            }
            return false;
        }
    }

    public static partial class ExtensionesDeString {
        /// <summary>The text without control characters other than line breaks and tabs.</summary>
        public static string RemoveNotNormalChars(this string text) {
            return text == null ? null : new string(text.Where(c => !char.IsControl(c) || c == '\n' || c == '\r' || c == '\t').ToArray());
        }

        /// <summary>The text as UTF-8 bytes.</summary>
        public static byte[] GetBytes(this string text) {
            return Encoding.UTF8.GetBytes(text);
        }

        /// <summary>The text as a file name: the characters a file name can't hold (on Windows too) made "_".</summary>
        public static string ToValidFilename(this string text) {
            return text == null ? null : string.Concat(text.Select(c => char.IsControl(c) || "<>:\"/\\|?*".IndexOf(c) >= 0 || Path.GetInvalidFileNameChars().Contains(c) ? '_' : c));
        }

        public static bool IsFirstLetterCapitalized(this string text) {
            return !string.IsNullOrEmpty(text) && char.IsUpper(text[0]);
        }

        public static string CapitalizeFirstLetter(this string text) {
            return string.IsNullOrEmpty(text) ? text : char.ToUpper(text[0]) + text.Substring(1);
        }

        /// <summary>
        /// The values that filled the placeholders ({0}, {1}...) of the format to give the text, in
        /// the order of their numbers; none when the text doesn't follow the format.
        /// </summary>
        public static IEnumerable<string> UnFormat(this string text, string format) {
            var numbers = new List<int>();
            string pattern = "^" + Regex.Replace(Regex.Escape(format).Replace("\\{", "{"), @"\{(\d+)}", m => {
                numbers.Add(int.Parse(m.Groups[1].Value));
                return "(.*?)";
            }) + "$";
            Match match = Regex.Match(text ?? string.Empty, pattern, RegexOptions.Singleline);
            if (!match.Success) {
                return Enumerable.Empty<string>();
            }
            return numbers.Select((n, i) => new { n, value = match.Groups[i + 1].Value }).OrderBy(v => v.n).Select(v => v.value).ToList();
        }
    }

    public static class ExtensionesDeNonGenericEnumerable {
        /// <summary>The first item that is not null, or null.</summary>
        public static object FirstNotNull(this System.Collections.IEnumerable items) {
            return items.OfType<object>().FirstOrDefault();
        }
    }

    public static class ExtensionesDeNumbers {
        /// <summary>The value without its sign.</summary>
        public static double Absolute(this double value) {
            return Math.Abs(value);
        }
    }

    public static partial class ExtensionesDeUri {
        /// <summary>The path of the address, unescaped; for a relative address, its text before any query.</summary>
        public static string GetAbsolutePath(this Uri uri) {
            return Uri.UnescapeDataString(uri.IsAbsoluteUri ? uri.AbsolutePath : uri.OriginalString.Split('?')[0]);
        }
    }

    public static partial class ExtensionesDeXml {
        /// <summary>Adds an element of that name and gives it back.</summary>
        public static XElement AddElement(this XContainer container, string name) {
            return container.AddElement(new XElement(name));
        }

        /// <summary>The tables the XML holds, their columns inferred from it.</summary>
        public static DataSet InferDataset(this XDocument document) {
            var data = new DataSet();
            using (XmlReader reader = document.CreateReader()) {
                data.ReadXml(reader, XmlReadMode.InferSchema);
            }
            return data;
        }
    }
}
