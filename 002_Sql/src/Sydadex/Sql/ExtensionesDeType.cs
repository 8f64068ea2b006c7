/*
 * Reflection helpers that decide whether a type can be written as SDL and which SDL name it has. A
 * type counts as serializable when it, or an interface found through ResolveSdlType, carries the
 * SDL attribute, or when it is assignable to IDataSource or ISydadexConsulta. NombreSdl reads the
 * attribute's name from the type ResolveSdlType returns. CreatreGenericList builds a List<T> at
 * runtime for a Type that is only known then.
 */
using System;
using System.Linq;
using System.Linq.Expressions;
using System.Collections;
using System.Collections.Generic;
using System.Reflection;
using Sydadex.Sql;
using Sydadex.Sql.DataSources;

namespace Sydadex.Sql
{
    public static partial class ExtensionesDeType
    {
        public static bool EsSerializable(this Type classType)
        {
            if (ResolveSdlType(classType) == null && !EsTipoSydadexSqlEstandar(classType))
            {
                return false;
            }

            return true;
        }

        /// <summary>
        /// True when tipo1 is assignable to tipo2, or when tipo2 derives from tipo1, so
        /// Es(typeof(string), typeof(object)) is true.
        /// </summary>
        public static bool Es(this Type tipo1, Type tipo2)
        {
            if (!tipo2.IsAssignableFrom(tipo1) && !tipo2.IsSubclassOf(tipo1))
            {
                return false;
            }

            return true;
        }

        public static bool EsTipoSydadexSqlEstandar(this Type classType)
        {
            if (Es(classType, typeof(IDataSource)))
            {
                return true;
            }
            if (Es(classType, typeof(ISydadexConsulta)))
            {
                return true;
            }
            return false;
        }

        /// <summary>
        /// Returns "" when neither the type nor its interfaces resolve to an SDL type.
        /// </summary>
        public static string NombreSdl(this Type t)
        {
            var tipo = ResolveSdlType(t);
            if (tipo != null)
            {   
                SDL s = (SDL)tipo.GetCustomAttributes(typeof(SDL), true).SingleOrDefault();
                return s.name;
            }
            return String.Empty;
        }

        /// <summary>
        /// The type's own attribute, inherited ones included, wins. Otherwise each interface is
        /// searched recursively, and SingleOrDefault throws InvalidOperationException when more
        /// than one of them yields an attribute.
        /// </summary>
        internal static SDL FindSdlAttribute(Type type)
        {
            object attribute = type.GetCustomAttributes(typeof(SDL), true).SingleOrDefault();
            if (attribute == null)
            {
                // Intentarlo proponiendo la búsqueda sobre las interfaces heredadas
                return type.GetInterfaces()
                    .Select(i => new { Type = i, SDL = FindSdlAttribute(i) })
                    .Where(ti => ti.SDL != null)
                    .Select(ti => ti.SDL)
                    .SingleOrDefault();
            }
            return (SDL)attribute;
        }

        /// <summary>
        /// Returns the type itself when it carries the attribute. Otherwise it returns the
        /// interface of this type whose own resolution succeeded, not the deeper interface found
        /// inside it.
        /// </summary>
        internal static Type ResolveSdlType(Type type)
        {
            object attribute = type.GetCustomAttributes(typeof(SDL), true).SingleOrDefault();
            if (attribute == null)
            {
                // Intentarlo proponiendo la búsqueda sobre las interfaces heredadas
                return type.GetInterfaces()
                    .Select(i => new { Type = i, Type2 = ResolveSdlType(i) })
                    .Where(ti => ti.Type2 != null)
                    .Select(ti => ti.Type)
                    .SingleOrDefault();
            }
            return type;
        }

        /// <summary>
        /// The values must be enumerable. Add is invoked by reflection for each element, so an
        /// element of the wrong type makes Invoke throw.
        /// </summary>
        public static IList CreatreGenericList(this Type type, object values)
        {
            Type genericListType = typeof(List<>);
            Type specificType = genericListType.MakeGenericType(new Type[]
	        {
		        type
	        });

            var resultObject = Activator.CreateInstance(specificType);
            foreach (var v in ((IEnumerable)values))
            {
                object value = v;

                MethodInfo mi = resultObject.GetType().GetMethod("Add", BindingFlags.Public | BindingFlags.Instance);
                mi.Invoke(resultObject, new object[] { value });
            }

            return (IList)resultObject;
        }
    }
}
