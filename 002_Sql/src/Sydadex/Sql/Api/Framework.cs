using System;
using System.Collections;
using System.Collections.Generic;
using System.Data;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Security.Cryptography;
using System.Text;
using System.Xml.Linq;

namespace Sydadex.Sql {
    public static class ExtensionesDeArrayDeBytes {
        /// <summary>The text in the bytes: the encoding is taken from a byte order mark, UTF-8 without one.</summary>
        public static string GetString(this byte[] bytes) {
            return ExtensionesDeBytes.GetString(bytes);
        }
    }

    public static partial class ExtensionesDeCollections {
        /// <summary>The names of the table's columns, in order.</summary>
        public static IEnumerable<string> ColumnNames(this DataTable table) {
            return table.AllColumns().Select(c => c.ColumnName).ToList();
        }

        /// <summary>The items and, at every depth, the items that the selector gives for each.</summary>
        public static IEnumerable<T> AllRecursive<T>(this IEnumerable<T> items, Func<T, IEnumerable<T>> children) {
            List<T> result = new List<T>();
            foreach (T item in items.EmptyIfNull()) {
                result.Add(item);
                if (item != null) {
                    result.AddRange(children(item).AllRecursive(children));
                }
            }
            return result;
        }

        /// <summary>True when one of the items is null.</summary>
        public static bool ContainsNull<T>(this IEnumerable<T> items) {
            return items != null && items.Any(item => item == null);
        }

        /// <summary>The items with the item added at the end (a new list; null counts as none).</summary>
        public static IEnumerable<T> Attach<T>(this IEnumerable<T> items, T item) {
            return items.EmptyIfNull().Concat(new[] { item }).ToList();
        }

        /// <summary>The texts joined by the separator.</summary>
        public static string Join(this IEnumerable<string> items, string separator) {
            return string.Join(separator, items.EmptyIfNull());
        }

        /// <summary>The texts one a line, with an empty line between each two.</summary>
        public static string JoinSpacedLines(this IEnumerable<string> items) {
            return items.Join(Environment.NewLine + Environment.NewLine);
        }

        /// <summary>The value of the entry, an expression's value where it holds one; null when there is no entry.</summary>
        public static object Eval<T>(this StringDictionary<T> dictionary, string key) {
            T value;
            if (dictionary == null || key == null || !dictionary.TryGetValue(key, out value)) {
                return null;
            }
            IExpression expression = value as IExpression;
            if (expression == null) {
                return value;
            }
            object result = expression.GetExpressionValue();
            return result is DBNull ? null : result;
        }
    }

    public static partial class ExtensionesDeDirectoryInfo {
        public static void DeleteIfExists(this DirectoryInfo directory) {
            directory.Refresh();
            if (directory.Exists) {
                directory.Delete(true);
            }
        }

        /// <summary>A new file name, not yet taken, in the folder, with that extension.</summary>
        public static FileInfo GetTempFile(this DirectoryInfo directory, string extension) {
            directory.CreateIfNotExists();
            return new FileInfo(Path.Combine(directory.FullName, Guid.NewGuid().ToString("N") + "." + (extension ?? string.Empty).TrimStart('.')));
        }

        /// <summary>The file of the folder that keeps its object of type T.</summary>
        private static FileInfo ObjectFile(DirectoryInfo directory, Type type) {
            return directory.Combine(type.Name + ".userdata");
        }

        /// <summary>The object of type T that the folder keeps (see SaveObject), or T's default when it keeps none.</summary>
        public static T ReadObject<T>(this DirectoryInfo directory) {
            FileInfo file = ObjectFile(directory, typeof(T));
            return file.Exists ? file.TrySydadexXmlHeader<T>() : default(T);
        }

        /// <summary>Keeps the object in the folder, in a file named after its type.</summary>
        public static void SaveObject<T>(this DirectoryInfo directory, T item) {
            directory.CreateIfNotExists();
            ObjectFile(directory, typeof(T)).SaveObject(item);
        }

        /// <summary>The file of that name and extension in the folder.</summary>
        public static FileInfo Combine(this DirectoryInfo directory, string name, Enum extension) {
            return directory.Combine(name + "." + extension.ToString());
        }
    }

    public static partial class ExtensionesDeFileInfo {
        /// <summary>Creates the file, empty, when it does not exist (and its folder).</summary>
        public static void CreateIfNotExists(this FileInfo file) {
            file.Refresh();
            if (!file.Exists) {
                file.Directory.CreateIfNotExists();
                File.WriteAllBytes(file.FullName, new byte[0]);
                file.Refresh();
            }
        }

        /// <summary>The markdown of the text as an HTML page.</summary>
        public static XDocument NiceMarkdownTransform(this string markdownText) {
            return XDocument.Parse("<html><head><meta charset=\"utf-8\" /></head><body>" + markdownText.MarkDownTransform() + "</body></html>");
        }

        /// <summary>Writes the document to the file.</summary>
        public static void Save(this XDocument document, FileInfo file) {
            document.Save(file.FullName);
        }
    }

    public static partial class ExtensionesDeFileInfo {
        /// <summary>
        /// Who may do what with the file or folder: a file's header entry Authorizations, a
        /// folder's list kept as its object (see ReadObject); null when none can be read.
        /// </summary>
        public static IEnumerable<IAuthorization> TryAuthorizations(this FileSystemInfo item) {
            FileInfo file = item as FileInfo;
            if (file != null) {
                return CoreModule.Try(() => file.Exists ? AuthorizationsIn(file.ReadAllText().YamlHeader().ReadExpressionDictionaryHeader().GetIfExists("Authorizations")) : null, null);
            }
            DirectoryInfo directory = item as DirectoryInfo;
            return directory == null ? null : CoreModule.Try(() => directory.ReadObject<List<Authorization>>(), null);
        }

        private static IEnumerable<IAuthorization> AuthorizationsIn(IExpression expression) {
            if (expression == null || expression.IsNull()) {
                return null;
            }
            return ((IEnumerable)expression.SydadexSql().SydadexDeserialize()).OfType<IAuthorization>().ToList();
        }
    }

    public static partial class ExtensionesDeString {
        /// <summary>The text between curly brackets.</summary>
        public static string AddCurlyBrackets(this string text) {
            return "{" + text + "}";
        }

        /// <summary>The schema of a dotted name ([schema].[name]); dbo when it has none.</summary>
        public static string Schema(this string identifier) {
            List<string> parts = identifier.DividePorPuntosConsiderandoCorchetes().ToList();
            return parts.Count > 1 ? parts[parts.Count - 2].Trim('[', ']') : "dbo";
        }

        /// <summary>The last part of a dotted name ([schema].[name]).</summary>
        public static string Name(this string identifier) {
            return identifier.DividePorPuntosConsiderandoCorchetes().Last().Trim('[', ']');
        }

        /// <summary>The text with the substitution applied.</summary>
        public static string Replace(this string text, IReplacement replacement) {
            return replacement == null ? text : replacement.Replace(text);
        }

        /// <summary>The text encrypted for the user of this machine (Base64), or the text itself when it can't be.</summary>
        public static string TryEncrypt(this string text) {
            return CoreModule.Try(() => Convert.ToBase64String(ProtectedData.Protect(Encoding.UTF8.GetBytes(text), null, DataProtectionScope.CurrentUser)), text);
        }

        /// <summary>The text that TryEncrypt gave, decrypted; the text itself when it is no such text.</summary>
        public static string TryDecrypt(this string text) {
            return CoreModule.Try(() => Encoding.UTF8.GetString(ProtectedData.Unprotect(Convert.FromBase64String(text), null, DataProtectionScope.CurrentUser)), text);
        }
    }

    public static partial class ExtensionesDeUri {
        /// <summary>The SDL at the address read as T, in one try.</summary>
        public static T SydadexDeserializeFast<T>(this Uri uri) {
            return uri.SydadexDeserialize<T>();
        }
    }

    public static partial class ExtensionesDeType {
        /// <summary>The .NET format a value of the type is shown with: N0 for whole numbers, N2 for others, d for dates; null for the rest.</summary>
        public static string DefaultStringFormat(this Type type) {
            type = Nullable.GetUnderlyingType(type) ?? type;
            if (type.IsEnum) {
                return null;
            }
            switch (Type.GetTypeCode(type)) {
            case TypeCode.Byte:
            case TypeCode.SByte:
            case TypeCode.Int16:
            case TypeCode.UInt16:
            case TypeCode.Int32:
            case TypeCode.UInt32:
            case TypeCode.Int64:
            case TypeCode.UInt64:
                return "N0";
            case TypeCode.Single:
            case TypeCode.Double:
            case TypeCode.Decimal:
                return "N2";
            case TypeCode.DateTime:
                return "d";
            }
            return null;
        }

        /// <summary>The SQL that fills an enumeration's table (see CreateOrAlterTableOf) with a row a value: its number and its name.</summary>
        public static string InitializeEnumerationTableOf(this Type type) {
            Type enumType = Nullable.GetUnderlyingType(type) ?? type;
            string table = enumType.TableNameOf().EncorchetaSiToca();
            return string.Join(Environment.NewLine, Enumerable.Cast<object>(Enum.GetValues(enumType)).Select(value => string.Format(
                "IF NOT EXISTS (SELECT 1 FROM {0} WHERE [Id] = {1}) INSERT INTO {0} ([Id], [Name]) VALUES ({1}, N'{2}')",
                table, Convert.ToInt64(value), Enum.GetName(enumType, value).Replace("'", "''"))));
        }

        /// <summary>The Description text of the method (or other member), or its name when it has none.</summary>
        public static string DescriptionAttribute(this MemberInfo member) {
            System.ComponentModel.DescriptionAttribute framework = member.GetCustomAttribute<System.ComponentModel.DescriptionAttribute>(true);
            if (framework != null) {
                return framework.Description;
            }
            global::Sydadex.Sql.DescriptionAttribute description = member.GetCustomAttribute<global::Sydadex.Sql.DescriptionAttribute>(true);
            return description == null ? member.Name : description.Description;
        }
    }

    public static partial class ExtensionesDeXml {
        /// <summary>Keeps the element written with an end tag once it is left without content.</summary>
        public static void InitNotEmptyTag(this XElement element) {
            if (element != null) {
                element.NotEmptyTag();
            }
        }
    }
}
