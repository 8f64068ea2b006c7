using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;

namespace Sydadex.Sql {
	public abstract partial class DMLStm : SqlStm {
		#region Constructores (2)
		internal DMLStm(InstructionType c) : base(c) { }
		internal DMLStm(InstructionType c, CommentTarget s) : base(c, s) { }
		#endregion Constructores
		#region Métodos Privados (1)

		/// <summary>
		/// A Join is not rendered itself: its first table's join chain, or that table alone,
		/// supplies the nodes.
		/// </summary>
		private IEnumerable<ScriptNode> GetStatementNodes() {
			Join ab;
			if (this is Join) {
				ab = (Join)this;
				if (ab.FirstTable.cin != null) // si la primera tabla fue unida con otras
					return ab.FirstTable.cin.elm();
				return new ScriptNode[] { ab.FirstTable };
			}
			return new ScriptNode[] { this };
		}

		#endregion Métodos Privados

		internal string BuildScript (QueryContext e, Logger h) {
			StringBuilder c = new StringBuilder();
			int k = 0;
			// Logging is on only for a subquery context with a logger that allows instruction
			// logs, so h is non-null wherever n is true.
			int b = (!e.IsSubquery() || h == null || !h.IncluirLogInstruciones()) ? 0 : 1;
			bool n = (b == 1);
			if (n) {
				c.AppendLine("--=======================================================");
				c.AppendLine("--=|                     Resultados                      |=");
				c.AppendLine("--=======================================================");
				c.AppendLine("--=|                Parámetro              |   Valor   |=");
				c.AppendLine("--=======================================================");

				c.AppendLine();
			}
			int g;
			foreach (ScriptNode a in GetStatementNodes()) {
				if (n && a is DMLStm) {
					g = 0;
					// Left(50) keeps names inside the 50-wide column of the header box.
					c.AppendLine(string.Format("--=| Stm:            {0,50} |=", ((DMLStm)a).Nombre().Left(50)));
					c.AppendLine(string.Format("--=| Main Identifier {0,50} |=", ((DMLStm)a).IdentificadorPrincipal().Left(50)));
					var j = ((DMLStm)a).RenderStatements(e);
					foreach (string d in j) {
						// k counts results across all statements and g within one: statements with
						// 2 and 1 results give k 1,2,3 and g 1,2,1.
						k++;
						g++;
						if (j.Count() > 1)
							c.AppendLine();
						c.AppendLine(String.Format("--=| Resultado:      {0,28} |=", k));
						c.AppendLine(String.Format("--=| Resultado:      {0,28} |=", "#1".Left(8)));
						c.AppendLine(String.Format("--=| Resultado:      {0,28} |=", g));
						if (h.onEnter != null)
							c.AppendLine(h.onEnter.Body.Render(e));
						c.AppendLine(d);
						if (h.onExit != null) 
							c.AppendLine(h.onExit.Body.Render(e));
					}
				}
				else {
					c.AppendLine(a.Render(e));
				}
			}
			
			return c.ToString().TrimCrLf();
		}

		public string IdentificadorPrincipal() {
			if (this is SqlStm) // esto rige para los DML. Todos tienen un identificador principal.
				return MainIdentifier.NombreCompleto;
			return String.Empty;
		}

	}
}
