using System;
using System.Reflection;

namespace Sydadex.Sql {
    /// <summary>How an SDL-named type is written and read back.</summary>
    [Flags]
    public enum SerializationModes {
        Default = 0,
        Standard = 1,
        Database = 2,
        JSON = 4,
        XmlOnly = 8,
        Preserve = 16,
        OnlyProperties = 32,
        Direct = 64,
        Inline = 128,
        OneLine = 256,
        RequiresInternalHandler = 512
    }

    /// <summary>Gives a type or member its name in SDL, the Sydadex serialisation language.</summary>
    [AttributeUsage(AttributeTargets.All, Inherited = true)]
    public sealed class SDL : Attribute {
        internal readonly string name;

        public SDL(string name) : this(name, SerializationModes.Default) {
        }

        public SDL(string name, SerializationModes modes) {
            this.name = name;
            Modes = modes;
        }

        public string Name {
            get { return name; }
        }

        public SerializationModes Modes { get; }
    }

    /// <summary>Marks a property that SDL serialisation leaves out.</summary>
    [AttributeUsage(AttributeTargets.All)]
    public sealed class NoSerialize : Attribute {
    }

    /// <summary>Marks the property that holds an object's content, and the types that content may be.</summary>
    [AttributeUsage(AttributeTargets.All, AllowMultiple = true)]
    public sealed class Content : Attribute {
        public Content(params Type[] types) {
            Types = types;
        }

        public Type[] Types { get; }
    }

    /// <summary>
    /// A text that describes a member (an enumeration value's SQL or markup, a property's caption):
    /// written out, or the name of a static string property of a resource class.
    /// </summary>
    [AttributeUsage(AttributeTargets.All)]
    public class DescriptionAttribute : Attribute {
        private readonly string text;
        private readonly Type resourceType;

        public DescriptionAttribute(string text) {
            this.text = text;
        }

        public DescriptionAttribute(Type resourceType, string resourceName) {
            this.resourceType = resourceType;
            text = resourceName;
        }

        public DescriptionAttribute(string resourceName, Type resourceType) : this(resourceType, resourceName) {
        }

        /// <summary>A description that also gives the member a short code (a language's two letters).</summary>
        public DescriptionAttribute(string code, Type resourceType, string resourceName) : this(resourceType, resourceName) {
            Code = code;
        }

        public string Code { get; }

        /// <summary>The text, read from the resource class when the attribute names one.</summary>
        public string Description {
            get {
                if (resourceType == null) {
                    return text;
                }
                PropertyInfo property = resourceType.GetProperty(text, BindingFlags.Public | BindingFlags.NonPublic | BindingFlags.Static);
                return property == null ? text : (string)property.GetValue(null, null);
            }
        }
    }

    public static class ExtensionesDeEnum {
        /// <summary>The attribute of that type on the enumeration value's field, or null.</summary>
        public static T GetEnumAttribute<T>(this Enum value) where T : Attribute {
            FieldInfo field = value.GetType().GetField(value.ToString());
            return field == null ? null : field.GetCustomAttribute<T>(false);
        }

        /// <summary>The code its Description gives the enumeration value, or null.</summary>
        public static string CodeAttribute(this Enum value) {
            global::Sydadex.Sql.DescriptionAttribute description = value.GetEnumAttribute<global::Sydadex.Sql.DescriptionAttribute>();
            return description == null ? null : description.Code;
        }

        /// <summary>The Description text of the enumeration value, or its name when it has none.</summary>
        public static string DescriptionAttribute(this Enum value) {
            global::Sydadex.Sql.DescriptionAttribute description = value.GetEnumAttribute<global::Sydadex.Sql.DescriptionAttribute>();
            return description == null ? value.ToString() : description.Description;
        }
    }
}
