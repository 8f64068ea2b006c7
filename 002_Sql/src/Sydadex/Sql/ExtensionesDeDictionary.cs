using System;
using System.Collections.Generic;
using System.Reflection;
using Microsoft.VisualBasic.CompilerServices;

namespace Sydadex.Sql {
    internal static class ExtensionesDeDictionary {
        /// <summary>
        /// A new T whose writable public properties take the values of the entries with their
        /// names (compared without regard to case), converted to the property's type. Entries
        /// with no such property are ignored.
        /// </summary>
        internal static T SydadexDeserialize<T>(Dictionary<string, object> values) {
            T result = Activator.CreateInstance<T>();
            Dictionary<string, object> byName = new Dictionary<string, object>(values, StringComparer.OrdinalIgnoreCase);
            foreach (PropertyInfo property in typeof(T).GetProperties(BindingFlags.Public | BindingFlags.Instance)) {
                object value;
                if (property.CanWrite && property.GetIndexParameters().Length == 0 && byName.TryGetValue(property.Name, out value)) {
                    property.SetValue(result, value == null ? null : Conversions.ChangeType(value, property.PropertyType));
                }
            }
            return result;
        }
    }
}
