/*
 * Abstract base for declaration statements; passes the type and optional comment target to SqlStm.
 */
namespace Sydadex.Sql {
	public abstract class DeclarationStm : SqlStm {
		internal DeclarationStm(InstructionType tipo) : base(tipo) { }
		internal DeclarationStm(InstructionType tipo, CommentTarget identificador) : base(tipo, identificador) { }
	}
}
