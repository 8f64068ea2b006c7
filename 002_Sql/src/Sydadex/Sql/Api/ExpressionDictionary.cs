using System;
using System.Collections.Generic;

namespace Sydadex.Sql {
    /// <summary>Expressions by name (names compared without regard to case): the variables of a script or job.</summary>
    public class ExpressionDictionary : Dictionary<string, IExpression> {
        public ExpressionDictionary() : base(StringComparer.OrdinalIgnoreCase) {
        }

        /// <summary>Sets the expression of the name, adding the name when it is new.</summary>
        public void AddOrUpdate(string key, IExpression value) {
            this[key] = value;
        }
    }
}
