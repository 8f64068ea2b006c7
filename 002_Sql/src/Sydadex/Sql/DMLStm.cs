/*
 * Builds the SQL script text for a DML statement. GetStatementNodes chooses what to render: for a
 * Join, the statements of the first table's join chain or just that first table, otherwise the
 * statement itself. BuildScript renders each chosen node in order. When logging is on, it adds a
 * results header, and each DML node gets a banner with its name and main identifier. Each of that
 * node's rendered statements is then numbered and wrapped in the logger's enter and exit bodies.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;

namespace Sydadex.Sql {
	public abstract partial class DMLStm : SqlStm {
		#region Constructores (2)
		internal DMLStm(InstructionType tipo) : base(tipo) { }
		internal DMLStm(InstructionType tipo, CommentTarget identificador) : base(tipo, identificador) { }
		#endregion Constructores
		#region Métodos Privados (1)

		/// <summary>
		/// A Join is never rendered as itself; only its first table or that table's join statements
		/// are rendered.
		/// </summary>
		private IEnumerable<ScriptNode> GetStatementNodes() {
			Join join;
			if (this is Join) {
				join = (Join)this;
				if (join.FirstTable.Join != null) // si la primera tabla fue unida con otras
					return join.FirstTable.Join.GetStatements();
				return new ScriptNode[] { join.FirstTable };
			}
			return new ScriptNode[] { this };
		}

		#endregion Métodos Privados

		internal string BuildScript (QueryContext context, Logger logger) {
			StringBuilder sb = new StringBuilder();
			int k = 0;
			// Logging is on only for a subquery context with a logger that allows instruction
			// logs, so logger is non-null wherever logging is true.
			bool logging = context.IsSubquery() && logger != null && logger.IncluirLogInstruciones();
			if (logging) {
				sb.AppendLine("--=======================================================");
				sb.AppendLine("--=|                     Resultados                      |=");
				sb.AppendLine("--=======================================================");
				sb.AppendLine("--=|                Parámetro              |   Valor   |=");
				sb.AppendLine("--=======================================================");

				sb.AppendLine();
			}
			int g;
			// k numbers results across all nodes while g restarts for each node: nodes yielding 2
			// and 1 results give k = 1, 2, 3 and g = 1, 2, 1.
			foreach (ScriptNode node in GetStatementNodes()) {
				if (logging && node is DMLStm) {
					g = 0;
					sb.AppendLine(string.Format("--=| Stm:            {0,50} |=", ((DMLStm)node).Nombre().Left(50)));
					sb.AppendLine(string.Format("--=| Main Identifier {0,50} |=", ((DMLStm)node).IdentificadorPrincipal().Left(50)));
					var results = ((DMLStm)node).RenderStatements(context);
					foreach (string result in results) {
						k++;
						g++;
						// A blank separator line appears only when a node yields more than one
						// statement.
						if (results.Count() > 1)
							sb.AppendLine();
						sb.AppendLine(String.Format("--=| Resultado:      {0,28} |=", k));
						sb.AppendLine(String.Format("--=| Resultado:      {0,28} |=", "#1".Left(8)));
						sb.AppendLine(String.Format("--=| Resultado:      {0,28} |=", g));
						if (logger.onEnter != null)
							sb.AppendLine(logger.onEnter.Body.Render(context));
						sb.AppendLine(result);
						if (logger.onExit != null) 
							sb.AppendLine(logger.onExit.Body.Render(context));
					}
				}
				else {
					// Nodes that are not DML, or any node when logging is off, are rendered
					// directly without banners.
					sb.AppendLine(node.Render(context));
				}
			}
			
			return sb.ToString().TrimCrLf();
		}

		/// <summary>
		/// Returns the full name of the main identifier, which is shown in the logging banner.
		/// </summary>
		public string IdentificadorPrincipal() {
			if (this is SqlStm) // esto rige para los DML. Todos tienen un identificador principal.
				return MainIdentifier.NombreCompleto;
			return String.Empty;
		}

	}
}
