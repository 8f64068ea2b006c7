/*
 * The base implementation yields an empty sequence unless a derived class overrides Enumerate.
 */
using System.Collections.Generic;
using System.Collections;

namespace Sydadex.Sql.DataSources {
    public abstract partial class DatasourceBase : Source, IDataSource {

        public virtual IEnumerable<SqlElement> Enumerate() {
            yield break;
        }
    }
}
