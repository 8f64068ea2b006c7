/*
 * Yields an address element wrapped as a UriValue only when Address is non-null, then always the
 * dialect as its ToString text, both given this context.
 */
using Sydadex.Sql;
using System.Collections.Generic;
using Microsoft.VisualBasic;

namespace Sydadex.Sql.DataSources
{
    public partial class DatasourceSydadexServer : DatasourceBase
    {
        public override IEnumerable<SqlElement> Parameters()
        {
            if (Address != null)
            {
				var address = new SqlElement("Address", new UriValue(Address));
				address.SetContext(this.Context);
				yield return address;
			}
            var dialect = new SqlElement("Dialect", new JoinClause2(Dialect.ToString()));
            dialect.SetContext(this.Context);
			yield return dialect;
		}
	}
}
