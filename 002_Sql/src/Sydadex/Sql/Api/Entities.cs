using System;
using System.Collections.Generic;
using System.Data;
using System.Globalization;
using System.Linq;
using System.Reflection;

namespace Sydadex.Sql {
    /// <summary>The table an entity class is kept in, and the database class it belongs to.</summary>
    [AttributeUsage(AttributeTargets.Class | AttributeTargets.Interface)]
    public sealed class TableNameAttribute : Attribute {
        public TableNameAttribute(string name) : this(name, null) {
        }

        public TableNameAttribute(string name, Type databaseType) {
            Name = name;
            DatabaseType = databaseType;
        }

        public string Name { get; }
        public Type DatabaseType { get; }
    }

    /// <summary>
    /// An entity class as its table sees it: its public read/write properties of simple types are
    /// the columns, those marked PrimaryKey the key, and those typed as another entity class its
    /// relations (kept as the other entity's key columns).
    /// </summary>
    public class EntityType : TypeDelegator {
        public EntityType(Type type) : base(type) {
        }

        public override PropertyInfo[] GetProperties(BindingFlags bindingAttr) {
            return base.GetProperties(bindingAttr).Select(p => p.PropertyType.IsEntityType() ? new Relation(p) : p).ToArray();
        }

        internal IEnumerable<PropertyInfo> ColumnProperties() {
            return UnderlyingSystemType.GetProperties(BindingFlags.Public | BindingFlags.Instance)
                .Where(p => p.CanRead && p.CanWrite && p.GetIndexParameters().Length == 0 && DB.SqlTypeOf(p.PropertyType) != null);
        }

        /// <summary>The names of the key columns.</summary>
        public IEnumerable<string> PrimaryKeyColumns {
            get { return ColumnProperties().Where(p => p.IsDefined(typeof(PrimaryKeyAttribute), true)).Select(p => p.Name).ToList(); }
        }

        public IEnumerable<Relation> Relations {
            get { return GetProperties(BindingFlags.Public | BindingFlags.Instance).OfType<Relation>().ToList(); }
        }

        /// <summary>The text that identifies the row among those of its table: its key columns and values, [Key]=value AND ...</summary>
        public string DbFilter(DataRow row, IEnumerable<string> primaryKeyColumns) {
            return string.Join(" AND ", primaryKeyColumns.Select(c => c.EncorchetaSiToca() + "=" + row[c].SydadexSerialize()));
        }
    }

    /// <summary>A property of an entity that points to another entity: a foreign key to that entity's table.</summary>
    public class Relation : PropertyInfo {
        private readonly PropertyInfo property;

        public Relation(PropertyInfo property) {
            this.property = property;
        }

        /// <summary>The SQL that adds the foreign key, unless the table already has it.</summary>
        public string AddForeignKeySentence {
            get {
                string child = DeclaringType.TableNameOf().EncorchetaSiToca();
                string parent = PropertyType.TableNameOf().EncorchetaSiToca();
                string name = ("FK_" + DeclaringType.TableNameOf() + "_" + Name).EncorchetaSiToca();
                string columns = string.Join(", ", DB.EntityTypeOf(PropertyType).PrimaryKeyColumns.Select(c => c.EncorchetaSiToca()));
                return string.Format("IF OBJECT_ID(N'{0}', N'F') IS NULL ALTER TABLE {1} ADD CONSTRAINT {0} FOREIGN KEY ({2}) REFERENCES {3} ({2})", name, child, columns, parent);
            }
        }

        public override string Name { get { return property.Name; } }
        public override Type PropertyType { get { return property.PropertyType; } }
        public override Type DeclaringType { get { return property.DeclaringType; } }
        public override Type ReflectedType { get { return property.ReflectedType; } }
        public override System.Reflection.PropertyAttributes Attributes { get { return property.Attributes; } }
        public override bool CanRead { get { return property.CanRead; } }
        public override bool CanWrite { get { return property.CanWrite; } }
        public override MethodInfo[] GetAccessors(bool nonPublic) { return property.GetAccessors(nonPublic); }
        public override MethodInfo GetGetMethod(bool nonPublic) { return property.GetGetMethod(nonPublic); }
        public override MethodInfo GetSetMethod(bool nonPublic) { return property.GetSetMethod(nonPublic); }
        public override ParameterInfo[] GetIndexParameters() { return property.GetIndexParameters(); }
        public override object GetValue(object obj, BindingFlags invokeAttr, Binder binder, object[] index, CultureInfo culture) { return property.GetValue(obj, invokeAttr, binder, index, culture); }
        public override void SetValue(object obj, object value, BindingFlags invokeAttr, Binder binder, object[] index, CultureInfo culture) { property.SetValue(obj, value, invokeAttr, binder, index, culture); }
        public override object[] GetCustomAttributes(bool inherit) { return property.GetCustomAttributes(inherit); }
        public override object[] GetCustomAttributes(Type attributeType, bool inherit) { return property.GetCustomAttributes(attributeType, inherit); }
        public override bool IsDefined(Type attributeType, bool inherit) { return property.IsDefined(attributeType, inherit); }
    }

    /// <summary>The SQL (SQL Server) of entity tables: creating them and reading their rows.</summary>
    public static class DB {
        public static EntityType EntityTypeOf(Type type) {
            return type as EntityType ?? new EntityType(type);
        }

        /// <summary>The SQL Server type of a column of that CLR type, or null when it is no column type.</summary>
        internal static string SqlTypeOf(Type type) {
            type = Nullable.GetUnderlyingType(type) ?? type;
            if (type.IsEnum) {
                return "INT";
            }
            switch (Type.GetTypeCode(type)) {
            case TypeCode.Boolean: return "BIT";
            case TypeCode.Byte: return "TINYINT";
            case TypeCode.Int16: return "SMALLINT";
            case TypeCode.Int32: return "INT";
            case TypeCode.Int64: return "BIGINT";
            case TypeCode.Single: return "REAL";
            case TypeCode.Double: return "FLOAT";
            case TypeCode.Decimal: return "DECIMAL(18, 4)";
            case TypeCode.DateTime: return "DATETIME2";
            case TypeCode.String: return "NVARCHAR(MAX)";
            }
            return type == typeof(Guid) ? "UNIQUEIDENTIFIER" : null;
        }

        private static string ColumnDefinition(PropertyInfo property, bool key, bool added) {
            string type = SqlTypeOf(property.PropertyType);
            if (key && type == "NVARCHAR(MAX)") {
                type = "NVARCHAR(450)";
            }
            PrimaryKeyAttribute primaryKey = property.GetCustomAttribute<PrimaryKeyAttribute>(true);
            string identity = primaryKey != null && primaryKey.AutoIncrement ? " IDENTITY(1, 1)" : string.Empty;
            bool nullable = !key && (added || !property.PropertyType.IsValueType || Nullable.GetUnderlyingType(property.PropertyType) != null);
            return property.Name.EncorchetaSiToca() + " " + type + identity + (nullable ? " NULL" : " NOT NULL");
        }

        /// <summary>
        /// The SQL that creates the entity's table when it is missing, with its key, and adds the
        /// columns (its own and the key columns of its relations) that an older table lacks.
        /// </summary>
        public static string CreateOrAlterTableOf(Type type) {
            EntityType entity = EntityTypeOf(type);
            string table = type.TableNameOf().EncorchetaSiToca();
            if (type.IsEnumEntityType()) {
                // An enumeration's table: one row a value, its number and its name.
                return string.Format("IF OBJECT_ID(N'{0}', N'U') IS NULL CREATE TABLE {0} ([Id] INT NOT NULL, [Name] NVARCHAR(450) NOT NULL, CONSTRAINT {1} PRIMARY KEY ([Id]))",
                    table, ("PK_" + type.TableNameOf()).EncorchetaSiToca());
            }
            List<string> keys = entity.PrimaryKeyColumns.ToList();
            List<PropertyInfo> columns = entity.ColumnProperties().ToList();
            List<PropertyInfo> relationColumns = entity.Relations.SelectMany(r => EntityTypeOf(r.PropertyType).ColumnProperties()
                .Where(p => p.IsDefined(typeof(PrimaryKeyAttribute), true))).Where(p => !columns.Any(c => c.Name == p.Name)).ToList();
            List<string> sentences = new List<string>();
            string create = string.Join(", ", columns.Select(c => ColumnDefinition(c, keys.Contains(c.Name), false))
                .Concat(keys.Count == 0 ? new string[0] : new[] { "CONSTRAINT " + ("PK_" + type.TableNameOf()).EncorchetaSiToca() + " PRIMARY KEY (" + string.Join(", ", keys.Select(k => k.EncorchetaSiToca())) + ")" }));
            sentences.Add(string.Format("IF OBJECT_ID(N'{0}', N'U') IS NULL CREATE TABLE {0} ({1})", table, create));
            foreach (PropertyInfo column in columns.Where(c => !keys.Contains(c.Name)).Concat(relationColumns)) {
                sentences.Add(string.Format("IF COL_LENGTH(N'{0}', N'{1}') IS NULL ALTER TABLE {0} ADD {2}", table, column.Name, ColumnDefinition(column, false, true).Replace(" IDENTITY(1, 1)", string.Empty)));
            }
            return string.Join(Environment.NewLine, sentences);
        }

        private static string Where(object filter) {
            string condition = filter == null ? null : filter.ToString();
            return string.IsNullOrWhiteSpace(condition) ? string.Empty : " WHERE " + condition;
        }

        /// <summary>The SELECT of the entity's rows that meet the filter (an SQL condition; none for all).</summary>
        public static string SelectRowsOf(Type type, object filter = null) {
            return "SELECT * FROM " + type.TableNameOf().EncorchetaSiToca() + Where(filter);
        }

        public static string SelectCountOf(Type type, object filter = null) {
            return "SELECT COUNT(*) FROM " + type.TableNameOf().EncorchetaSiToca() + Where(filter);
        }

        public static string SelectCount<T>(object filter = null) {
            return SelectCountOf(typeof(T), filter);
        }
    }

    public static partial class ExtensionesDeType {
        /// <summary>The table of the entity class: its TableName, or its own name.</summary>
        public static string TableNameOf(this Type type) {
            type = Nullable.GetUnderlyingType(type) ?? type;
            TableNameAttribute table = type.GetCustomAttribute<TableNameAttribute>(true);
            return table == null ? type.Name : table.Name;
        }

        public static EntityType EntityTypeOf(this Type type) {
            return DB.EntityTypeOf(type);
        }

        public static string CreateOrAlterTableOf(this Type type) {
            return DB.CreateOrAlterTableOf(type);
        }

        /// <summary>True for an entity class: a class with a property marked PrimaryKey.</summary>
        public static bool IsEntityType(this Type type) {
            return type.IsClass && type != typeof(string) && type.GetProperties().Any(p => p.IsDefined(typeof(PrimaryKeyAttribute), true));
        }

        /// <summary>True for an enumeration kept as a column of its entity.</summary>
        public static bool IsEnumEntityType(this Type type) {
            return (Nullable.GetUnderlyingType(type) ?? type).IsEnum;
        }
    }
}
