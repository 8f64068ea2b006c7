using System;
using System.Globalization;

namespace Sydadex.Sql {
    public static class ExtensionesDeObject {
        /// <summary>
        /// The value written as a Sydadex SQL literal: NULL for nothing, text in single quotes
        /// (quotes doubled), numbers and dates in the invariant culture, a node or expression as
        /// its Sydadex SQL. Other objects have no literal form here and throw NotSupportedException.
        /// </summary>
        public static string SydadexSerialize(this object value) {
            if (value == null || value is DBNull) {
                return "NULL";
            }
            if (value is string) {
                return "'" + ((string)value).Replace("'", "''") + "'";
            }
            if (value is ScriptNode) {
                return ((ScriptNode)value).SQL();
            }
            if (value is IExpression) {
                return ((IExpression)value).SydadexSql();
            }
            if (value is bool) {
                return ((bool)value).ToString(CultureInfo.InvariantCulture);
            }
            if (value is DateTime) {
                return "'" + ((DateTime)value).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) + "'";
            }
            if (value is IFormattable && value.GetType().IsPrimitive || value is decimal) {
                return ((IFormattable)value).ToString(null, CultureInfo.InvariantCulture);
            }
            throw new NotSupportedException(value.GetType().FullName);
        }
    }
}
