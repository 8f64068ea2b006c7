/*
 * Parses a script into its Source sub-instructions and streams each SQL statement they produce.
 * The progress handler is raised after each instruction and the completion handler at the end.
 * Both fire only as the caller enumerates, so stopping early skips completion.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;

namespace Sydadex.Sql {
	/// <summary>Provee un parser de código SQL</summary>
	public partial class Context {

		public IEnumerable<string> EnumerarConsultasSQL(string Script) {

			List<IInstruccion> instrucciones = ParseScript(Script).SubInstrucciones().ToList<IInstruccion>();

			foreach (IInstruccion Instruccion in instrucciones) {

				foreach (string sql in Instruccion.SentenciasSQL()) {

					yield return sql;

				}

				// For example, after the 2nd of 4 instructions, (1+1)/4 = 0.5 is reported as 50.
				double percentComplete = (double)(instrucciones.IndexOf(Instruccion) + 1) / instrucciones.Count;
				var reportProgress = this.progressChangedHandler;
				if (reportProgress != null) reportProgress(this, new ProgressChangedEventArgs((int)Math.Round(percentComplete * 100), null));

			}

			EventHandler workComplete = this.progressCompletedHandler;
			if (workComplete != null) workComplete(this, EventArgs.Empty);

		}
	}
}
