using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using System.Linq;

namespace Sydadex.Sql {
    /// <summary>
    /// A load of the ETL statements: the rows of a source put into a target table, the table made
    /// or given the missing columns first when the load asks for it. The parser makes them from a
    /// script (with its grammar table, which the tree does not ship).
    /// </summary>
    public interface IEtlStatement {
        IEtlSource Source { get; }
        IIdentifier Target { get; }
        /// <summary>The columns that identify a row of the target.</summary>
        IEnumerable<string> Keys { get; }
        bool AddCreateTable { get; }
        bool AddColumns { get; }
        bool AddBusinessKey { get; }
        /// <summary>The CREATE TABLE the load gives for its target, or null.</summary>
        SqlStm CreateTable { get; }
    }

    /// <summary>Where a load reads its rows.</summary>
    public interface IEtlSource {
        IEtlQuery Query { get; }
    }

    /// <summary>The query of a load's source; SchemaQuery gives its columns and no rows.</summary>
    public interface IEtlQuery {
        string SchemaQuery { get; }
    }

    /// <summary>A procedure of loads.</summary>
    public interface ICreateProcedure {
        IEnumerable<IEtlStatement> Loads { get; }
    }

    /// <summary>
    /// What CreateTableBuilder writes for a load's target: TableType is a value whose Description
    /// is the statement ("CREATE OR ALTER TABLE", "CREATE TABLE IF NOT EXISTS", "ALTER TABLE").
    /// </summary>
    public class CreateOrTableTableInformation {
        public CreateOrTableTableInformation(Enum tableType, IEtlStatement load) {
            TableType = tableType;
            Table = load.Target;
            Keys = load.Keys ?? Enumerable.Empty<string>();
        }

        public Enum TableType { get; }
        public IIdentifier Table { get; }
        public IEnumerable<string> Keys { get; }
        /// <summary>The keys make the table's primary key.</summary>
        public bool KeysAreBusinessKeys { get; set; }
    }

    /// <summary>
    /// The SQL Server tables that hold the rows of a data table or a reader: the table made when it
    /// is missing, the columns that an older table lacks added.
    /// </summary>
    public static class CreateTableBuilder {
        /// <summary>The columns of the table as a reader describes them (ColumnName, DataType, ColumnSize, AllowDBNull...).</summary>
        public static DataTable GetSchemaDataTableOf(DataTable table) {
            using (DataTableReader reader = table.CreateDataReader()) {
                return reader.GetSchemaTable();
            }
        }

        /// <summary>The column of a schema row as it is declared: "[Name] TYPE NULL".</summary>
        public static string NameAndSqlType(DataRow schemaRow) {
            return ColumnDefinition(schemaRow, null, false);
        }

        public static string GetCreateTable(DataTable data, IIdentifier table) {
            return GetCreateTable(data, table.FullName);
        }

        public static string GetCreateTable(DataTable data, string table) {
            return CreateTable(GetSchemaDataTableOf(data), table, null, null);
        }

        public static string GetCreateTable(IDataReader reader, IIdentifier table) {
            return CreateTable(reader.GetSchemaTable(), table.FullName, null, null);
        }

        /// <summary>As GetCreateTable, the text columns taking the collation of the target database.</summary>
        public static string GetCreateTableWithCollation(IDataReader reader, IIdentifier table) {
            return CreateTable(reader.GetSchemaTable(), table.FullName, " COLLATE DATABASE_DEFAULT", null);
        }

        /// <summary>The table of a load: made when missing and/or given the missing columns, as its statement says.</summary>
        public static string GetCreateTable(this DbDataReader reader, CreateOrTableTableInformation info) {
            string statement = info.TableType.DescriptionAttribute() ?? info.TableType.ToString();
            DataTable schema = reader.GetSchemaTable();
            List<string> keys = info.KeysAreBusinessKeys ? info.Keys.ToList() : null;
            var sentences = new List<string>();
            if (statement.StartsWith("CREATE", StringComparison.OrdinalIgnoreCase)) {
                sentences.Add(CreateTable(schema, info.Table.FullName, null, keys));
            }
            if (statement.IndexOf("ALTER", StringComparison.OrdinalIgnoreCase) >= 0) {
                sentences.AddRange(schema.Rows.OfType<DataRow>().Select(row => string.Format("IF COL_LENGTH(N'{0}', N'{1}') IS NULL ALTER TABLE {2} ADD {3}",
                    Quoted(info.Table.FullName), Quoted((string)row["ColumnName"]), info.Table.FullName, ColumnDefinition(row, null, true))));
            }
            return string.Join(Environment.NewLine, sentences);
        }

        private static string CreateTable(DataTable schema, string table, string collation, List<string> keys) {
            IEnumerable<string> columns = schema.Rows.OfType<DataRow>().Select(row => ColumnDefinition(row, collation, false, keys != null && keys.Contains((string)row["ColumnName"], StringComparer.OrdinalIgnoreCase)));
            if (keys != null && keys.Count > 0) {
                columns = columns.Concat(new[] { "PRIMARY KEY (" + string.Join(", ", keys.Select(k => k.EncorchetaSiToca(SqlDialect.SQLServer))) + ")" });
            }
            return string.Format("IF OBJECT_ID(N'{0}', N'U') IS NULL CREATE TABLE {1} ({2})", Quoted(table), table, string.Join(", ", columns));
        }

        private static string ColumnDefinition(DataRow row, string collation, bool added, bool key = false) {
            Type type = row.Table.Columns.Contains("DataType") ? row["DataType"] as Type : null;
            int size = Number(row, "ColumnSize");
            string sqlType;
            if (type == typeof(string)) {
                sqlType = (size > 0 && size <= 4000 ? "NVARCHAR(" + size + ")" : key ? "NVARCHAR(450)" : "NVARCHAR(MAX)") + collation;
            } else if (type == typeof(decimal) && Number(row, "NumericPrecision") > 0 && Number(row, "NumericPrecision") <= 38) {
                sqlType = string.Format("DECIMAL({0}, {1})", Number(row, "NumericPrecision"), Math.Max(0, Number(row, "NumericScale")));
            } else if (type == typeof(byte[])) {
                sqlType = "VARBINARY(MAX)";
            } else {
                sqlType = (type == null ? null : DB.SqlTypeOf(type)) ?? "NVARCHAR(MAX)";
            }
            bool nullable = added || !key && (!row.Table.Columns.Contains("AllowDBNull") || row["AllowDBNull"] is DBNull || (bool)row["AllowDBNull"]);
            return ((string)row["ColumnName"]).EncorchetaSiToca(SqlDialect.SQLServer) + " " + sqlType + (nullable ? " NULL" : " NOT NULL");
        }

        private static int Number(DataRow row, string column) {
            return row.Table.Columns.Contains(column) && !(row[column] is DBNull) ? Convert.ToInt32(row[column]) : 0;
        }

        private static string Quoted(string text) {
            return text.Replace("'", "''");
        }
    }

    public static partial class ExtensionesDeInstruccion {
        /// <summary>The SQL sentences of the query, each variable (@NAME) that the variables hold put as its value.</summary>
        public static IEnumerable<string> SentenciasSQL(this ISydadexConsulta query, ISydadexDictionary<string, IExpression> variables) {
            IInstruccion instruction = query as IInstruccion;
            if (instruction != null) {
                return instruction.SentenciasSQL(variables);
            }
            ScriptNode node = query as ScriptNode;
            return new[] { PutVariables(node != null ? node.SQL() : query.SydadexSql(), variables) };
        }

        /// <summary>The value of the tag as T (an expression's value where it holds one); the default when there is no such tag.</summary>
        public static T Eval<T>(this Dictionary<string, object> tags, string key) {
            object value;
            if (tags == null || key == null || !tags.TryGetValue(key, out value) || value == null) {
                return default(T);
            }
            IExpression expression = value as IExpression;
            value = expression == null ? value : expression.GetExpressionValue();
            return value is DBNull ? default(T) : (T)typeof(T).CreateFrom(value);
        }

        /// <summary>One object of T a row: each column sets the property of its name; empty cells leave the property as it is.</summary>
        public static IEnumerable<T> SydadexDeserializeList<T>(this DataTable table) {
            var items = new List<T>();
            Type type = typeof(T).ConcreteType();
            foreach (DataRow row in table.Rows) {
                object item = Activator.CreateInstance(type, true);
                foreach (DataColumn column in table.Columns) {
                    System.Reflection.PropertyInfo property = type.GetProperty(column.ColumnName, System.Reflection.BindingFlags.Public | System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.IgnoreCase);
                    if (property != null && property.CanWrite && !(row[column] is DBNull)) {
                        property.SetValue(item, property.PropertyType.CreateFrom(row[column]));
                    }
                }
                items.Add((T)item);
            }
            return items;
        }
    }
}
