/*
 * Runs a SQL SELECT over the tables of a DataSet by copying them into an in-memory SQLite
 * database. ExecuteToTable builds or reuses that database under one static lock, then fills a
 * DataTable from the query. Cargar creates one SQLite table per DataTable and inserts each row
 * that is not deleted through one parameterised INSERT. The cached connection, its DataSet and its
 * signature are static state shared by every caller.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SQLite;
using System.Linq;

namespace Sydadex.Db {
    /// <summary>Runs a SQL SELECT over the tables of a DataSet, loaded into an in-memory SQLite database.</summary>
    public static class DsCommand {
        /// <summary>
        /// Declared SQLite types by column type; a column whose type is not listed is declared with
        /// no type.
        /// </summary>
        private static readonly Dictionary<Type, string> tipos = new Dictionary<Type, string> {
            { typeof(bool), "BOOLEAN" }, { typeof(byte), "TINYINT" }, { typeof(short), "SMALLINT" },
            { typeof(int), "INT" }, { typeof(long), "INTEGER" }, { typeof(float), "REAL" },
            { typeof(double), "DOUBLE" }, { typeof(decimal), "DECIMAL" }, { typeof(DateTime), "DATETIME" },
            { typeof(Guid), "GUID" }, { typeof(byte[]), "BLOB" }, { typeof(string), "TEXT" }
        };
        private static readonly object bloqueo = new object();
        private static SQLiteConnection cache;
        private static DataSet dsCache;
        private static string firmaCache;

        /// <summary>Keeps the database loaded from a DataSet for the next query over the same, unchanged, DataSet.</summary>
        public static bool UseCachedData { get; set; }

        public static DataTable ExecuteToTable(string sql, DataSet ds) {
            lock (bloqueo) {
                // Only table names and row counts enter the signature: tables A with 3 rows and B
                // with none give "A:3|B:0".
                string firma = string.Join("|", ds.Tables.Cast<DataTable>().Select(t => t.TableName + ":" + t.Rows.Count));
                SQLiteConnection cn = cache;
                // Reloads when caching is off, nothing is cached, the DataSet is another object or
                // its signature differs; the new connection is kept only when caching is on.
                if (!UseCachedData || cache == null || ds != dsCache || firma != firmaCache) {
                    cn = Cargar(ds);
                    if (cache != null) cache.Dispose();
                    cache = UseCachedData ? cn : null;
                    dsCache = ds;
                    firmaCache = firma;
                }
                try {
                    DataTable dt = new DataTable { Locale = ds.Locale };
                    using (SQLiteCommand cmd = new SQLiteCommand(sql, cn))
                    using (SQLiteDataAdapter da = new SQLiteDataAdapter(cmd)) {
                        da.Fill(dt);
                    }
                    return dt;
                } finally {
                    // A connection that is not the cache is disposed after the query, even when
                    // Fill throws.
                    if (cn != cache) cn.Dispose();
                }
            }
        }

        private static SQLiteConnection Cargar(DataSet ds) {
            SQLiteConnection cn = new SQLiteConnection("Data Source=:memory:;Enlist=False");
            // The in-memory database takes no part in a transaction of the caller's.
            using (new System.Transactions.TransactionScope(System.Transactions.TransactionScopeOption.Suppress))
                cn.Open();
            // All tables load in one transaction, committed once every insert has run.
            using (SQLiteTransaction tr = cn.BeginTransaction()) {
                foreach (DataTable t in ds.Tables) {
                    List<DataColumn> columnas = t.Columns.Cast<DataColumn>().ToList();
                    string nombre = Nombre(t.TableName);
                    using (SQLiteCommand cmd = new SQLiteCommand(cn)) {
                        cmd.CommandText = string.Format("CREATE TABLE {0} ({1})", nombre,
                            string.Join(", ", columnas.Select(c => Nombre(c.ColumnName) + " " + (tipos.ContainsKey(c.DataType) ? tipos[c.DataType] : ""))));
                        cmd.ExecuteNonQuery();
                        cmd.CommandText = string.Format("INSERT INTO {0} VALUES ({1})", nombre,
                            string.Join(", ", columnas.Select(c => "@p" + c.Ordinal)));
                        foreach (DataRow row in t.Rows) {
                            // Deleted rows are skipped, since their current values cannot be read.
                            if (row.RowState == DataRowState.Deleted) continue;
                            cmd.Parameters.Clear();
                            foreach (DataColumn c in columnas) {
                                // Parameters are named by column ordinal, matching the @p0, @p1
                                // placeholders of the INSERT.
                                cmd.Parameters.AddWithValue("@p" + c.Ordinal, row[c]);
                            }
                            cmd.ExecuteNonQuery();
                        }
                    }
                }
                tr.Commit();
            }
            return cn;
        }

        /// <summary>
        /// Wraps the name in double quotes and doubles each quote inside it: a"b becomes "a""b".
        /// </summary>
        private static string Nombre(string nombre) {
            return "\"" + nombre.Replace("\"", "\"\"") + "\"";
        }
    }
}
