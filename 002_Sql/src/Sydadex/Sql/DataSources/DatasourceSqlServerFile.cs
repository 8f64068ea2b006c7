/*
 * Yields server and database name elements, then attach, download and download-directory elements
 * only for values that are non-null, each given this data source's context before it is yielded.
 */
using Sydadex.Sql;
using System.Collections;
using System.Collections.Generic;
using Microsoft.VisualBasic;

namespace Sydadex.Sql.DataSources
{
    public partial class DatasourceSqlServerFile : DatasourceBase
    {
        public override IEnumerable<SqlElement> Parameters()
        {
			var server = new SqlElement("Server", new JoinClause2(Server));
			server.SetContext(this.Context);
			yield return server;
			var databaseName = new SqlElement("DatabaseName", new JoinClause2(DatabaseName));
			databaseName.SetContext(this.Context);
			yield return databaseName;
			// Each optional value is checked on its own, so any subset of the three may appear,
			// always in this order.
			if (Attach != null)
			{
				var attach = new SqlElement("Attach", new JoinClause2(Attach));
				attach.SetContext(this.Context);
				yield return attach;
			}
			if (Download != null)
			{
				var download = new SqlElement("Download", new JoinClause2(Download));
				download.SetContext(this.Context);
                yield return download;
			}
			if (DownloadDirectory != null)
			{
				var downloadDirectory = new SqlElement("DownloadDirectory", new JoinClause2(DownloadDirectory));
				downloadDirectory.SetContext(this.Context);
                yield return downloadDirectory;
			}
		}
	}
}
