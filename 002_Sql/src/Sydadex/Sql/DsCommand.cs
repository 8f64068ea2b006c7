using System.Collections.Generic;
using System.Linq;

namespace Sydadex.Sql {
    /// <summary>The SQL that a catalogue accepts, from the plainest to a cube's own.</summary>
    public enum VersionSql {
        Basico,
        Ansi92,
        Ansi99,
        Biql
    }

    /// <summary>
    /// A statement run in memory (Sydadex.Db.DsCommand) over the results of its steps, which the
    /// catalogue runs first and which it reads as tables named after each step's Nombre.
    /// </summary>
    public class DsCommand : ISql {
        private readonly List<ISql> pasos;
        private readonly string sql;

        private DsCommand(IEnumerable<ISql> pasos, string sql) {
            this.pasos = pasos.ToList();
            this.sql = sql;
        }

        public string Nombre { get; set; }

        /// <summary>The statements whose results this one reads.</summary>
        public IEnumerable<ISql> Pasos { get { return pasos; } }

        public string SQL() {
            return sql;
        }

        public static ISql CreateSQL(IEnumerable<ISql> steps, string sql) {
            return new DsCommand(steps, sql);
        }

        /// <summary>
        /// The steps to run in order: the catalogue's statements, then the in-memory one, if any.
        /// A cube's statement (Biql) is one step, run in memory over the cube's data.
        /// </summary>
        public static IEnumerable<ISql> DividirEnPasos(ISql sql, VersionSql version) {
            DsCommand command = sql as DsCommand;
            if (command == null || version == VersionSql.Biql) {
                return new[] { sql };
            }
            return command.pasos.Concat(new[] { sql });
        }
    }
}
