using System;
using System.Collections.Generic;
using System.Data;
using System.IO;
using System.Linq;
using System.Net;
using System.Reflection;
using System.Text;

namespace Sydadex.Sql {
    /// <summary>Tables and rows of query results.</summary>
    public static class ExtensionesDeDataTable {
        public static IEnumerable<DataColumn> AllColumns(this DataTable table) {
            return Enumerable.Cast<DataColumn>(table.Columns).ToList();
        }

        public static IEnumerable<DataColumn> PrimaryKeyColumns(this DataTable table) {
            return table.PrimaryKey;
        }

        public static IEnumerable<DataColumn> NonPrimaryKeyColumns(this DataTable table) {
            return table.AllColumns().Except(table.PrimaryKey).ToList();
        }

        public static IEnumerable<DataColumn> NonPrimaryKeyColumns(this DataRow row) {
            return row.Table.NonPrimaryKeyColumns();
        }

        public static IEnumerable<string> ColumnNames(this DataRow row) {
            return row.Table.AllColumns().Select(c => c.ColumnName).ToList();
        }

        /// <summary>The value of the first column of the first row, or null when there is no row.</summary>
        public static object FirstCellOrDefault(this DataTable table) {
            return table.Rows.Count == 0 || table.Columns.Count == 0 ? null : table.Rows[0][0];
        }

        /// <summary>Puts the table in a data set of its own when it is in none.</summary>
        public static void AssignDataSet(this DataTable table) {
            if (table.DataSet == null) {
                new DataSet().Tables.Add(table);
            }
        }

        /// <summary>Takes the table out of its data set.</summary>
        public static void RemoveDataSet(this DataTable table) {
            if (table.DataSet != null) {
                table.DataSet.Tables.Remove(table);
            }
        }

        /// <summary>Columns of DateTimeOffset values become DateTime columns (the local time of each value).</summary>
        public static void RemoveDateTimeOffset(this DataTable table) {
            foreach (DataColumn column in table.AllColumns().Where(c => c.DataType == typeof(DateTimeOffset)).ToList()) {
                ReplaceColumn(table, column, typeof(DateTime), v => ((DateTimeOffset)v).LocalDateTime);
            }
        }

        /// <summary>Columns of types that can't be written as XML become text columns.</summary>
        public static void MakeSerializable(this DataTable table) {
            foreach (DataColumn column in table.AllColumns().Where(c => !c.DataType.IsPrimitive && c.DataType != typeof(string) && c.DataType != typeof(decimal)
                    && c.DataType != typeof(DateTime) && c.DataType != typeof(TimeSpan) && c.DataType != typeof(Guid) && c.DataType != typeof(byte[])).ToList()) {
                ReplaceColumn(table, column, typeof(string), v => v.ToString());
            }
        }

        private static void ReplaceColumn(DataTable table, DataColumn column, Type type, Func<object, object> convert) {
            int ordinal = column.Ordinal;
            string name = column.ColumnName;
            DataColumn replacement = new DataColumn(name + "~", type);
            table.Columns.Add(replacement);
            foreach (DataRow row in table.Rows) {
                row[replacement] = row[column] is DBNull ? DBNull.Value : convert(row[column]);
            }
            table.Columns.Remove(column);
            replacement.ColumnName = name;
            replacement.SetOrdinal(ordinal);
        }
    }

    public static partial class ExtensionesDeType {
        /// <summary>The property of that name (any case): an instance one, else a shared one.</summary>
        public static PropertyInfo GetPropertyByName(this Type type, string name) {
            return type.GetAllProperties().FirstOrDefault(p => string.Equals(p.Name, name, StringComparison.OrdinalIgnoreCase))
                ?? type.GetProperty(name, BindingFlags.Public | BindingFlags.Static | BindingFlags.FlattenHierarchy | BindingFlags.IgnoreCase);
        }

        /// <summary>True for lists and other enumerations, not for texts.</summary>
        public static bool IsEnumerableType(this Type type) {
            return type != typeof(string) && typeof(System.Collections.IEnumerable).IsAssignableFrom(type);
        }

        public static bool IsNumericType(this Type type) {
            switch (Type.GetTypeCode(Nullable.GetUnderlyingType(type) ?? type)) {
            case TypeCode.Byte: case TypeCode.SByte: case TypeCode.Int16: case TypeCode.UInt16: case TypeCode.Int32: case TypeCode.UInt32:
            case TypeCode.Int64: case TypeCode.UInt64: case TypeCode.Single: case TypeCode.Double: case TypeCode.Decimal:
                return true;
            default:
                return false;
            }
        }

        /// <summary>True when the type can be built from an object of the other type alone.</summary>
        public static bool HasConstructorOf(this Type type, Type argumentType) {
            return type.GetConstructors().Any(c => c.GetParameters().Length == 1 && c.GetParameters()[0].ParameterType.IsAssignableFrom(argumentType));
        }

        public static IEnumerable<MethodInfo> GetMethodsWithAttribute<T>(this Type type) where T : Attribute {
            return type.GetMethods().Where(m => m.IsDefined(typeof(T), true)).ToList();
        }

        /// <summary>The properties SDL writes.</summary>
        public static IEnumerable<PropertyInfo> GetSerializableProperties(this Type type) {
            return ExtensionesDeObject.SerializedProperties(type);
        }

        /// <summary>The type (itself or an interface of it) whose SDL name it is written under.</summary>
        public static Type SerializationType(this Type type) {
            return ResolveSdlType(type);
        }

        /// <summary>The property's value on the object.</summary>
        public static object Get(this PropertyInfo property, object target) {
            return property.GetValue(target);
        }

        public static void Set(this PropertyInfo property, object target, object value) {
            property.SetValue(target, value);
        }

        /// <summary>True when the property's value on the object is null.</summary>
        public static bool IsNull(this PropertyInfo property, object target) {
            return property.GetValue(target) == null;
        }

        public static bool HasAttribute<T>(this MemberInfo member) where T : Attribute {
            return member.IsDefined(typeof(T), true);
        }

        /// <summary>The value as the property is written: as text when it is marked SerializeAsString.</summary>
        public static object ConvertValueForSerializeAsString(this PropertyInfo property, object value) {
            return value != null && property.IsDefined(typeof(SerializeAsString), true) ? value.ToString() : value;
        }
    }

    public static partial class ExtensionesDeCollections {
        public static bool IsEmpty<T>(this IReadOnlyCollection<T> items) {
            return items.Count == 0;
        }

        public static TValue GetIfExists<TValue>(this StringDictionary<TValue> dictionary, string key) {
            TValue value;
            return key != null && dictionary.TryGetValue(key, out value) ? value : default(TValue);
        }

        public static double Round(this double value, int decimals) {
            return Math.Round(value, decimals);
        }

        public static string ToHexString(this byte[] bytes) {
            return BitConverter.ToString(bytes).Replace("-", string.Empty);
        }

        /// <summary>The text (UTF-8) of the whole stream.</summary>
        public static string ReadString(this MemoryStream stream) {
            return Encoding.UTF8.GetString(stream.ToArray());
        }
    }

    public static partial class ExtensionesDeFileInfo {
        public static double Mb(this FileInfo file) {
            return file.Length / 1024.0 / 1024.0;
        }

        public static DateTime ModificationDate(this FileInfo file) {
            return file.LastWriteTime;
        }

        public static DirectoryInfo ParentDirectory(this FileInfo file) {
            return file.Directory;
        }

        public static bool IsMarkdown(this FileInfo file) {
            return file.Extension.Equals(".md", StringComparison.OrdinalIgnoreCase) || file.Extension.Equals(".markdown", StringComparison.OrdinalIgnoreCase);
        }

        public static string RelativePathFrom(this FileSystemInfo item, DirectoryInfo directory) {
            return directory.RelativePath(item);
        }
    }

    public static partial class ExtensionesDeDirectoryInfo {
        /// <summary>A file of that name and extension in the folder that doesn't exist yet: "name.ext", "name (2).ext"...</summary>
        public static FileInfo FindAvailableFileName(this DirectoryInfo directory, string name, string extension) {
            string ext = string.IsNullOrEmpty(extension) || extension.StartsWith(".") ? extension : "." + extension;
            FileInfo file = new FileInfo(Path.Combine(directory.FullName, name + ext));
            for (int n = 2; file.Exists; n++) {
                file = new FileInfo(Path.Combine(directory.FullName, name + " (" + n + ")" + ext));
            }
            return file;
        }

        /// <summary>The folder of this month (yyyy-MM) inside, made when it is missing.</summary>
        public static DirectoryInfo MonthlyDirectory(this DirectoryInfo directory) {
            return directory.CombineExistingDirectory(DateTime.Today.ToString("yyyy-MM"));
        }

        /// <summary>A new empty folder with a random name inside.</summary>
        public static DirectoryInfo CreateTempDirectory(this DirectoryInfo directory) {
            return directory.CombineExistingDirectory(Maths.CreateGuid(12));
        }
    }

    public static partial class ExtensionesDeUri {
        public static string AbsolutePathString(this Uri uri) {
            return uri.IsAbsoluteUri ? Uri.UnescapeDataString(uri.AbsolutePath) : uri.GetAbsolutePath();
        }

        public static string AbsolutePathWithoutQueryString(this Uri uri) {
            return uri.GetLeftPart(UriPartial.Path);
        }

        /// <summary>The address of the folder the address is in.</summary>
        public static Uri DirectoryUri(this Uri uri) {
            return new Uri(uri, ".");
        }

        /// <summary>Downloads the address into the file, waiting up to that many milliseconds.</summary>
        public static void DownloadTo(this Uri uri, FileInfo file, int timeoutMilliseconds) {
            HttpWebRequest request = (HttpWebRequest)WebRequest.Create(uri);
            request.Timeout = timeoutMilliseconds;
            file.Directory.Create();
            using (WebResponse response = request.GetResponse())
            using (Stream source = response.GetResponseStream())
            using (FileStream target = file.Create()) {
                source.CopyTo(target);
            }
        }

        /// <summary>Downloads the address into a new temporary folder, under the file's own name.</summary>
        public static FileInfo DownloadInTempDirectory(this Uri uri) {
            FileInfo file = new FileInfo(Path.Combine(Directories.TempDirectory.CreateTempDirectory().FullName, uri.GetFilename()));
            File.WriteAllBytes(file.FullName, uri.DownloadBytes(0));
            return file;
        }

        /// <summary>The size of what is at the address, in Mb, as the server tells it.</summary>
        public static double DownloadSizeInMb(this Uri uri) {
            HttpWebRequest request = (HttpWebRequest)WebRequest.Create(uri);
            request.Method = "HEAD";
            using (WebResponse response = request.GetResponse()) {
                return response.ContentLength / 1024.0 / 1024.0;
            }
        }
    }
}

namespace Sydadex.Sql {
    public static partial class ExtensionesDeUri {
        /// <summary>The text at the address, tried again that many times when the download fails.</summary>
        public static string DownloadString(this Uri uri, int retries) {
            return ExtensionesDeBytes.GetString(uri.DownloadBytes(retries));
        }

        /// <summary>The SDL at the address read as T, or T's default when it can't be downloaded or read.</summary>
        public static T TrySydadexDeserialize<T>(this Uri uri) {
            return CoreModule.Try(() => uri.SydadexDeserialize<T>(), default(T));
        }
    }

    public static partial class ExtensionesDeString {
        /// <summary>The Sydadex SQL script translated into SQL of the dialect.</summary>
        public static string Parse(this string sydadexSql, SqlDialect dialect) {
            return new Context { SqlDialect = dialect }.Parse(sydadexSql);
        }
    }

    public static partial class ExtensionesDeObject {
        /// <summary>The value as an expression: its Sydadex SQL literal.</summary>
        public static IExpression ToExpression(this object value) {
            return value.SydadexSerialize().ToExpression();
        }

        /// <summary>True for null, an empty list or text, and a value written as no text.</summary>
        public static bool IsNullOrEmpty(this object value) {
            return value == null || (value is System.Collections.IEnumerable ? ((System.Collections.IEnumerable)value).IsNullOrEmpty() : string.IsNullOrEmpty(value.ToString()));
        }
    }

    public static partial class ExtensionesDeInstruccion {
        /// <summary>The SQL sentences of the instruction, each variable (@NAME) that the variables hold put as its value.</summary>
        public static IEnumerable<string> SentenciasSQL(this IInstruccion instruction, ISydadexDictionary<string, IExpression> variables) {
            return instruction.SentenciasSQL().Select(sentence => PutVariables(sentence, variables)).ToList();
        }

        /// <summary>The sentence with each variable (@NAME) that the variables hold put as its value.</summary>
        internal static string PutVariables(string sentence, ISydadexDictionary<string, IExpression> variables) {
            return System.Text.RegularExpressions.Regex.Replace(sentence, @"@\w+",
                m => variables != null && variables.ContainsKey(m.Value) ? variables.Item(m.Value).SydadexSql() : m.Value);
        }
    }
}

namespace Sydadex.Sql {
    /// <summary>Marks the static method that sets up a new object of its class (a database once deployed).</summary>
    [AttributeUsage(AttributeTargets.Method)]
    public sealed class InitializeAttribute : Attribute {
    }

    public static partial class ExtensionesDeType {
        /// <summary>The static method of the type marked Initialize, or null.</summary>
        public static MethodInfo InitializationMethod(this Type type) {
            return type.GetMethods(BindingFlags.Public | BindingFlags.NonPublic | BindingFlags.Static).FirstOrDefault(m => m.IsDefined(typeof(InitializeAttribute), true));
        }

        public static object InvokeStatic(this MethodInfo method, params object[] arguments) {
            return method.Invoke(null, arguments);
        }

        /// <summary>The classes that objects of the type are created as (see ConcreteTypes).</summary>
        public static IEnumerable<Type> CreatorClasses(this Type type) {
            return type.ConcreteTypes();
        }
    }

    public static partial class ExtensionesDeString {
        /// <summary>The single instruction of the Sydadex SQL, or null when it isn't one.</summary>
        public static IInstruccion TryToInstruction(this string sydadexSql) {
            return CoreModule.Try(() => sydadexSql.ToInstructions().Single(), null);
        }

        public static System.Globalization.CultureInfo ToCultureInfo(this string name) {
            return System.Globalization.CultureInfo.GetCultureInfo(name);
        }

        public static System.Xml.Linq.XDocument ToXml(this string xml) {
            return System.Xml.Linq.XDocument.Parse(xml);
        }
    }

    public static partial class ExtensionesDeFileInfo {
        /// <summary>The MD5 hash of the file's bytes, in hexadecimal (as a text's Md5Hash).</summary>
        public static string Md5Hash(this FileInfo file) {
            return ExtensionesDeBytes.Md5Hash(File.ReadAllBytes(file.FullName));
        }

        /// <summary>True when both name the same file or folder.</summary>
        public static bool EsIgualA(this FileSystemInfo item, FileSystemInfo other) {
            return other != null && string.Equals(item.FullName.TrimEnd(Path.DirectorySeparatorChar), other.FullName.TrimEnd(Path.DirectorySeparatorChar), StringComparison.OrdinalIgnoreCase);
        }
    }

    public static partial class ExtensionesDeCollections {
        public static bool Add<TKey, TValue>(this System.Collections.Concurrent.ConcurrentDictionary<TKey, TValue> dictionary, TKey key, TValue value) {
            return dictionary.TryAdd(key, value);
        }

        /// <summary>The dictionary, or null when it is empty.</summary>
        public static StringDictionary<TValue> NullIfEmpty<TValue>(this StringDictionary<TValue> dictionary) {
            return dictionary == null || dictionary.Count == 0 ? null : dictionary;
        }
    }
}
