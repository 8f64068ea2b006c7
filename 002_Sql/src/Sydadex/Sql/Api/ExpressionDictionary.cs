using System;
using System.Collections.Generic;

namespace Sydadex.Sql {
    /// <summary>Values by name, names compared without regard to case.</summary>
    public class StringDictionary<T> : Dictionary<string, T> {
        public StringDictionary() : base(StringComparer.OrdinalIgnoreCase) {
        }

        /// <summary>Sets the value of the key, adding the key when it is new.</summary>
        public void AddOrUpdate(string key, T value) {
            this[key] = value;
        }

        /// <summary>Sets the value of the key, adding the key when it is new.</summary>
        public void AddOrUpdateItem(string key, T value) {
            this[key] = value;
        }
    }

    /// <summary>Expressions by name: the variables of a script or job.</summary>
    public class ExpressionDictionary : StringDictionary<IExpression>, ISydadexDictionary<string, IExpression> {
        IExpression ISydadexDictionary<string, IExpression>.Item(string key) {
            IExpression value;
            return TryGetValue(key, out value) ? value : null;
        }

        /// <summary>Sets the expression of the name, adding the name when it is new.</summary>
        public new void AddOrUpdate(string key, IExpression value) {
            this[key] = value;
        }

        /// <summary>The value of each expression, its variables taken from the dictionary given (a job's engine).</summary>
        public StringDictionary<object> Evaluate(ISydadexDictionary<string, IExpression> variables) {
            var values = new StringDictionary<object>();
            foreach (KeyValuePair<string, IExpression> item in this) {
                values[item.Key] = item.Value == null ? null : item.Value.Evaluate(variables);
            }
            return values;
        }
    }

    /// <summary>An object that finishes setting itself up once all its properties are read.</summary>
    public interface IInitialize {
        void Initialize();
    }
}
