/*
 * Yields server, database name and integrated-security elements, then optional credentials and
 * dialect, each given this data source's context before it is yielded.
 */
using System.Collections;
using System.Collections.Generic;
using Microsoft.VisualBasic;

namespace Sydadex.Sql.DataSources
{
    public partial class DatasourceSqlServer : DatasourceBase
    {
        public override IEnumerable<SqlElement> Parameters()
        {
            var server = new SqlElement("Server", new JoinClause2(Server));
			server.SetContext(this.Context);
			yield return server;
			var databaseName = new SqlElement("DatabaseName", new JoinClause2(DatabaseName));
            databaseName.SetContext(this.Context);
			yield return databaseName;
			// The flag is wrapped in StringValue, unlike the text parameters that use JoinClause2.
			var integratedSecurity = new SqlElement("IntegratedSecurity", new StringValue(IntegratedSecurity));
			integratedSecurity.SetContext(this.Context);
			yield return integratedSecurity;
			// Credentials are emitted only when integrated security is off, and each is skipped
			// when null, so a username can appear without a password.
			if (!IntegratedSecurity)
			{
				if (Username != null)
				{
					var username = new SqlElement("Username", new JoinClause2(Username));
					username.SetContext(this.Context);
					yield return username;
				}
				if (Password != null)
				{
					var password = new SqlElement("Password", new JoinClause2(Password));
					password.SetContext(this.Context);
					yield return password;
				}
			}
			// The dialect element is omitted when it is SQLServer.
			if (Dialect != SqlDialect.SQLServer)
			{
				var dialect = new SqlElement("Dialect", new JoinClause2(Dialect.ToString()));
				dialect.SetContext(this.Context);
				yield return dialect;
			}
		}
	}
}
