using Microsoft.CSharp.RuntimeBinder;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Linq.Expressions;
using System.Dynamic;
using System.Reflection;
using System.Collections;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;

namespace Sydadex.Sql
{
    /// <summary>
    /// Objeto con extensiones que permite ser manipulado en tiempo de ejecución y que es coherente con la serialización y deserialización.
    /// </summary>
    public partial class DynamicObject : System.Dynamic.DynamicObject
    {
        private readonly Dictionary<string, object> _members;

        /// <summary>The object whose properties this one's lookups fall back to.</summary>
        internal DynamicObject Parent { get; private set; }

        /// <summary>
        /// Inicializa una nueva instancia de la clase <see cref="DynamicObject"/>.
        /// </summary>
        public DynamicObject()
        {
            // The comparer makes member names case-insensitive, so "Name" and "name" refer to the
            // same stored value.
            _members = new Dictionary<string, object>(System.StringComparer.CurrentCultureIgnoreCase);
        }

        /// <summary>
        /// Asigna un valor a una propiedad
        /// </summary>
        /// <param name="name">Nombre de la propiedad</param>
        /// <param name="value">Valor para la propiedad.</param>
        public void Setter(string name, object value)
        {
            // Goes through the C# runtime binder, so a real property with that name is set before
            // TrySetMember falls back to the member dictionary.
            CallSiteBinder binder = Microsoft.CSharp.RuntimeBinder.Binder.SetMember(
                CSharpBinderFlags.None,
                name,
                this.GetType(),
                new List<CSharpArgumentInfo>
                {
                    CSharpArgumentInfo.Create(CSharpArgumentInfoFlags.None, null),
                    CSharpArgumentInfo.Create(CSharpArgumentInfoFlags.None, null)
                });
            var site = CallSite<Func<CallSite, object, object, object>>.Create(binder);
            site.Target(site, this, value);
        }

        /// <summary>
        /// Indica si existe alguna propiedad con el nombre dado
        /// </summary>
        /// <param name="name">Nombre de la propiedad a verificar</param>
        /// <returns>True si la propiedad existe, en caso contrario False.</returns>
        public bool ExistsProperty(string name)
        {
            // A local dynamic member answers at once, without walking the parent chain.
            if (_members.ContainsKey(name))
            {
                return true;
            }

            // Getter throws when no object in the chain has the name, and any exception is taken
            // to mean the property is absent.
            try
            {
                Getter(name);
                return true;
            }
            catch (Exception)
            {
                return false;
            }
        }

        /// <summary>
        /// Regresa un enumerador de String. Cada String es el nombre de una propiedad dinámica que pertenece a este objeto.
        /// </summary>
        /// <returns>Lista de propiedades</returns>
        public IEnumerable<string> Properties()
        {
            // Returns a copy of the keys, so changing members while iterating does not break the
            // enumeration. Only dynamic members are listed, not declared properties.
            return _members.Select(c => c.Key).ToList();
        }

        /// <summary>
        /// Obtiene un valor de una propiedad dinámica, buscándola también en los objetos padre.
        /// </summary>
        /// <param name="name">Nombre de la propiedad dinámica.</param>
        /// <returns>Valor de la propiedad; null / nothing si la propiedad existe pero no tiene valor.</returns>
        /// <exception cref="SydadexException">Si no se encuentra la propiedad.</exception>
        public object Getter(string name)
        {
            bool encontrado = false;

            DynamicObject obj;

            object valor = null;

            obj = this;

            // Lookup walks this object and then each Parent. A declared property is checked before
            // the dynamic members of the same object.
            while (obj != null)
            {
                // Property names are compared ordinal after upper-casing, so the match ignores
                // case. Write-only properties are skipped.
                MethodInfo propiedad = obj.GetType().GetProperties().Where(c => string.CompareOrdinal(c.Name.ToUpperInvariant(), name.ToUpperInvariant()) == 0 & c.GetGetMethod() != null).Select(c => c.GetGetMethod()).FirstOrDefault();

                if (propiedad != null)
                {
                    encontrado = true;
                    valor = propiedad.Invoke(obj, null);
                }
                else if (obj._members.ContainsKey(name))
                {
                    encontrado = true;
                    valor = obj._members[name];
                }
                // A null value does not stop the search, and lookup continues in the parent. For
                // example, if a child holds X = null and its parent holds X = 5, the result is 5.
                if (valor != null)
                {
                    return valor;
                }
                obj = obj.Parent;
            }
            // If the name was found somewhere but every value was null, the result is null rather
            // than an exception.
            if (encontrado)
                return null;
            else
                throw new SydadexException(string.Format("No se encontró la propiedad '{0}' en el objeto o sus parents.", name));
        }

        /// <exclude />
        public override bool TryGetMember(GetMemberBinder binder, out object result)
        {
            // Always reports success; a missing member surfaces as the SydadexException from
            // Getter instead of a binder error.
            result = Getter(binder.Name);
            return true;
        }

        /// <exclude />
        public override bool TrySetMember(SetMemberBinder binder, object value)
        {
            // The base implementation returns false, so every assignment is stored in _members.
            bool ok = base.TrySetMember(binder, value);
            if (!ok)
            {
                if (_members.ContainsKey(binder.Name))
                {
                    _members[binder.Name] = value;
                }
                else
                {
                    _members.Add(binder.Name, value);
                }
            }
            // Assigning a DynamicObject links it to this object as its parent, which lets the
            // child's lookups reach this object's properties.
            if (value is DynamicObject)
            {
                ((DynamicObject)value).SetParent(this);
            }
            return true;
        }

        internal void SetParent(object obj)
        {
            // The first parent is kept. A later assignment to another owner does not replace it.
            if (Parent == null & obj is DynamicObject)
            {
                Parent = ((DynamicObject)(obj));
            }
        }

        /// <exclude />
        public override string ToString()
        {
            // Types that have an SDL name serialize themselves; all others fall back to the
            // default type name.
            if (!string.IsNullOrEmpty(this.GetType().NombreSdl()))
            {
                return this.SydadexSerialize();
            }
            return base.ToString();
        }

    }

}
