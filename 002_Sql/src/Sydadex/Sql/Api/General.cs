using System;
using System.Collections;
using System.Collections.Generic;
using System.Data;
using System.Diagnostics;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Net;
using System.Reflection;
using System.Text;
using System.Text.RegularExpressions;

namespace Sydadex.Sql {
    // Small helpers of texts, files, addresses, types, dates and errors that the programs share.

    public static partial class ExtensionesDeString {
        /// <summary>Equal texts without regard to case; two nulls are equal.</summary>
        public static bool EsIgualA(this string text, string other) {
            return string.Equals(text, other, StringComparison.OrdinalIgnoreCase);
        }

        public static bool NotIsNullOrEmpty(this string text) {
            return !string.IsNullOrEmpty(text);
        }

        public static bool IsNullOrEmptyOrSpaces(this string text) {
            return string.IsNullOrWhiteSpace(text);
        }

        public static string NullIfEmpty(this string text) {
            return string.IsNullOrEmpty(text) ? null : text;
        }

        public static string Encorcheta(this string text) {
            return "[" + text + "]";
        }

        public static string EntrecomillaDoble(this string text) {
            return "\"" + text + "\"";
        }

        public static string Entreparentesis(this string text) {
            return "(" + text + ")";
        }

        public static string TrimStartingSlash(this string path) {
            return path == null ? null : path.TrimStart('/', '\\');
        }

        public static string TrimFinalSlash(this string path) {
            return path == null ? null : path.TrimEnd('/', '\\');
        }

        public static string ToWebSlashes(this string path) {
            return path == null ? null : path.Replace('\\', '/');
        }

        public static string ToWindowsSlashes(this string path) {
            return path == null ? null : path.Replace('/', '\\');
        }

        /// <summary>The name as an SQL identifier: each dotted part in brackets.</summary>
        public static SqlIdentifier ToIdentifier(this string name) {
            return new SqlIdentifier(name.EncorchetaConsiderandoPuntos());
        }

        public static string MD5(this string text) {
            return text.Md5Hash();
        }

        /// <summary>The text without white space (line breaks included) at either end.</summary>
        public static string TrimAllWhitespace(this string text) {
            return text == null ? null : text.Trim();
        }

        public static string TrimStartWhitespaces(this string text) {
            return text == null ? null : text.TrimStart();
        }

        /// <summary>The name without the number it is sorted by ("01 - Sales" gives "Sales").</summary>
        public static string QuitarNomenclaturaDeOrden(this string name) {
            return name == null ? null : Regex.Replace(name, @"^\d+\s*[-._)]?\s*", string.Empty);
        }

        /// <summary>The text with a line of dashes as long as itself below.</summary>
        public static string Underlined(this string text) {
            return text + Environment.NewLine + new string('-', (text ?? string.Empty).Length);
        }

        public static int ToInt(this string text) {
            return int.Parse(text.Trim(), CultureInfo.InvariantCulture);
        }

        public static bool IsUrl(this string text) {
            Uri uri;
            return Uri.TryCreate(text, UriKind.Absolute, out uri) && (uri.Scheme == Uri.UriSchemeHttp || uri.Scheme == Uri.UriSchemeHttps);
        }

        public static bool IsNumericString(this string text) {
            double number;
            return double.TryParse(text, NumberStyles.Any, CultureInfo.InvariantCulture, out number);
        }

        public static FileInfo ToFileInfo(this string path) {
            return new FileInfo(path);
        }

        /// <summary>The file the text names, or null when it names none.</summary>
        public static FileInfo TryToFileInfo(this string path) {
            return CoreModule.Try(() => string.IsNullOrWhiteSpace(path) ? null : new FileInfo(path), null);
        }

        /// <summary>The expression of the Sydadex SQL, or null for no text.</summary>
        public static IExpression TryToExpression(this string sydadexSql, ICatalog catalog = null) {
            return string.IsNullOrWhiteSpace(sydadexSql) ? null : sydadexSql.ToExpression(catalog);
        }

        public static Uri TryToAbsoluteUri(this string text) {
            Uri uri;
            return Uri.TryCreate(text, UriKind.Absolute, out uri) ? uri : null;
        }

        /// <summary>A name JavaScript accepts: other characters become "_", and it never starts with a digit.</summary>
        public static string ToValidJavascriptName(this string name) {
            string result = Regex.Replace(name ?? string.Empty, @"[^A-Za-z0-9_$]", "_");
            return result.Length > 0 && char.IsDigit(result[0]) ? "_" + result : result;
        }

        /// <summary>The display format ("N2", "dd/MM/yyyy") as a String.Format pattern of one value.</summary>
        public static string DisplayFormatToFormatPattern(this string displayFormat) {
            if (string.IsNullOrEmpty(displayFormat)) {
                return "{0}";
            }
            return displayFormat.Contains("{") ? displayFormat : "{0:" + displayFormat + "}";
        }

        /// <summary>The zipped text unzipped, or the text as it is when it isn't zipped.</summary>
        public static string TryUnzip(this string text) {
            return CoreModule.Try(() => text.UnZip(), text);
        }

        /// <summary>The zipped text unzipped, or null when it can't be.</summary>
        public static string UnzipSecure(this string text) {
            return CoreModule.Try(() => text.UnZip(), null);
        }

        /// <summary>The expression a form or address value holds, zipped or not.</summary>
        public static IExpression DecodeExpression(this string value) {
            return value == null ? null : value.TryUnzip().ToExpression();
        }

        public static string GetFileExtensionFromFileName(this string fileName) {
            return Path.GetExtension(fileName);
        }

        public static bool HasBom(this string text) {
            return text != null && text.Length > 0 && text[0] == '\uFEFF';
        }

        public static string RemoveCurlyBrackets(this string text) {
            return text == null ? null : text.Replace("{", string.Empty).Replace("}", string.Empty);
        }

        /// <summary>Only the letters of the text, without their accents.</summary>
        public static string SoloLetrasSinAcentos(this string text) {
            string decomposed = (text ?? string.Empty).Normalize(NormalizationForm.FormD);
            return new string(decomposed.Where(char.IsLetter).ToArray()).Normalize(NormalizationForm.FormC);
        }

        public static string JoinComma(this IEnumerable<string> items) {
            return string.Join(", ", items);
        }
    }

    /// <summary>A dotted SQL name ([schema].[name]) and its parts.</summary>
    public sealed class SqlIdentifier : IIdentifier {
        public SqlIdentifier(string fullName) {
            FullName = fullName;
        }

        public string FullName { get; }

        /// <summary>The schema; dbo when the name has none.</summary>
        public string Schema {
            get { return FullName.Schema(); }
        }

        public string Name {
            get { return FullName.Name(); }
        }
    }

    public static partial class ExtensionesDeObject {
        public static bool IsIn<T>(this T value, params T[] values) {
            return values.Contains(value);
        }

        /// <summary>The value, or the default given when it is null (or a value type's default).</summary>
        public static T IfIsNull<T>(this T value, T @default) {
            return value == null || EqualityComparer<T>.Default.Equals(value, default(T)) ? @default : value;
        }

        public static string EmptyStringIfNull(this object value) {
            return value == null ? string.Empty : value.ToString();
        }
    }

    public static class ExtensionesDeException {
        /// <summary>The exception that tells what went wrong: the one inside invocation, initialisation and single aggregate wrappers.</summary>
        public static Exception RelevantException(this Exception ex) {
            while ((ex is TargetInvocationException || ex is TypeInitializationException || ex is AggregateException && ((AggregateException)ex).InnerExceptions.Count == 1) && ex.InnerException != null) {
                ex = ex.InnerException;
            }
            return ex;
        }

        public static string EfectiveMessage(this Exception ex) {
            return ex.RelevantException().Message;
        }

        /// <summary>The messages of the exception and of those inside it, one a line.</summary>
        public static string FullMessage(this Exception ex) {
            List<string> messages = new List<string>();
            for (Exception e = ex; e != null; e = e.InnerException) {
                messages.Add(e.Message);
            }
            return string.Join(Environment.NewLine, messages);
        }

        public static string FullStackTrace(this Exception ex) {
            return ex.ToString();
        }

        /// <summary>An exception that is let pass: it is only traced.</summary>
        public static void ExcepcionSilenciosa(this Exception ex) {
            Trace.TraceWarning(ex.ToString());
        }
    }

    public static partial class ExtensionesDeFileInfo {
        public static bool ExistsNow(this FileSystemInfo item) {
            item.Refresh();
            return item.Exists;
        }

        public static void DeleteIfExists(this FileInfo file) {
            if (file.ExistsNow()) {
                file.Delete();
            }
        }

        public static string NameWithoutExtension(this FileInfo file) {
            return Path.GetFileNameWithoutExtension(file.Name);
        }

        /// <summary>Writes the text (UTF-8), making the folder when it is missing.</summary>
        public static void WriteText(this FileInfo file, string text) {
            file.Directory.Create();
            File.WriteAllText(file.FullName, text, Encoding.UTF8);
        }

        public static byte[] ReadAllBytes(this FileInfo file) {
            return File.ReadAllBytes(file.FullName);
        }

        public static void WriteAllBytes(this FileInfo file, byte[] bytes) {
            file.Directory.Create();
            File.WriteAllBytes(file.FullName, bytes);
        }
    }

    public static partial class ExtensionesDeDirectoryInfo {
        public static IEnumerable<FileInfo> GetFilesAllDirectories(this DirectoryInfo directory, string pattern = "*") {
            return directory.EnumerateFiles(pattern, SearchOption.AllDirectories);
        }

        /// <summary>The folder of that name inside, made when it is missing.</summary>
        public static DirectoryInfo CombineExistingDirectory(this DirectoryInfo directory, string name) {
            return Directory.CreateDirectory(Path.Combine(directory.FullName, name));
        }

        /// <summary>The path of the file or folder from this folder.</summary>
        public static string RelativePath(this DirectoryInfo directory, FileSystemInfo item) {
            Uri root = new Uri(directory.FullName.TrimEnd(Path.DirectorySeparatorChar) + Path.DirectorySeparatorChar);
            return Uri.UnescapeDataString(root.MakeRelativeUri(new Uri(item.FullName)).ToString()).Replace('/', Path.DirectorySeparatorChar);
        }
    }

    public static partial class ExtensionesDeUri {
        /// <summary>The name of the file the address ends in.</summary>
        public static string GetFilename(this Uri uri) {
            string path = uri.IsAbsoluteUri ? uri.AbsolutePath : uri.OriginalString.Split('?')[0];
            return Uri.UnescapeDataString(path.TrimEnd('/').Split('/').Last());
        }

        /// <summary>The address of the relative path below this one.</summary>
        public static Uri CombineUrl(this Uri uri, string relative) {
            if (!uri.IsAbsoluteUri) return new Uri(new Uri(new Uri(new Uri("http://localhost"), uri.ToString().TrimEnd('/') + "/"), relative).AbsolutePath, UriKind.Relative);
            return new Uri(uri.ToString().TrimEnd('/') + "/" + relative.TrimStart('/'));
        }

        public static bool IsAbsolute(this Uri uri) {
            return uri.IsAbsoluteUri;
        }

        /// <summary>The bytes at the address, tried again that many times when the download fails.</summary>
        public static byte[] DownloadBytes(this Uri uri, int retries) {
            for (int attempt = 0; ; attempt++) {
                try {
                    using (WebClient client = new WebClient()) {
                        NetworkCredential credential;
                        if (Globals.CredentialsProvider != null && Globals.CredentialsProvider.TryGetValue(uri.Host, out credential)) {
                            client.Credentials = credential;
                        }
                        return client.DownloadData(uri);
                    }
                } catch (WebException) when (attempt < retries) {
                }
            }
        }

        /// <summary>The table (schema and rows, as XML) that a server gives at the address.</summary>
        public static DataTable DownloadDataTable(this Uri uri) {
            DataSet data = new DataSet();
            using (MemoryStream stream = new MemoryStream(uri.DownloadBytes(0))) {
                data.ReadXml(stream, XmlReadMode.ReadSchema);
            }
            DataTable table = data.Tables[0];
            data.Tables.Remove(table);
            return table;
        }
    }

    public static partial class ExtensionesDeType {
        public static bool Inherits<T>(this Type type) {
            return typeof(T).IsAssignableFrom(type);
        }

        /// <summary>The properties of the type, those an interface inherits from others included.</summary>
        public static IEnumerable<PropertyInfo> GetAllProperties(this Type type) {
            IEnumerable<PropertyInfo> own = type.GetProperties(BindingFlags.Public | BindingFlags.Instance);
            return type.IsInterface ? own.Concat(type.GetInterfaces().SelectMany(i => i.GetProperties())).ToList() : own;
        }

        public static IEnumerable<object> GetEnumerationValues(this Type enumType) {
            return Enumerable.Cast<object>(Enum.GetValues(enumType)).ToList();
        }

        public static T GetAttribute<T>(this MemberInfo member) where T : Attribute {
            return member.GetCustomAttribute<T>(true);
        }

        /// <summary>The Description the type carries, or null.</summary>
        public static string GetDescription(this Type type) {
            DescriptionAttribute description = type.GetAttribute<DescriptionAttribute>();
            return description == null ? null : description.Description;
        }

        public static Version AssemblyVersion(this Type type) {
            return type.Assembly.GetName().Version;
        }

        /// <summary>The types of the loaded assemblies that carry the attribute.</summary>
        public static IEnumerable<Type> TypesWithAttribute(this Type attributeType) {
            return AppDomain.CurrentDomain.GetAssemblies().Where(a => !a.IsDynamic).SelectMany(LoadableTypes).Where(t => t.IsDefined(attributeType, false)).ToList();
        }

        public static T CustomAttribute<T>(this Assembly assembly) where T : Attribute {
            return assembly.GetCustomAttribute<T>();
        }
    }

    public static class ExtensionesDeDate {
        public static string IsoDate(this DateTime date) {
            return date.ToString("yyyy-MM-ddTHH:mm:ss", CultureInfo.InvariantCulture);
        }

        public static string ToYYYYMMDD(this DateTime date) {
            return date.ToString("yyyyMMdd", CultureInfo.InvariantCulture);
        }

        public static DateTime TruncateTime(this DateTime date) {
            return date.Date;
        }

        public static DateTime TruncateMiliseconds(this DateTime date) {
            return new DateTime(date.Ticks - date.Ticks % TimeSpan.TicksPerSecond, date.Kind);
        }

        public static TimeSpan MinutesToTimeSpan(this int minutes) {
            return TimeSpan.FromMinutes(minutes);
        }
    }

    public static class ExtensionesDeStringBuilder {
        /// <summary>The text and an empty line after it.</summary>
        public static StringBuilder AppendParagraph(this StringBuilder builder, string text) {
            return builder.AppendLine(text).AppendLine();
        }

        /// <summary>The text underlined.</summary>
        public static StringBuilder AppendTitleLine(this StringBuilder builder, string text) {
            return builder.AppendLine(text.Underlined());
        }
    }
}
