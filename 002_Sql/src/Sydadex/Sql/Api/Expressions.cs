using System;
using System.Collections;
using System.Collections.Generic;
using System.Data;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Text;
using System.Text.RegularExpressions;

namespace Sydadex.Sql {
    /// <summary>
    /// What an expression is, read from its Sydadex SQL: a literal, NULL, a variable (@NAME) or a
    /// business item of its catalogue ([Name]); and its value where that is all it is.
    /// </summary>
    public static partial class ExtensionesDeIExpression {
        private static readonly Regex variableName = new Regex(@"^@\w+$");
        private static readonly Regex bracketedName = new Regex(@"\[([^\]]+)\]");

        private static string Text(IExpression expression) {
            return expression == null ? null : (expression.SydadexSql() ?? string.Empty).Trim();
        }

        public static bool IsNull(this IExpression expression) {
            return string.Equals(Text(expression), "NULL", StringComparison.OrdinalIgnoreCase);
        }

        /// <summary>True for a literal: a quoted text, a number, TRUE or FALSE.</summary>
        public static bool IsConstant(this IExpression expression) {
            object value;
            return TryLiteral(Text(expression), out value);
        }

        /// <summary>True for *, every value.</summary>
        public static bool IsSelectAll(this IExpression expression) {
            return Text(expression) == "*";
        }

        /// <summary>The value of a literal, DBNull for NULL, SelectAll.Value for *; the expression itself otherwise.</summary>
        public static object GetExpressionValue(this IExpression expression) {
            object value;
            if (expression.IsNull()) {
                return DBNull.Value;
            }
            if (expression.IsSelectAll()) {
                return SelectAll.Value;
            }
            return TryLiteral(Text(expression), out value) ? value : expression;
        }

        private static bool TryLiteral(string text, out object value) {
            value = null;
            if (string.IsNullOrEmpty(text)) {
                return false;
            }
            if (text.Length >= 2 && text[0] == '\'' && text[text.Length - 1] == '\'' && !Regex.IsMatch(text.Substring(1, text.Length - 2), "(?<!')'(?!')")) {
                value = text.Substring(1, text.Length - 2).Replace("''", "'");
                return true;
            }
            decimal number;
            if (decimal.TryParse(text, NumberStyles.Number, CultureInfo.InvariantCulture, out number)) {
                value = number;
                return true;
            }
            bool truth;
            if (bool.TryParse(text, out truth)) {
                value = truth;
                return true;
            }
            return false;
        }

        /// <summary>True for a variable alone (@NAME), one of those given when they are given.</summary>
        public static bool IsVariableName(this IExpression expression, ISydadexDictionary<string, IExpression> variables = null) {
            string text = Text(expression);
            return text != null && variableName.IsMatch(text) && (variables == null || variables.ContainsKey(text) || variables.ContainsKey(text.TrimStart('@')));
        }

        /// <summary>The expression the variable stands for among the variables.</summary>
        public static IExpression VariableExpression(this IExpression expression, ISydadexDictionary<string, IExpression> variables) {
            string text = Text(expression);
            return variables.ContainsKey(text) ? variables.Item(text) : variables.Item(text.TrimStart('@'));
        }

        /// <summary>The variables (@NAME) the expression uses.</summary>
        public static IEnumerable<string> SqlVariables(this IExpression expression) {
            return expression == null ? Enumerable.Empty<string>() : expression.Catalog.SqlVariablesEn(expression.SydadexSql());
        }

        /// <summary>
        /// The value of the expression: a literal's, or the value of the expression a variable
        /// stands for. Others need the parser to be computed.
        /// </summary>
        public static object Evaluate(this IExpression expression, ISydadexDictionary<string, IExpression> variables) {
            if (expression == null) {
                return null;
            }
            if (expression.IsVariableName(variables)) {
                return expression.VariableExpression(variables).Evaluate(variables);
            }
            object value = expression.GetExpressionValue();
            if (value is IExpression) {
                throw new NotSupportedException(expression.SydadexSql());
            }
            return value is DBNull ? null : value;
        }

        public static T Evaluate<T>(this IExpression<T> expression, ISydadexDictionary<string, IExpression> variables) {
            object value = ((IExpression)expression).Evaluate(variables);
            return value == null ? default(T) : (T)typeof(T).CreateFrom(value);
        }

        /// <summary>The business item of its catalogue the expression is ([Name] or [Guid]); null otherwise.</summary>
        public static IBusinessItem BusinessItem(this IExpression expression) {
            Match name = bracketedName.Match(Text(expression) ?? string.Empty);
            if (!name.Success || name.Length != Text(expression).Length || expression.Catalog == null) {
                return null;
            }
            return FindItem(expression.Catalog, name.Groups[1].Value);
        }

        public static bool IsBusinessItem(this IExpression expression) {
            return expression.BusinessItem() != null;
        }

        private static IBusinessItem FindItem(ICatalog catalog, string nameOrGuid) {
            return catalog.AllItems().FirstOrDefault(i => string.Equals(i.Guid, nameOrGuid, StringComparison.OrdinalIgnoreCase))
                ?? catalog.AllItems().FirstOrDefault(i => string.Equals(i.Name, nameOrGuid, StringComparison.OrdinalIgnoreCase));
        }

        /// <summary>The Sydadex SQL with each business item named by its Guid, so that renaming it changes nothing.</summary>
        public static string SydadexSqlWithGuids(this IExpression expression) {
            return ReplaceItems(expression, i => i.Guid);
        }

        /// <summary>The Sydadex SQL with each business item named by its name.</summary>
        public static string SydadexSqlWithoutGuids(this IExpression expression) {
            return ReplaceItems(expression, i => i.Name);
        }

        private static string ReplaceItems(IExpression expression, Func<IBusinessItem, string> name) {
            string text = expression?.SydadexSql();
            if (text == null || expression.Catalog == null) {
                return text;
            }
            return bracketedName.Replace(text, m => {
                IBusinessItem item = FindItem(expression.Catalog, m.Groups[1].Value);
                return item == null || string.IsNullOrEmpty(name(item)) ? m.Value : "[" + name(item) + "]";
            });
        }
    }

    public static class ExtensionesDeExpressionDictionary {
        /// <summary>The value of the entry as T (a literal's value, a path from the folder given), or T's default when there is none.</summary>
        public static T GetItem<T>(this ExpressionDictionary dictionary, string name, GenericPathString baseDirectory = null) {
            IExpression expression;
            if (!dictionary.TryGetValue(name, out expression) || expression == null || expression.IsNull()) {
                return default(T);
            }
            object value = expression.GetExpressionValue();
            if (baseDirectory != null && value is string && (typeof(T) == typeof(FileInfo) || typeof(T) == typeof(DirectoryInfo)) && ((string)value).IsRelativePath()) {
                value = Path.Combine(baseDirectory, (string)value);
            }
            return (T)typeof(T).CreateFrom(value);
        }

        /// <summary>Sets the entry to the value written as Sydadex SQL (NULL for nothing).</summary>
        public static void SetItemOrNull(this ExpressionDictionary dictionary, string name, object value) {
            dictionary.AddOrUpdate(name, value.SydadexSerialize().ToExpression());
        }

        public static void RemoveIfExists(this ExpressionDictionary dictionary, string name) {
            dictionary.Remove(name);
        }

        /// <summary>A new T with each property of an entry's name (or of an earlier name, ObsoleteName, that T or its interface gives it) set to the entry's value.</summary>
        public static T ConvertTo<T>(this ExpressionDictionary dictionary) {
            object result = typeof(T).Create(null);
            foreach (PropertyInfo property in typeof(T).GetProperties(BindingFlags.Public | BindingFlags.Instance).Where(p => p.CanWrite)) {
                IExpression expression = null;
                IEnumerable<string> obsoleteNames = new[] { property }.Concat(typeof(T).GetInterfaces().Select(i => i.GetProperty(property.Name))).Where(p => p != null)
                    .SelectMany(p => p.GetCustomAttributes(typeof(ObsoleteName), true).OfType<ObsoleteName>()).Select(o => o.Name);
                if ((dictionary.TryGetValue(property.Name, out expression) || obsoleteNames.Any(n => dictionary.TryGetValue(n, out expression))) && expression != null) {
                    object value = expression.GetExpressionValue();
                    property.SetValue(result, value is DBNull ? null : property.PropertyType.CreateFrom(value));
                }
            }
            return (T)result;
        }

        /// <summary>The entries as the header of a text file: "name: Sydadex SQL" lines between "---" lines.</summary>
        public static string SydadexXmlHeader(this ExpressionDictionary dictionary) {
            StringBuilder header = new StringBuilder();
            header.AppendLine("---");
            foreach (KeyValuePair<string, IExpression> entry in dictionary) {
                header.AppendLine(entry.Key + ": " + (entry.Value == null ? "NULL" : entry.Value.SydadexSql()));
            }
            header.AppendLine("---");
            return header.ToString();
        }

        /// <summary>The Sydadex SQL with each variable of the dictionary (@NAME) put as its value.</summary>
        public static string ApplyValues(this ExpressionDictionary dictionary, ScriptNode query) {
            string sql = ((IInstruccion)query).SentenciaSydadexSql();
            foreach (KeyValuePair<string, IExpression> entry in dictionary.Where(e => e.Value != null)) {
                sql = Regex.Replace(sql, Regex.Escape("@" + entry.Key.TrimStart('@')) + @"\b", m => entry.Value.SydadexSql(), RegexOptions.IgnoreCase);
            }
            return sql;
        }

        /// <summary>Each column of the row as an entry, its value written as Sydadex SQL.</summary>
        public static ExpressionDictionary ToExpressionDictionary(this DataRow row) {
            ExpressionDictionary result = new ExpressionDictionary();
            foreach (DataColumn column in row.Table.Columns) {
                result.AddOrUpdate(column.ColumnName, row[column].SydadexSerialize().ToExpression());
            }
            return result;
        }

        /// <summary>The entries written as "(name = value, ...)" read back.</summary>
        public static ExpressionDictionary ToExpressionDictionary(this string text) {
            ExpressionDictionary result = new ExpressionDictionary();
            string body = (text ?? string.Empty).Trim();
            if (body.StartsWith("(") && body.EndsWith(")")) {
                body = body.Substring(1, body.Length - 2);
            }
            foreach (string part in TopLevelParts(body, ',')) {
                int equals = part.IndexOf('=');
                if (equals > 0) {
                    result.AddOrUpdate(part.Substring(0, equals).Trim(), part.Substring(equals + 1).Trim().ToExpression());
                }
            }
            return result;
        }

        public static ExpressionDictionary UnzipToExpressionDictionary(this string zipped) {
            return zipped.TryUnzip().ToExpressionDictionary();
        }

        /// <summary>The "name: value" lines of a file's header (see YamlHeader) as entries.</summary>
        public static ExpressionDictionary ReadExpressionDictionaryHeader(this string header, GenericPathString baseDirectory = null) {
            ExpressionDictionary result = new ExpressionDictionary();
            foreach (string line in (header ?? string.Empty).Lineas()) {
                int colon = line.IndexOf(':');
                if (colon > 0 && line.Trim() != "---") {
                    result.AddOrUpdate(line.Substring(0, colon).Trim(), line.Substring(colon + 1).Trim().ToExpression());
                }
            }
            return result;
        }

        /// <summary>The parts of the text between the separators that are outside quotes and parentheses.</summary>
        internal static IEnumerable<string> TopLevelParts(string text, char separator) {
            List<string> parts = new List<string>();
            StringBuilder part = new StringBuilder();
            int depth = 0;
            bool quoted = false;
            foreach (char c in text) {
                if (c == '\'') {
                    quoted = !quoted;
                } else if (!quoted && c == '(') {
                    depth++;
                } else if (!quoted && c == ')') {
                    depth--;
                } else if (!quoted && depth == 0 && c == separator) {
                    parts.Add(part.ToString());
                    part.Clear();
                    continue;
                }
                part.Append(c);
            }
            if (part.Length > 0) {
                parts.Add(part.ToString());
            }
            return parts;
        }
    }

    public static partial class ExtensionesDeString {
        private static readonly Regex yamlHeader = new Regex(@"\A\uFEFF?---[ \t]*\r?\n(?<header>.*?)\r?\n---[ \t]*(\r?\n|\z)", RegexOptions.Singleline);

        /// <summary>The header of the text: the lines between a first line "---" and the next "---"; null when it has none.</summary>
        public static string YamlHeader(this string text) {
            Match header = yamlHeader.Match(text ?? string.Empty);
            return header.Success ? header.Groups["header"].Value : null;
        }

        /// <summary>The text after its header.</summary>
        public static string RemoveYamlHeader(this string text) {
            return text == null ? null : yamlHeader.Replace(text, string.Empty, 1);
        }
    }

    public static partial class ExtensionesDeObject {
        /// <summary>A dictionary written as "(name = value, ...)".</summary>
        internal static string SerializeDictionary(IDictionary dictionary) {
            return "(" + string.Join(", ", Enumerable.Cast<object>(dictionary.Keys).Select(k => k + " = " + dictionary[k].SydadexSerialize())) + ")";
        }
    }
}

namespace Sydadex.Sql {
    public static partial class ExtensionesDeIExpression {
        /// <summary>The value of a constant expression (see GetExpressionValue).</summary>
        public static object ConstantValue(this IExpression expression) {
            return expression.GetExpressionValue();
        }
    }

    /// <summary>An instruction whose result is rows: a query.</summary>
    public interface IQueryInstruction : IInstruccion {
    }

    /// <summary>A state the program should never reach.</summary>
    [Serializable()]
    public class NotExpectedException : SydadexException {
        public NotExpectedException() {
        }

        public NotExpectedException(string message) : base(message) {
        }
    }

    /// <summary>A row of a query result whose columns are read as its properties (@row.Name in a template).</summary>
    public class SydadexFila : DynamicObject {
        public SydadexFila(DataRow row) {
            foreach (DataColumn column in row.Table.Columns) {
                Setter(column.ColumnName, row[column] is DBNull ? null : row[column]);
            }
        }
    }
}
