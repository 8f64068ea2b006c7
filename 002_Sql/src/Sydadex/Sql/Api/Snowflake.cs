using System.Collections.Generic;

namespace Sydadex.Sql {
    /// <summary>A table of a SELECT's join tree and the tables joined to it.</summary>
    public interface ISnowflakeTable {
        ITabla Tabla { get; }
        IRelacion Join { get; }
    }

    /// <summary>A join tree: the tables hanging from it, each with the relation that joins it.</summary>
    public class Snowflake {
        private readonly List<SnowflakeTable> parentTables = new List<SnowflakeTable>();

        public IEnumerable<SnowflakeTable> ParentTables {
            get { return parentTables; }
        }

        public void Add(SnowflakeTable table) {
            parentTables.Add(table);
        }
    }

    public class SnowflakeTable : Snowflake, ISnowflakeTable {
        public SnowflakeTable(ITabla tabla, IRelacion join) {
            Tabla = tabla;
            Join = join;
        }

        public ITabla Tabla { get; }
        public IRelacion Join { get; }
    }
}
