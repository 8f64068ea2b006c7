using System;
using System.Collections.Generic;
using System.Data;
using System.Globalization;
using System.Linq;
using System.Text.RegularExpressions;

namespace Sydadex.Sql {
    /// <summary>
    /// What a filter expression is, read from its Sydadex SQL text: predicates joined by AND or OR,
    /// a comparison (left operand, operator, right operand), an expression filtered by a condition.
    /// The reading knows the SQL operators (=, &lt;&gt;, &lt;, &gt;, LIKE, IS NULL, IN, BETWEEN, EXISTS);
    /// the language's own operators are in its grammar table, which the product doesn't ship.
    /// </summary>
    public static partial class ExtensionesDeIExpression {
        private static readonly Regex aggregate = new Regex(@"^\s*(SUM|COUNT|COUNT_BIG|AVG|MIN|MAX|STDEV|STDEVP|VAR|VARP)\s*\(", RegexOptions.IgnoreCase);

        /// <summary>
        /// Each character of the text with the depth in parentheses it leaves, and whether it belongs to a quoted
        /// text or a bracketed name.
        /// </summary>
        private static IEnumerable<(char C, int Depth, bool Literal)> Scan(string text) {
            int depth = 0;
            bool quoted = false, bracketed = false;
            foreach (char c in text) {
                bool literal = quoted || bracketed || c == '\'' || c == '[';
                if (quoted) {
                    quoted = c != '\'';
                } else if (bracketed) {
                    bracketed = c != ']';
                } else if (c == '\'') {
                    quoted = true;
                } else if (c == '[') {
                    bracketed = true;
                } else if (c == '(') {
                    depth++;
                } else if (c == ')') {
                    depth--;
                }
                yield return (c, depth, literal);
            }
        }

        /// <summary>The positions of the text at its top level: outside quotes, brackets and parentheses.</summary>
        private static bool[] TopLevel(string text) {
            return Scan(text).Select(s => !s.Literal && s.C != '(' && s.C != ')' && s.Depth == 0).ToArray();
        }

        /// <summary>The text without parentheses that enclose all of it.</summary>
        private static string Unwrap(string text) {
            text = (text ?? string.Empty).Trim();
            while (text.StartsWith("(") && text.EndsWith(")") && Balanced(text.Substring(1, text.Length - 2))) {
                text = text.Substring(1, text.Length - 2).Trim();
            }
            return text;
        }

        private static bool Balanced(string text) {
            List<(char C, int Depth, bool Literal)> scan = Scan(text).ToList();
            return scan.All(s => s.Depth >= 0) && scan.LastOrDefault().Depth == 0;
        }

        /// <summary>The matches of the pattern that start and end at the top level of the text.</summary>
        private static IEnumerable<Match> TopLevelMatches(string text, Regex pattern) {
            bool[] top = TopLevel(text);
            return Enumerable.Cast<Match>(pattern.Matches(text)).Where(m => m.Length > 0 && top[m.Index] && top[m.Index + m.Length - 1]);
        }

        private static IExpression Part(IExpression whole, string text) {
            return text == null ? null : new SqlExpression(Unwrap(text)) { Catalog = whole.Catalog };
        }

        // ---- predicates joined by AND or OR

        private static readonly Regex andOr = new Regex(@"\b(AND|OR)\b", RegexOptions.IgnoreCase);

        /// <summary>The AND and OR that join predicates (the AND of a BETWEEN left out).</summary>
        private static List<Match> Joins(string text) {
            List<Match> joins = new List<Match>();
            bool between = false;
            foreach (Match m in TopLevelMatches(text, new Regex(@"\b(AND|OR|BETWEEN)\b", RegexOptions.IgnoreCase))) {
                if (m.Value.Equals("BETWEEN", StringComparison.OrdinalIgnoreCase)) {
                    between = true;
                } else if (between && m.Value.Equals("AND", StringComparison.OrdinalIgnoreCase)) {
                    between = false;
                } else {
                    joins.Add(m);
                }
            }
            return joins;
        }

        /// <summary>True for two or more predicates joined by AND or OR.</summary>
        public static bool IsMultiPredicate(this IExpression expression) {
            return expression != null && (expression is IMultiPredicate || Joins(Unwrap(Text(expression))).Count > 0);
        }

        /// <summary>True for predicates joined by OR.</summary>
        public static bool IsMultiPredicateOr(this IExpression expression) {
            IMultiPredicate multi = expression as IMultiPredicate;
            if (multi != null) {
                return !multi.IsAnd;
            }
            List<Match> joins = expression == null ? new List<Match>() : Joins(Unwrap(Text(expression)));
            return joins.Count > 0 && joins[0].Value.Equals("OR", StringComparison.OrdinalIgnoreCase);
        }

        /// <summary>The predicates joined (the expression itself when it is one predicate).</summary>
        public static IEnumerable<IExpression> PredicateList(this IExpression expression) {
            if (expression == null) {
                return Enumerable.Empty<IExpression>();
            }
            string text = Unwrap(Text(expression));
            List<IExpression> parts = new List<IExpression>();
            int start = 0;
            foreach (Match join in Joins(text)) {
                parts.Add(Part(expression, text.Substring(start, join.Index - start)));
                start = join.Index + join.Length;
            }
            if (start == 0) {
                return new[] { expression };
            }
            parts.Add(Part(expression, text.Substring(start)));
            return parts;
        }

        /// <summary>The predicates as readable text: without Guids, each joined to the first by its AND or OR.</summary>
        public static string NormalizarPorElPrimerFiltro(this IExpression expression) {
            string union = expression.IsMultiPredicateOr() ? " OR " : " AND ";
            return string.Join(union, expression.PredicateList().Select(p => Regex.Replace(p.SydadexSqlWithoutGuids() ?? string.Empty, @"\s+", " ").Trim()));
        }

        // ---- one comparison

        private class Comparison {
            public string Left;
            public OperatorType Operator;
            public string Right;
        }

        private static readonly Regex operators = new Regex(
            @"\bNOT\s+BETWEEN\b|\bBETWEEN\b|\bNOT\s+IN\b|\bIN\b|\bNOT\s+LIKE\b|\bLIKE\b|\bIS\s+NOT\s+NULL\b|\bIS\s+NULL\b|\bNOT\s+EXISTS\b|\bEXISTS\b|<>|!=|>=|<=|=|>|<",
            RegexOptions.IgnoreCase);

        private static Comparison ReadComparison(IExpression expression) {
            if (expression == null || expression is IMultiPredicate) {
                return null;
            }
            string text = Unwrap(Text(expression));
            if (Joins(text).Count > 0) {
                return null;
            }
            Match op = TopLevelMatches(text, operators).FirstOrDefault();
            if (op == null) {
                return null;
            }
            string word = Regex.Replace(op.Value.ToUpperInvariant(), @"\s+", " ");
            string left = text.Substring(0, op.Index).Trim();
            string right = text.Substring(op.Index + op.Length).Trim();
            bool subquery = Regex.IsMatch(Unwrap(right), @"^SELECT\b", RegexOptions.IgnoreCase);
            OperatorType type;
            switch (word) {
            case "=": type = OperatorType.Equals; break;
            case "<>":
            case "!=": type = OperatorType.NotEquals; break;
            case ">": type = OperatorType.GreaterThan; break;
            case ">=": type = OperatorType.GreaterThanOrEqualTo; break;
            case "<": type = OperatorType.LessThan; break;
            case "<=": type = OperatorType.LessThanOrEqualTo; break;
            case "LIKE": type = OperatorType.LikePattern; break;
            case "NOT LIKE": type = OperatorType.NotLikePattern; break;
            case "IS NULL": type = OperatorType.IsNull; break;
            case "IS NOT NULL": type = OperatorType.IsNotNull; break;
            case "IN": type = subquery ? OperatorType.InSubcquery : OperatorType.InList; break;
            case "NOT IN": type = subquery ? OperatorType.NotInSubquery : OperatorType.OutOfTheList; break;
            case "EXISTS": type = OperatorType.Exists; break;
            case "NOT EXISTS": type = OperatorType.NotExists; break;
            case "BETWEEN": type = OperatorType.Between; break;
            default: return null;
            }
            if ((type == OperatorType.Exists || type == OperatorType.NotExists) ? left.Length > 0 : left.Length == 0) {
                return null;
            }
            return new Comparison { Left = left.Length == 0 ? null : left, Operator = type, Right = right.Length == 0 ? null : right };
        }

        /// <summary>True for one comparison (a predicate) or predicates joined by AND or OR.</summary>
        public static bool IsPredicate(this IExpression expression) {
            return ReadComparison(expression) != null || expression.IsMultiPredicate();
        }

        /// <summary>The operand left of the comparison's operator, or null.</summary>
        public static IExpression LeftOperand(this IExpression expression) {
            Comparison comparison = ReadComparison(expression);
            return comparison == null ? null : Part(expression, comparison.Left);
        }

        /// <summary>The operator of the comparison, None when it is none.</summary>
        public static OperatorType PredicateOperator(this IExpression expression) {
            Comparison comparison = ReadComparison(expression);
            return comparison == null ? OperatorType.None : comparison.Operator;
        }

        /// <summary>The operand right of the comparison's operator, or null (IS NULL has none).</summary>
        public static IExpression RightOperand(this IExpression expression) {
            Comparison comparison = ReadComparison(expression);
            return comparison == null ? null : Part(expression, comparison.Right);
        }

        public static bool IsPredicateBetween(this IExpression expression) {
            return expression.PredicateOperator() == OperatorType.Between;
        }

        private static string[] BetweenBounds(IExpression expression) {
            Comparison comparison = ReadComparison(expression);
            if (comparison == null || comparison.Operator != OperatorType.Between) {
                return null;
            }
            Match and = TopLevelMatches(comparison.Right, andOr).FirstOrDefault();
            return and == null ? null : new[] { comparison.Right.Substring(0, and.Index), comparison.Right.Substring(and.Index + and.Length) };
        }

        /// <summary>The lower bound of a BETWEEN.</summary>
        public static IExpression RightOperandBetween1(this IExpression expression) {
            string[] bounds = BetweenBounds(expression);
            return bounds == null ? null : Part(expression, bounds[0]);
        }

        /// <summary>The upper bound of a BETWEEN.</summary>
        public static IExpression RightOperandBetween2(this IExpression expression) {
            string[] bounds = BetweenBounds(expression);
            return bounds == null ? null : Part(expression, bounds[1]);
        }

        /// <summary>True for a comparison with a condition (That, ThatNot).</summary>
        public static bool IsPredicateThat(this IExpression expression) {
            OperatorType type = expression.PredicateOperator();
            return type == OperatorType.That || type == OperatorType.ThatNot;
        }

        /// <summary>The condition of a That comparison.</summary>
        public static IExpression PredicateThat(this IExpression expression) {
            return expression.IsPredicateThat() ? expression.RightOperand() : null;
        }

        /// <summary>True for IN or NOT IN a subquery.</summary>
        public static bool IsPredicateInSubquery(this IExpression expression) {
            OperatorType type = expression.PredicateOperator();
            return type == OperatorType.InSubcquery || type == OperatorType.NotInSubquery;
        }

        /// <summary>The subquery of an IN (SELECT ...).</summary>
        public static IExpression InSubquery(this IExpression expression) {
            return expression.IsPredicateInSubquery() ? expression.RightOperand() : null;
        }

        /// <summary>True for IN or NOT IN a list of values.</summary>
        public static bool IsPredicateIn(this IExpression expression) {
            OperatorType type = expression.PredicateOperator();
            return type == OperatorType.InList || type == OperatorType.OutOfTheList;
        }

        /// <summary>True for a text comparison (contains, starts or ends with) against a list of values.</summary>
        public static bool IsStringComparisionListPredicate(this IExpression expression) {
            OperatorType type = expression.PredicateOperator();
            return (type >= OperatorType.Contains && type <= OperatorType.NotEndsWith) && Unwrap(Text(expression.RightOperand())) != Text(expression.RightOperand());
        }

        /// <summary>The values of the list the comparison's right operand is: (a, b, c).</summary>
        public static IEnumerable<IExpression> ExpressionListItems(this IExpression expression) {
            IExpression right = expression.RightOperand();
            if (right == null) {
                return Enumerable.Empty<IExpression>();
            }
            string list = Text(right);
            return ExtensionesDeExpressionDictionary.TopLevelParts(list, ',').Select(item => Part(expression, item)).ToList();
        }

        // ---- an expression filtered by a condition

        /// <summary>
        /// The parts of "expression FILTERTYPE (condition)" where FILTERTYPE names a filter type,
        /// as the program's filtered expressions write themselves; null when the expression is no such.
        /// </summary>
        private static Tuple<string, FilterType, string> ReadFilter(IExpression expression) {
            if (expression == null) {
                return null;
            }
            string text = Text(expression);
            foreach (Match m in TopLevelMatches(text, new Regex(@"\b[A-Za-z]+\b"))) {
                FilterType type;
                if (Enum.TryParse(m.Value, false, out type) && type != FilterType.None && m.Index > 0) {
                    string condition = text.Substring(m.Index + m.Length).Trim();
                    if (condition.StartsWith("(") && Unwrap(condition) != condition.Trim()) {
                        return Tuple.Create(Unwrap(text.Substring(0, m.Index)), type, Unwrap(condition));
                    }
                }
            }
            return null;
        }

        /// <summary>The condition that filters the expression, or null.</summary>
        public static IExpression ExpressionFilter(this IExpression expression) {
            Tuple<string, FilterType, string> filter = ReadFilter(expression);
            return filter == null ? null : Part(expression, filter.Item3);
        }

        /// <summary>The expression that the condition filters, or null when it is filtered by none.</summary>
        public static IExpression ExpressionFiltered(this IExpression expression) {
            Tuple<string, FilterType, string> filter = ReadFilter(expression);
            return filter == null ? null : Part(expression, filter.Item1);
        }

        /// <summary>How the expression is filtered: None when it is not.</summary>
        public static FilterType ExpressionFilterType(this IExpression expression) {
            Tuple<string, FilterType, string> filter = ReadFilter(expression);
            return filter == null ? FilterType.None : filter.Item2;
        }

        // ---- values

        /// <summary>True for an aggregate (SUM, COUNT...), or a variable that stands for one.</summary>
        public static bool IsMeasure(this IExpression expression, ISydadexDictionary<string, IExpression> variables = null) {
            if (expression == null) {
                return false;
            }
            if (variables != null && expression.IsVariableName(variables)) {
                return expression.VariableExpression(variables).IsMeasure(variables);
            }
            return aggregate.IsMatch(Unwrap(Text(expression)));
        }

        /// <summary>The .NET format its values are shown with: a literal's type's, a variable's expression's, N0 for a measure; null otherwise.</summary>
        public static string DefaultStringFormat(this IExpression expression, ISydadexDictionary<string, IExpression> variables = null) {
            if (expression == null) {
                return null;
            }
            if (variables != null && expression.IsVariableName(variables)) {
                return expression.VariableExpression(variables).DefaultStringFormat(variables);
            }
            if (expression.IsConstant()) {
                object value = expression.GetExpressionValue();
                return value is decimal && (decimal)value == decimal.Truncate((decimal)value) ? "N0" : value.GetType().DefaultStringFormat();
            }
            return expression.IsMeasure(variables) ? "N0" : null;
        }

        /// <summary>True when the expression uses variables (@NAME).</summary>
        public static bool IsUsingSqlVariables(this IExpression expression) {
            return expression != null && Regex.IsMatch(expression.SydadexSql() ?? string.Empty, @"@\w+");
        }

        /// <summary>The value as text in the format ({0:N2}, or a .NET format): a literal's value, NULL, * for all; the expression's text otherwise.</summary>
        public static string ValorToString(this IExpression expression, string format) {
            if (expression == null || expression.IsNull()) {
                return "NULL";
            }
            if (expression.IsSelectAll()) {
                return "*";
            }
            if (!expression.IsConstant()) {
                return expression.SydadexSqlWithoutGuids();
            }
            object value = expression.GetExpressionValue();
            if (string.IsNullOrEmpty(format)) {
                return Convert.ToString(value, CultureInfo.CurrentCulture);
            }
            return format.Contains("{") ? string.Format(CultureInfo.CurrentCulture, format, value) : string.Format(CultureInfo.CurrentCulture, "{0:" + format + "}", value);
        }

        /// <summary>The Sydadex SQL with business items named by their names, and by their Guids only where two share a name.</summary>
        public static string SydadexSqlWithoutUnnecessaryGuids(this IExpression expression) {
            string text = expression == null ? null : expression.SydadexSql();
            if (text == null || expression.Catalog == null) {
                return text;
            }
            List<IBusinessItem> items = expression.Catalog.AllItems().ToList();
            return bracketedName.Replace(text, m => {
                IBusinessItem item = FindItem(expression.Catalog, m.Groups[1].Value);
                bool unique = item != null && items.Count(i => string.Equals(i.Name, item.Name, StringComparison.OrdinalIgnoreCase)) == 1;
                return item == null ? m.Value : "[" + (unique ? item.Name : item.Guid) + "]";
            });
        }

        /// <summary>The expression with the references ([old name]) renamed as the dictionary says.</summary>
        public static IExpression Rename(this IExpression expression, StringDictionary<string> references) {
            string text = expression.SydadexSql();
            if (text == null || references == null || references.Count == 0) {
                return expression;
            }
            string renamed = bracketedName.Replace(text, m => references.ContainsKey(m.Groups[1].Value) ? "[" + references[m.Groups[1].Value] + "]" : m.Value);
            return new SqlExpression(renamed) { Catalog = expression.Catalog, FilterType = expression.FilterType };
        }

        /// <summary>A name for a column of the expression: its business item's name, or its text without brackets.</summary>
        public static string AutomaticNameForColumn(this IExpression expression, ICatalog catalog, ISydadexDictionary<string, IExpression> variables = null) {
            IBusinessItem item = expression.BusinessItem();
            if (item != null) {
                return item.Name;
            }
            string text = catalog == null ? expression.SydadexSql() : expression.SydadexSqlWithoutGuids();
            return Regex.Replace(text ?? string.Empty, @"[\[\]]", string.Empty).Trim();
        }

        /// <summary>The expression with each variable it uses (@NAME) that the variables hold put as its expression.</summary>
        public static IExpression Simplify(this IExpression expression, ISydadexDictionary<string, IExpression> variables) {
            if (expression == null || variables == null || !expression.IsUsingSqlVariables()) {
                return expression;
            }
            if (expression.IsVariableName(variables)) {
                return expression.VariableExpression(variables).Simplify(variables);
            }
            string text = Regex.Replace(expression.SydadexSql(), @"@\w+", m => {
                string name = m.Value;
                IExpression value = variables.ContainsKey(name) ? variables.Item(name) : variables.ContainsKey(name.TrimStart('@')) ? variables.Item(name.TrimStart('@')) : null;
                return value == null ? name : "(" + value.SydadexSql() + ")";
            });
            return new SqlExpression(text) { Catalog = expression.Catalog, FilterType = expression.FilterType };
        }

        /// <summary>The value of the expression as T (see Evaluate).</summary>
        public static T Evaluate<T>(this IExpression expression, ISydadexDictionary<string, IExpression> variables) {
            object value = expression.Evaluate(variables);
            return value == null ? default(T) : (T)typeof(T).CreateFrom(value);
        }

        /// <summary>The value of the expression for the row: a column's ([Name] or @Name) value, or as Evaluate gives it.</summary>
        public static object Evaluate(this IExpression expression, DataRow row, ISydadexDictionary<string, IExpression> variables) {
            string text = Unwrap(Text(expression) ?? string.Empty).Trim('[', ']').TrimStart('@');
            if (row != null && text.Length > 0 && row.Table.Columns.Contains(text)) {
                return row[text] is DBNull ? null : row[text];
            }
            return expression.Evaluate(variables);
        }
    }

    public static partial class ExtensionesDeCatalogo {
        /// <summary>The Sydadex SQL with each business item of the catalogue named by its Guid.</summary>
        public static string AddGuids(this ICatalog catalog, string sydadexSql) {
            return sydadexSql.ToExpression(catalog).SydadexSqlWithGuids();
        }
    }

    public static partial class ExtensionesDeCollections {
        /// <summary>True for a column computed from an expression: one that is no business item alone.</summary>
        public static bool IsCalculated(this ISydadexColumn column) {
            return column.Expression != null && !column.Expression.IsBusinessItem();
        }
    }
}

namespace Sydadex.Sql {
    public static partial class ExtensionesDeString {
        /// <summary>The catalogue of the variables' holder when it shares one (an ISharedContext), or null.</summary>
        private static ICatalog CatalogOf(ISydadexDictionary<string, IExpression> context) {
            ISharedContext shared = context as ISharedContext;
            return shared == null ? null : shared.Catalog;
        }

        /// <summary>The one sentence of the Sydadex SQL, parsed over the catalogue of the context when it shares one.</summary>
        public static SqlStm ParseSingle(this string sydadexSql, ISydadexDictionary<string, IExpression> context) {
            return sydadexSql.ParseSingleSentence(CatalogOf(context));
        }

        /// <summary>The instructions of the Sydadex SQL script, parsed over the catalogue of the context when it shares one.</summary>
        public static IEnumerable<IInstruccion> Parse(this string sydadexSql, ISydadexDictionary<string, IExpression> context) {
            Context parser = CatalogOf(context).ToContext(null);
            return parser.ParseScript(parser.AplicarSustituciones(sydadexSql)).SubInstrucciones();
        }
    }
}
