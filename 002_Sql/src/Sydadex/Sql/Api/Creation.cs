using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.IO;
using System.Reflection;
using Microsoft.VisualBasic.CompilerServices;

namespace Sydadex.Sql {
    /// <summary>
    /// Objects made from a type: the program's implementation of an interface, found among the
    /// loaded assemblies, and values converted to the type a property or a job wants. A module, so
    /// that Visual Basic also reaches its members as Sydadex.Sql.CreateFrom.
    /// </summary>
    [StandardModule]
    public static partial class ExtensionesDeType {
        /// <summary>The classes that can be created as the type: itself when it is one, else its implementations in the loaded assemblies.</summary>
        public static IEnumerable<Type> ConcreteTypes(this Type type) {
            if (!type.IsAbstract && !type.IsInterface) {
                return new[] { type };
            }
            return AppDomain.CurrentDomain.GetAssemblies().Where(a => !a.IsDynamic).SelectMany(LoadableTypes)
                .Where(t => !t.IsAbstract && !t.IsInterface && !t.ContainsGenericParameters && IsLoadableAs(t, type)).ToList();
        }

        /// <summary>Whether the class is of the type; false for one whose fields need an assembly that is missing (System.DirectoryServices.AccountManagement under Mono).</summary>
        private static bool IsLoadableAs(Type t, Type type) {
            try {
                return type.IsAssignableFrom(t);
            } catch (TypeLoadException) {
                return false;
            }
        }

        private static IEnumerable<Type> LoadableTypes(Assembly assembly) {
            try {
                return assembly.GetTypes();
            } catch (ReflectionTypeLoadException ex) {
                return ex.Types.Where(t => t != null);
            }
        }

        /// <summary>The class that is created as the type, or null when the program has none.</summary>
        public static Type ConcreteType(this Type type) {
            return type.ConcreteTypes().FirstOrDefault();
        }

        /// <summary>A new object of the type's class, built with the argument when one is given; null when the program has no such class.</summary>
        public static object Create(this Type type, object argument = null) {
            Type concrete = type.ConcreteType();
            if (concrete == null) {
                return null;
            }
            return argument == null ? Activator.CreateInstance(concrete, true) : Activator.CreateInstance(concrete, argument);
        }

        public static bool IsSydadexSerializable(this Type type) {
            return type.EsSerializable();
        }

        /// <summary>
        /// The value as the type: itself when it already is one; an expression from Sydadex SQL text
        /// (or from a value, written as its literal); from an expression, the value, list or object
        /// its text writes as SDL does; a version or an enumeration value from its text; a type written
        /// as text (StringWidening) from its text; an interface from the text of the file, folder or
        /// address that its class is written as (ICustomSerialize: a location); else the value converted.
        /// </summary>
        public static object CreateFrom(this Type type, object value, object argument = null) {
            if (value == null || type.IsInstanceOfType(value)) {
                return value;
            }
            if (typeof(IExpression).IsAssignableFrom(type)) {
                string sql = value as string ?? value.SydadexSerialize();
                Type valueType = type.IsGenericType && type.GetGenericTypeDefinition() == typeof(IExpression<>) ? type.GetGenericArguments()[0] : null;
                return valueType == null ? new SqlExpression(sql) : Activator.CreateInstance(typeof(SqlExpression<>).MakeGenericType(valueType), sql);
            }
            if (value is IExpression) {
                string sql = ((IExpression)value).SydadexSql();
                object read = null;
                if (sql != null && CoreModule.Try(() => SdlText.TryRead(sql, type, out read), false)) {
                    return read;
                }
                value = sql;
            }
            if (type == typeof(string)) {
                return value.ToString();
            }
            if (value is string && type == typeof(FileSystemInfo)) {
                // A folder where one is, or where the text ends with a separator; else a file.
                string path = (string)value;
                type = Directory.Exists(path) || path.EndsWith("/") || path.EndsWith("\\") ? typeof(DirectoryInfo) : typeof(FileInfo);
            }
            if (value is string && (type == typeof(FileInfo) || type == typeof(DirectoryInfo) || type == typeof(Uri))) {
                return type == typeof(FileInfo) ? new FileInfo((string)value) : type == typeof(DirectoryInfo) ? (object)new DirectoryInfo((string)value) : ((string)value).ToUri();
            }
            if (value is string && type == typeof(Version)) {
                return Version.Parse((string)value);
            }
            if (type.IsEnum) {
                return value.ToString().ToEnum(type, null);
            }
            MethodInfo widening = value is string ? type.GetMethods(BindingFlags.Public | BindingFlags.Static)
                .FirstOrDefault(m => m.Name == "op_Implicit" && m.ReturnType == type && m.GetParameters().Single().ParameterType == typeof(string)) : null;
            if (widening != null) {
                return widening.Invoke(null, new[] { value });
            }
            if (value is string && (type.IsInterface || type.IsAbstract)) {
                Uri uri;
                Type written = Uri.TryCreate((string)value, UriKind.Absolute, out uri) && !uri.IsFile ? typeof(Uri) : typeof(FileSystemInfo);
                ConstructorInfo constructor = type.ConcreteTypes().Where(t => typeof(ICustomSerialize).IsAssignableFrom(t)).SelectMany(t => t.GetConstructors())
                    .FirstOrDefault(c => c.GetParameters().Length == 1 && written.IsAssignableFrom(c.GetParameters()[0].ParameterType));
                if (constructor != null) {
                    return constructor.Invoke(new[] { constructor.GetParameters()[0].ParameterType.CreateFrom(value) });
                }
            }
            return Conversions.ChangeType(value, Nullable.GetUnderlyingType(type) ?? type);
        }
    }

    public static partial class ExtensionesDeObject {
        /// <summary>
        /// A copy of the object as SDL would write and read it back: a new object of its class with
        /// each property that is written copied, objects and lists of them copied the same way; a list
        /// whose class is built from its owner (a query's columns) is built from the owner's copy.
        /// </summary>
        public static object SydadexClone(this object value, object owner = null) {
            if (value == null || value is string || value.GetType().IsValueType || value is Type) {
                return value;
            }
            if (value is Array) {
                Array source = (Array)value;
                Array copy = Array.CreateInstance(value.GetType().GetElementType(), source.Length);
                for (int i = 0; i < source.Length; i++) {
                    copy.SetValue(source.GetValue(i).SydadexClone(), i);
                }
                return copy;
            }
            if (value is IList) {
                IList list = (IList)(owner != null && value.GetType().HasConstructorOf(owner.GetType()) ? value.GetType().Create(owner) : Activator.CreateInstance(value.GetType()));
                foreach (object item in (IList)value) {
                    list.Add(item.SydadexClone());
                }
                return list;
            }
            if (!value.GetType().EsSerializable()) {
                return value;
            }
            object result = Activator.CreateInstance(value.GetType(), true);
            foreach (PropertyInfo property in SerializedProperties(value.GetType())) {
                property.SetValue(result, property.GetValue(value).SydadexClone(result));
            }
            return result;
        }

        /// <summary>The properties SDL writes: public, readable and writable (as the class that declares them sees them: a setter private to a base class counts), not marked NoSerialize.</summary>
        internal static IEnumerable<PropertyInfo> SerializedProperties(Type type) {
            return type.GetProperties(BindingFlags.Public | BindingFlags.Instance).Where(p => p.GetIndexParameters().Length == 0)
                .Select(p => p.DeclaringType.GetProperty(p.Name, BindingFlags.Public | BindingFlags.Instance | BindingFlags.DeclaredOnly))
                .Where(p => p.CanRead && p.CanWrite && !p.IsDefined(typeof(NoSerialize), true));
        }
    }
}
