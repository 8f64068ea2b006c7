/*
 * Yields connection string then dialect as named elements, each bound to this data source's
 * context; as an iterator, nothing is built until enumerated.
 */
using Microsoft.VisualBasic;
using System.Collections;
using System.Collections.Generic;

namespace Sydadex.Sql.DataSources
{
    public partial class DatasourceGeneric : DatasourceBase
    {
        public override IEnumerable<SqlElement> Parameters()
        {
            var connectionString = new SqlElement("ConnectionString", new JoinClause2(ConnectionString));
            connectionString.SetContext(this.Context);
            yield return connectionString;
            // Dialect is rendered with ToString, so the enum member name becomes the text value.
            var dialect = new SqlElement("Dialect", new JoinClause2(Dialect.ToString()));
			dialect.SetContext(this.Context);
			yield return dialect;
        }
    }
}
