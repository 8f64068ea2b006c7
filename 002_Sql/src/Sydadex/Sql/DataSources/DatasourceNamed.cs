using System.Collections.Generic;
using Microsoft.VisualBasic;

namespace Sydadex.Sql.DataSources
{
    public partial class DatasourceNamed : DatasourceBase
    {
        /// <summary>
        /// Regresa los parámetros del datasource: el nombre del datasource de carga.
        /// </summary>
        public override IEnumerable<SqlElement> Parameters()
        {
			// The datasource name is the only parameter, and it is emitted even when null.
			var datasourceName = new SqlElement("DatasourceName", new JoinClause2(DatasourceName));
			datasourceName.SetContext(this.Context);
			yield return datasourceName;
		}
	}
}
