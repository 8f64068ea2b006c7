using System;
using System.Collections;
using System.Collections.Generic;
using System.Data;
using System.Globalization;
using System.Linq;
using System.Net;
using Microsoft.VisualBasic.CompilerServices;

namespace Sydadex.Sql {
    public static partial class ExtensionesDeString {
        /// <summary>The address the text holds, absolute or relative; null for no text.</summary>
        public static Uri ToUri(this string text) {
            return string.IsNullOrEmpty(text) ? null : new Uri(text, text.StartsWith("/") && !text.StartsWith("//") ? UriKind.Relative : UriKind.RelativeOrAbsolute);
        }

        /// <summary>The Sydadex SQL text as an expression, read in the catalogue when one is given.</summary>
        public static IExpression ToExpression(this string sydadexSql, ICatalog catalog = null) {
            return sydadexSql == null ? null : new SqlExpression(sydadexSql) { Catalog = catalog };
        }

        /// <summary>The Sydadex SQL text as an expression whose value is of type T.</summary>
        public static IExpression<T> ToExpression<T>(this string sydadexSql, ICatalog catalog = null) {
            return sydadexSql == null ? null : new SqlExpression<T>(sydadexSql) { Catalog = catalog };
        }

        /// <summary>The text with its HTML character references (&amp;aacute; &amp;#225;) put back as characters.</summary>
        public static string Decode(this string text) {
            return WebUtility.HtmlDecode(text);
        }

        /// <summary>
        /// The Markdown text as HTML, links resolved by the resolver when one is given. The work is
        /// done by the program's Markdown converter: the class among the loaded assemblies that
        /// implements IMarkdownConverter.
        /// </summary>
        public static string MarkDownTransform(this string markdownText, Func<string, string> uriResolver = null) {
            Type converter = AppDomain.CurrentDomain.GetAssemblies().Where(a => !a.IsDynamic)
                .SelectMany(a => { try { return a.GetTypes(); } catch (System.Reflection.ReflectionTypeLoadException ex) { return ex.Types.Where(t => t != null).ToArray(); } })
                .FirstOrDefault(t => !t.IsAbstract && t.GetInterface("IMarkdownConverter") != null);
            if (converter == null) {
                throw new NotSupportedException("IMarkdownConverter");
            }
            dynamic instance = Activator.CreateInstance(converter);
            return instance.MarkDownTransform(markdownText, uriResolver);
        }

        /// <summary>The SQL Server type a type name stands for ("nvarchar(50)" gives NVarChar); Variant for an unknown name.</summary>
        public static SqlDbType ToSqlDbDatatype(this string dataType) {
            string name = (dataType ?? string.Empty).Split('(')[0].Trim();
            SqlDbType type;
            return Enum.TryParse(name, true, out type) ? type : SqlDbType.Variant;
        }

        /// <summary>The value written as a constant of the SQL type: numbers and bits as they are, other values as quoted text.</summary>
        public static IExpression ToConstantExpression(this string value, SqlDbType type) {
            return ToConstant(value, type).ToExpression();
        }

        /// <summary>The comma-separated values written as a list of constants of the SQL type.</summary>
        public static IExpression ToConstantExpressionList(this string values, SqlDbType type) {
            return ("(" + string.Join(", ", (values ?? string.Empty).Split(',').Select(v => ToConstant(v.Trim(), type))) + ")").ToExpression();
        }

        private static string ToConstant(string value, SqlDbType type) {
            if (value == null) {
                return "NULL";
            }
            switch (type) {
            case SqlDbType.BigInt:
            case SqlDbType.Int:
            case SqlDbType.SmallInt:
            case SqlDbType.TinyInt:
            case SqlDbType.Decimal:
            case SqlDbType.Float:
            case SqlDbType.Real:
            case SqlDbType.Money:
            case SqlDbType.SmallMoney:
                return Conversions.ToDecimal(value).ToString(CultureInfo.InvariantCulture);
            case SqlDbType.Bit:
                return Conversions.ToBoolean(value) ? "1" : "0";
            default:
                return value.SydadexSerialize();
            }
        }

        /// <summary>The one sentence of the Sydadex SQL, parsed over the catalogue when one is given.</summary>
        public static SqlStm ParseSingleSentence(this string sydadexSql, ICatalog catalog = null, ParseOptions options = null) {
            Context context = catalog.ToContext(options);
            return context.ParseSingleSentence(context.AplicarSustituciones(sydadexSql));
        }

        /// <summary>The instructions of the Sydadex SQL script.</summary>
        public static IEnumerable<IInstruccion> ToInstructions(this string sydadexSql) {
            return new Context().ParseScript(sydadexSql).SubInstrucciones();
        }
    }

    public static class ExtensionesDeEnumerable {
        public static bool IsNullOrEmpty(this IEnumerable items) {
            return items == null || !items.GetEnumerator().MoveNext();
        }

        public static bool IsNotNullOrEmpty(this IEnumerable items) {
            return !items.IsNullOrEmpty();
        }

        /// <summary>The items, or none for null.</summary>
        public static IEnumerable<T> EmptyIfNull<T>(this IEnumerable<T> items) {
            return items ?? Enumerable.Empty<T>();
        }

        /// <summary>The items that are not null.</summary>
        public static IEnumerable<T> SkipNulls<T>(this IEnumerable<T> items) {
            return items.Where(item => item != null);
        }

        /// <summary>The first item that is not null, or the default.</summary>
        public static T FirstNotNull<T>(this IEnumerable<T> items) {
            return items.EmptyIfNull().SkipNulls().FirstOrDefault();
        }
    }
}
