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
        /// its Sydadex SQL (NULL when it has none); objects as "NAME (Property = value, ...)", lists as "(a, b)". Objects
        /// of the framework with none of these forms throw NotSupportedException.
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
                return ((IExpression)value).SydadexSql() ?? "NULL";
            }
            if (value is bool) {
                return ((bool)value).ToString(CultureInfo.InvariantCulture);
            }
            if (value is DateTime) {
                // Fractions of a second only when there are any, so that the value reads back the same.
                return "'" + ((DateTime)value).ToString("yyyy-MM-dd HH:mm:ss.FFFFFFF", CultureInfo.InvariantCulture) + "'";
            }
            if (value is IFormattable && value.GetType().IsPrimitive || value is decimal) {
                return ((IFormattable)value).ToString(null, CultureInfo.InvariantCulture);
            }
            if (value is ICustomSerialize) {
                return ((ICustomSerialize)value).SerializeAs().SydadexSerialize();
            }
            if (value is Enum || value is Uri || value is FileSystemInfo || value is Guid || value is TimeSpan || value is Version || value is char || value.GetType().IsDefined(typeof(StringWideningAttribute), true)) {
                return (value is FileSystemInfo ? ((FileSystemInfo)value).FullName : value.ToString()).SydadexSerialize();
            }
            string sdlName = value.GetType().NombreSdl();
            if (!string.IsNullOrEmpty(sdlName)) {
                return SerializeObject(sdlName, value);
            }
            if (value is IDictionary) {
                return SerializeDictionary((IDictionary)value);
            }
            if (value is IEnumerable) {
                return "(" + string.Join(", ", Enumerable.Cast<object>((IEnumerable)value).Select(SydadexSerialize)) + ")";
            }
            if (IsPlainObject(value.GetType())) {
                return SerializeObject(value.GetType().FullName, value);
            }
            throw new NotSupportedException(value.GetType().FullName);
        }

        /// <summary>
        /// An object: its name, then each property it writes that has a value (those of the
        /// interface that carries its SDL name, when one does). SdlText reads it back.
        /// </summary>
        private static string SerializeObject(string name, object value) {
            IEnumerable<string> properties = SdlText.Properties(value.GetType())
                .Select(p => new { p.Name, Value = p.GetValue(value) })
                .Where(p => p.Value != null)
                .Select(p => p.Name + " = " + p.Value.SydadexSerialize());
            return name + " (" + string.Join(", ", properties) + ")";
        }

        /// <summary>A class of the programs (not of the framework) that can be made empty and filled, written under its full name.</summary>
        private static bool IsPlainObject(Type type) {
            string space = type.Namespace ?? string.Empty;
            return type.IsClass && !type.IsAbstract && !space.StartsWith("System") && !space.StartsWith("Microsoft")
                && type.GetConstructor(System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.Public | System.Reflection.BindingFlags.NonPublic, null, Type.EmptyTypes, null) != null;
        }
    }
}
