using System;

namespace Sydadex.Sql {
    // Marks that the types of other parts carry for SDL serialisation (which properties are
    // written, in what order, under what former names). This version of the library holds no
    // reader of them.

    /// <summary>The value a property has when nothing sets it.</summary>
    [AttributeUsage(AttributeTargets.All)]
    public sealed class DefaultValue : Attribute {
        public DefaultValue(object value) {
            Value = value;
        }

        public object Value { get; }
    }

    /// <summary>The property is not written while it holds its default value.</summary>
    [AttributeUsage(AttributeTargets.All)]
    public sealed class DontSerializeDefaultValue : Attribute {
    }

    /// <summary>The property is not written while it is empty.</summary>
    [AttributeUsage(AttributeTargets.All)]
    public sealed class DontSerializeEmpty : Attribute {
    }

    /// <summary>The object is not written on a single line.</summary>
    [AttributeUsage(AttributeTargets.All)]
    public sealed class DontSerializeInOneLine : Attribute {
    }

    /// <summary>A member that the lists of an object's items leave out.</summary>
    [AttributeUsage(AttributeTargets.All)]
    public sealed class IgnoreItemAttribute : Attribute {
    }

    /// <summary>The property is written as text.</summary>
    [AttributeUsage(AttributeTargets.All)]
    public sealed class SerializeAsString : Attribute {
    }

    /// <summary>A name the property or type had before, still accepted when reading.</summary>
    [AttributeUsage(AttributeTargets.All, AllowMultiple = true)]
    public sealed class ObsoleteName : Attribute {
        public ObsoleteName(string name) {
            Name = name;
        }

        public string Name { get; }
    }

    /// <summary>The position of the property among those written.</summary>
    [AttributeUsage(AttributeTargets.All)]
    public sealed class SerializationOrder : Attribute {
        public SerializationOrder(int order) {
            Order = order;
        }

        public int Order { get; }
    }

    public enum SerializationPriorities {
        Highest,
        Higher,
        High,
        Order4,
        Low,
        Lowest,
        VerySmall,
        BaseAndWith,
        CreateGuid,
        CustomParameters,
        UnionType
    }

    /// <summary>How early the property is written.</summary>
    [AttributeUsage(AttributeTargets.All)]
    public sealed class SerializationPriorityAttribute : Attribute {
        public SerializationPriorityAttribute(SerializationPriorities priority) {
            Priority = priority;
        }

        public SerializationPriorities Priority { get; }
    }

    /// <summary>How a filter expression is kept.</summary>
    public enum FilterType {
        None,
        Internal,
        SydadexSql,
        AndAlso
    }

    /// <summary>The column (or columns) that identify an entity's row; AutoIncrement when the database numbers it.</summary>
    [AttributeUsage(AttributeTargets.All)]
    public sealed class PrimaryKeyAttribute : Attribute {
        public bool AutoIncrement { get; set; }
    }

    /// <summary>The type is written as the text it converts to and from (its widening operators).</summary>
    [AttributeUsage(AttributeTargets.All)]
    public sealed class StringWideningAttribute : Attribute {
    }

    /// <summary>The property is written encrypted.</summary>
    [AttributeUsage(AttributeTargets.All)]
    public sealed class SerializeEncryptedAttrribute : Attribute {
    }

    /// <summary>The group an action or a type is listed under.</summary>
    [AttributeUsage(AttributeTargets.All)]
    public sealed class CategoryAttribute : Attribute {
        public CategoryAttribute(string category) {
            Category = category;
        }

        public string Category { get; }
    }

    /// <summary>An object that is written as another one (a location as its file, folder or address).</summary>
    public interface ICustomSerialize {
        object SerializeAs();
    }
}
