using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Globalization;

namespace Sydadex.Sql {
    public static partial class ExtensionesDeObject {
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
            if (value is ICustomSerialize) {
                return ((ICustomSerialize)value).SerializeAs().SydadexSerialize();
            }
            if (value is Enum || value is Uri || value is FileSystemInfo || value.GetType().IsDefined(typeof(StringWideningAttribute), true)) {
                return (value is FileSystemInfo ? ((FileSystemInfo)value).FullName : value.ToString()).SydadexSerialize();
            }
            string sdlName = value.GetType().NombreSdl();
            if (!string.IsNullOrEmpty(sdlName)) {
                // An SDL object: its name, then each property it writes that has a value.
                IEnumerable<string> properties = SerializedProperties(value.GetType())
                    .Select(p => new { p.Name, Value = p.GetValue(value) })
                    .Where(p => p.Value != null)
                    .Select(p => p.Name + " = " + p.Value.SydadexSerialize());
                return sdlName + " (" + string.Join(", ", properties) + ")";
            }
            if (value is IDictionary) {
                return SerializeDictionary((IDictionary)value);
            }
            if (value is IEnumerable) {
                return "(" + string.Join(", ", Enumerable.Cast<object>((IEnumerable)value).Select(SydadexSerialize)) + ")";
            }
            throw new NotSupportedException(value.GetType().FullName);
        }
    }
}
