using System;
using System.Collections.Generic;

namespace Sydadex.Sql {
    /// <summary>A variable of a query (@NAME) with the expression it stands for.</summary>
    public interface ISqlVariable {
        string Name { get; set; }
        IExpression Expression { get; set; }
        /// <summary>The SQL type name of its values (int, nvarchar, date...).</summary>
        string DataType { get; set; }
        /// <summary>True when it holds a list of values.</summary>
        bool IsArray { get; set; }
    }

    public class SqlVariable : ISqlVariable {
        public SqlVariable() {
        }

        public SqlVariable(string name, IExpression expression) {
            Name = name;
            Expression = expression;
        }

        public string Name { get; set; }
        public IExpression Expression { get; set; }
        public string DataType { get; set; }
        public bool IsArray { get; set; }
    }

    /// <summary>An expression kept as its Sydadex SQL text, as written or as a value serialised.</summary>
    public class SqlExpression : IExpression {
        private readonly string sydadexSql;

        public SqlExpression(string sydadexSql) {
            this.sydadexSql = sydadexSql;
        }

        public string SydadexSql() {
            return sydadexSql;
        }

        public ICatalog Catalog { get; set; }
        public FilterType FilterType { get; set; }

        public override string ToString() {
            return sydadexSql;
        }
    }

    /// <summary>An expression whose value is of type T.</summary>
    public class SqlExpression<T> : SqlExpression, IExpression<T> {
        public SqlExpression(string sydadexSql) : base(sydadexSql) {
        }
    }

    /// <summary>Sydadex SQL code, as a job or an action holds it.</summary>
    public sealed class SqlString {
        private readonly string code;

        public SqlString(string code) {
            this.code = code;
        }

        public static implicit operator SqlString(string code) {
            return code == null ? null : new SqlString(code);
        }

        public static implicit operator string(SqlString code) {
            return code == null ? null : code.code;
        }

        public override string ToString() {
            return code;
        }
    }

    /// <summary>What a SELECT is parsed with: the variables it may use and whether tables may be cross joined.</summary>
    public class ParseOptions {
        public IEnumerable<ISqlVariable> Variables { get; set; }
        public bool AllowCrossJoins { get; set; }
    }

    /// <summary>Values that can be looked up by key.</summary>
    public interface ISydadexDictionary<TKey, TValue> {
        bool ContainsKey(TKey key);
        TValue Item(TKey key);
    }

    /// <summary>A list of texts.</summary>
    public class StringList : List<string> {
        public StringList() {
        }

        public StringList(IEnumerable<string> items) : base(items) {
        }
    }

    /// <summary>Values by name, names compared without regard to case, as SDL writes a dictionary.</summary>
    public class Dictionary : StringDictionary<object> {
    }

    /// <summary>Comparison operator of a filter predicate. Names of other versions stand for the same value.</summary>
    public enum OperatorType {
        None,
        Equals,
        Equal = Equals,
        EqualTo = Equals,
        Igual = Equals,
        NotEquals,
        NotEqual = NotEquals,
        Different = NotEquals,
        DifferentTo = NotEquals,
        Diferente = NotEquals,
        Distinto = NotEquals,
        GreaterThan,
        More = GreaterThan,
        GreaterThanOrEqualTo,
        GreaterThanOrEqual = GreaterThanOrEqualTo,
        MoreOrEqual = GreaterThanOrEqualTo,
        LessThan,
        Less = LessThan,
        LessThanOrEqualTo,
        LessThanOrEquals = LessThanOrEqualTo,
        LessOrEqual = LessThanOrEqualTo,
        LikePattern,
        NotLikePattern,
        IsNull,
        Is = IsNull,
        IsNotNull,
        IsNot = IsNotNull,
        InList,
        In = InList,
        EqualMultiple = InList,
        OutOfTheList,
        DifferentMultiple = OutOfTheList,
        InSubcquery,
        NotInSubquery,
        InCondition,
        NotInCondition,
        Exists,
        NotExists,
        Between,
        That,
        ThatNot,
        Contains,
        NotContains,
        StartsWith,
        Starts = StartsWith,
        NotStartsWith,
        NotStarts = NotStartsWith,
        EndsWith,
        Ends = EndsWith,
        NotEndsWith,
        NotEnds = NotEndsWith,
        NoInstruction,
        Blank,
        Today,
        Yesterday,
        ThisMonth,
        PreviousMonth,
        ThisYear,
        PreviousYear
    }
}
