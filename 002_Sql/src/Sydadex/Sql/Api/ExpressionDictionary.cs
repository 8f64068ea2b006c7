using System;
using System.Collections.Generic;

namespace Sydadex.Sql {
    /// <summary>Values by name, names compared without regard to case.</summary>
    public class StringDictionary<T> : Dictionary<string, T> {
        public StringDictionary() : base(StringComparer.OrdinalIgnoreCase) {
        }
    }

    /// <summary>Expressions by name: the variables of a script or job.</summary>
    public class ExpressionDictionary : StringDictionary<IExpression>, ISydadexDictionary<string, IExpression> {
        IExpression ISydadexDictionary<string, IExpression>.Item(string key) {
            IExpression value;
            return TryGetValue(key, out value) ? value : null;
        }

        /// <summary>Sets the expression of the name, adding the name when it is new.</summary>
        public void AddOrUpdate(string key, IExpression value) {
            this[key] = value;
        }
    }

    /// <summary>An object that finishes setting itself up once all its properties are read.</summary>
    public interface IInitialize {
        void Initialize();
    }
}
