/*
 * Lazily yields SQL text built from format strings fetched by numeric key: one piece per value
 * name, two per filtered name, then BuildValueBlock's result last.
 */
using System;
using System.Collections.Generic;
using System.Text;
using Sydadex.Sql;

internal sealed partial class ComparisonStatement : SqlStm, IDmlSequence {

	public IEnumerable<String> ConstraintSql() {

		foreach(string name in this.GetValueNames()) {
			yield return String.Format(Messages.GetString(-594369214), Messages.GetString(-594369178), Messages.GetString(-594363746), ExtensionesDeString.EncorchetaSiToca(name));
		}

		foreach(string name in this.GetFilteredNames()) {
			yield return String.Format(Messages.GetString(-594367396), Messages.GetString(-594363746), ExtensionesDeString.EncorchetaSiToca(name));
			// The last argument joins a looked-up prefix to the name before EncorchetaSiToca
			// processes it.
			yield return String.Format(Messages.GetString(-594363754), Messages.GetString(-594369178), ExtensionesDeString.EncorchetaSiToca(name), ExtensionesDeString.EncorchetaSiToca(Messages.GetString(-594363772) + name));
		}

		yield return this.BuildValueBlock();
	}
}
