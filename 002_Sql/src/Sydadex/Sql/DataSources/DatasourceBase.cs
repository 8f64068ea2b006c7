/*
 * Describes where queries run. DatasourceBase keeps the dialect, kind and name, and
 * FromConfiguration reads a DataSourceDefinition to choose and fill one of five concrete kinds.
 * Each subclass constructor reads its own entries; afterwards FromConfiguration sets the shared
 * name and, when a dialect entry exists, replaces the dialect the constructor chose. ToSql renders
 * the source as text from its name, kind and Parameters(), and ConnectionString is null at the
 * base and built per kind. The generic kind can run a query through a DbProviderFactory, and the
 * file kind can download its database file in the background.
 */
using System;
using System.Collections.Generic;
using System.Data.SqlClient;
using System.IO;
using System.Net;
using System.Linq;
using Microsoft.VisualBasic.CompilerServices;

namespace Sydadex.Sql.DataSources {
    public abstract partial class DatasourceBase : Source, IDataSource {
        private SqlDialect dialect;
        private DataSourceType dataSourceType;
        private string name;
        /// <summary>
        /// Assigned only by FromConfiguration, so it is null for sources built directly in code.
        /// </summary>
        private DataSourceDefinition configSource;
        /// <summary>
        /// Each element is rendered and joined into the text that ToSql produces.
        /// </summary>
        public abstract IEnumerable<SqlElement> Parameters();
        protected internal DatasourceBase(DataSourceType tipo) {
            Dialect = SqlDialect.SQLServer;
            Type = tipo;
        }
        public SqlDialect Dialect {
            get {
                return dialect;
            }
            set {
                dialect = value;
            }
        }
        public DataSourceType Type {
            get {
                return dataSourceType;
            }
            set {
                dataSourceType = value;
            }
        }
        public string Name {
            get {
                return name;
            }
            set {
                // A named source cannot carry its own Name: any non-empty value throws, while null
                // or empty is accepted.
                if (this is DatasourceNamed && !string.IsNullOrEmpty(value)) {
                    throw new SydadexException(Messages.cqf(-594375747));
                }
                name = value;
            }
        }
        internal static IDataSource FromConfiguration(DataSourceDefinition definition) {
            DatasourceBase source;
            // The kind entry is optional and defaults to Generic. Enum.Parse throws
            // ArgumentException on an unknown name, and a numeric value outside the enum falls to
            // the default branch, giving Generic.
            object typeValue = definition.GetValue(Messages.cqf(-594375917), null);
            DataSourceType type;
            if (typeValue != null) {
                type = (DataSourceType)Enum.Parse(typeof(DataSourceType), Conversions.ToString(typeValue));
            } else {
                type = DataSourceType.Generic;
            }
            switch (type) {
                case DataSourceType.Generic:
                    source = new DatasourceGeneric(definition);
                    break;
                case DataSourceType.SydadexServer:
                    source = new DatasourceSydadexServer(definition);
                    break;
                case DataSourceType.SqlServer:
                    source = new DatasourceSqlServer(definition);
                    break;
                case DataSourceType.SqlServerFile:
                    source = new DatasourceSqlServerFile(definition);
                    break;
                case DataSourceType.NamedDatasource:
                    source = new DatasourceNamed(definition);
                    break;
                default:
                    source = new DatasourceGeneric(definition);
                    break;
            }
            source.configSource = definition;
            // Set after the subclass constructor, so for a named source a non-empty name entry
            // throws here.
            source.Name = Conversions.ToString(definition.GetValue(Messages.cqf(-594375922), null));
            if (definition.GetValue(Messages.cqf(-594375931), null) != null) {
                // The dialect only changes when the entry exists, which keeps the SQLServer
                // dialect that DatasourceSqlServer sets otherwise.
                source.Dialect = (SqlDialect)Conversions.ToInteger(ExtensionesDeString.ToEnum(definition.GetValue(Messages.cqf(-594375931), null).ToString(), typeof(SqlDialect), SqlDialect.Other));
            }
            return source;
        }
        /// <summary>
        /// The format depends on whether Name is empty, and both receive the same three arguments.
        /// Each parameter is rendered and trimmed of CR/LF, the parameters are joined, and the
        /// result is collapsed onto one line.
        /// </summary>
        internal override string ToSql(QueryContext context) {
            string format;
            if (string.IsNullOrEmpty(Name)) {
                format = Messages.cqf(-594375881);
            } else {
                format = Messages.cqf(-594375861);
            }
            return string.Format(format, Name, Type.ToString(), ExtensionesDeString.EnUnaLinea(string.Join(Messages.cqf(-594366558), Parameters().Select(part => ExtensionesDeString.TrimCrLf(part.RenderSql(context))))));
        }
        internal override IEnumerable<ScriptNode> GetChildNodes() {
            return TrimNodesList(configSource);
        }
        public override string ToString() {
            return SQL();
        }
        /// <summary>
        /// At the base this is null, and setting it throws NotSupportedException; only
        /// DatasourceGeneric overrides the setter, so setting it on the SQL Server kinds throws
        /// too.
        /// </summary>
        public virtual string ConnectionString { get {
            return null;
        } set { throw new NotSupportedException(); } }
        /// <summary>
        /// Always an empty array.
        /// </summary>
        internal IEnumerable<ColumnExpression> GetSubExpressions() {
            return new ColumnExpression[0];
        }
        /// <summary>
        /// The source itself is its value.
        /// </summary>
        public override object Value() {
            return this;
        }
    }
    public partial class DatasourceSydadexServer : DatasourceBase {
        private Uri address;
        public DatasourceSydadexServer() : base(DataSourceType.SydadexServer) {
        }
        public DatasourceSydadexServer(Uri uri) : this() {
            Address = uri;
        }
        /// <summary>
        /// The entry must already hold a Uri object; a second entry is tried when the first gives
        /// null.
        /// </summary>
        internal DatasourceSydadexServer(DataSourceDefinition definition) : this() {
            Address = (Uri)definition.GetValue(Messages.cqf(-594376550), null);
            if (Address == null) {
                Address = (Uri)definition.GetValue(Messages.cqf(-594376556), null);
            }
        }
        public Uri Address {
            get {
                return address;
            }
            set {
                address = value;
            }
        }
    }
    public partial class DatasourceGeneric : DatasourceBase {
        private string providerName;
        private string connectionString;
        public DatasourceGeneric() : base(DataSourceType.Generic) {
        }
        internal DatasourceGeneric(DataSourceDefinition definition) : base(DataSourceType.Generic) {
            ProviderName = Conversions.ToString(definition.GetValue(Messages.cqf(-594376531), null));
            connectionString = Conversions.ToString(definition.GetValue(Messages.cqf(-594376518), null));
        }
        public string ProviderName {
            get {
                return providerName;
            }
            set {
                providerName = value;
            }
        }
        public override string ConnectionString { get {
            return connectionString;
        } set { connectionString = value; } }

        /// <summary>The rows the query gives, read through the provider (ProviderName) with the connection string.</summary>
        public System.Data.DataTable ExecuteQuery(string sql) {
            // GetFactory throws when the provider name is not registered. Fill opens the closed
            // connection and closes it again, so no explicit Open is needed.
            System.Data.Common.DbProviderFactory factory = System.Data.Common.DbProviderFactories.GetFactory(ProviderName);
            using (System.Data.Common.DbConnection connection = factory.CreateConnection())
            using (System.Data.Common.DbDataAdapter adapter = factory.CreateDataAdapter()) {
                connection.ConnectionString = ConnectionString;
                adapter.SelectCommand = connection.CreateCommand();
                adapter.SelectCommand.CommandText = sql;
                // Columns are taken from the result set that Fill reads.
                var table = new System.Data.DataTable();
                adapter.Fill(table);
                return table;
            }
        }
    }
    public partial class DatasourceNamed : DatasourceBase {
        private string datasourceName;
        public DatasourceNamed() : base(DataSourceType.NamedDatasource) {
        }
        internal DatasourceNamed(DataSourceDefinition definition) : this() {
            DatasourceName = Conversions.ToString(definition.GetValue(Messages.cqf(-594376496), null));
        }
        public string DatasourceName {
            get {
                return datasourceName;
            }
            set {
                datasourceName = value;
            }
        }
    }
    public partial class DatasourceSqlServer : DatasourceBase {
        private string server;
        private string databaseName;
        private bool integratedSecurity;
        private string username;
        private string password;
        /// <summary>
        /// Integrated security is on unless a caller turns it off.
        /// </summary>
        public DatasourceSqlServer() : base(DataSourceType.SqlServer) {
            IntegratedSecurity = true;
        }
        internal DatasourceSqlServer(DataSourceDefinition definition) : base(DataSourceType.SqlServer) {
            IntegratedSecurity = true;
            Server = Conversions.ToString(definition.GetValue(Messages.cqf(-594376507), null));
            DatabaseName = Conversions.ToString(definition.GetValue(Messages.cqf(-594376458), null));
            // Integrated security defaults to true when the entry is absent.
            IntegratedSecurity = Conversions.ToBoolean(definition.GetValue(Messages.cqf(-594376475), true));
            Username = Conversions.ToString(definition.GetValue(Messages.cqf(-594376702), null));
            Password = Conversions.ToString(definition.GetValue(Messages.cqf(-594376643), null));
            // The dialect is forced to SQLServer, though a dialect entry read by FromConfiguration
            // afterwards still replaces it.
            Dialect = SqlDialect.SQLServer;
        }
        public string Server {
            get {
                return server;
            }
            set {
                server = value;
            }
        }
        public string DatabaseName {
            get {
                return databaseName;
            }
            set {
                databaseName = value;
            }
        }
        public bool IntegratedSecurity {
            get {
                return integratedSecurity;
            }
            set {
                integratedSecurity = value;
            }
        }
        public string Username {
            get {
                return username;
            }
            set {
                username = value;
            }
        }
        public string Password {
            get {
                return password;
            }
            set {
                password = value;
            }
        }
        public override string ConnectionString { get {
            // Null fields are left out of the string. User ID and password are written only when
            // integrated security is off, so with IntegratedSecurity true a stored Username is
            // ignored.
            SqlConnectionStringBuilder c = new SqlConnectionStringBuilder();
            if (Server != null) {
                c.DataSource = Server;
            }
            if (DatabaseName != null) {
                c.InitialCatalog = DatabaseName;
            }
            c.IntegratedSecurity = IntegratedSecurity;
            if (!IntegratedSecurity) {
                if (Username != null) {
                    c.UserID = Username;
                }
                if (Password != null) {
                    c.Password = Password;
                }
            }
            return c.ConnectionString;
        } }
    }
    public partial class DatasourceSqlServerFile : DatasourceBase {
        public DatasourceSqlServerFile() : base(DataSourceType.SqlServerFile) {
        }
        /// <summary>
        /// Reads the entries under the names that Parameters() writes them with.
        /// </summary>
        internal DatasourceSqlServerFile(DataSourceDefinition definition) : this() {
            Server = Conversions.ToString(definition.GetValue("Server", null));
            DatabaseName = Conversions.ToString(definition.GetValue("DatabaseName", null));
            Attach = Conversions.ToString(definition.GetValue("Attach", null));
            Download = Conversions.ToString(definition.GetValue("Download", null));
            DownloadDirectory = Conversions.ToString(definition.GetValue("DownloadDirectory", null));
        }
        public string Server { get; set; }
        public string DatabaseName { get; set; }
        /// <summary>The database file that the server attaches.</summary>
        public string Attach { get; set; }
        /// <summary>The address the database file is downloaded from.</summary>
        public string Download { get; set; }
        /// <summary>
        /// The folder where DownloadDataAsync saves the file.
        /// </summary>
        public string DownloadDirectory { get; set; }
        /// <summary>
        /// Both events are raised again with this source as sender, not the WebClient.
        /// </summary>
        public event DownloadProgressChangedEventHandler DownloadProgressChanged;
        public event DownloadDataCompletedEventHandler DownloadDataCompleted;
        /// <summary>
        /// Downloads the database file from Download in the background and saves it in
        /// DownloadDirectory under the name it has in the address; the events report the progress
        /// and the end.
        /// </summary>
        public void DownloadDataAsync() {
            // new Uri throws on a null or relative Download value. The target name is the last
            // path segment, so a path ending in /files/sales.mdf is saved as sales.mdf inside
            // DownloadDirectory.
            Uri source = new Uri(Download);
            string target = Path.Combine(DownloadDirectory, Path.GetFileName(source.LocalPath));
            WebClient client = new WebClient();
            client.DownloadProgressChanged += (sender, e) => DownloadProgressChanged?.Invoke(this, e);
            // The file is written only when the download succeeded and was not cancelled. The
            // client is disposed either way, and listeners then get the same arguments, so they
            // must check Error and Cancelled themselves.
            client.DownloadDataCompleted += (sender, e) => {
                if (e.Error == null && !e.Cancelled) {
                    File.WriteAllBytes(target, e.Result);
                }
                client.Dispose();
                DownloadDataCompleted?.Invoke(this, e);
            };
            // Returns at once; the work completes in the handlers above.
            client.DownloadDataAsync(source);
        }
        /// <summary>
        /// A SQL Server connection with integrated security that attaches the database file.
        /// </summary>
        public override string ConnectionString { get {
            // Integrated security is always on here; no user name or password is written.
            SqlConnectionStringBuilder c = new SqlConnectionStringBuilder();
            if (Server != null) {
                c.DataSource = Server;
            }
            if (DatabaseName != null) {
                c.InitialCatalog = DatabaseName;
            }
            if (Attach != null) {
                c.AttachDBFilename = Attach;
            }
            c.IntegratedSecurity = true;
            return c.ConnectionString;
        } }
    }
}
