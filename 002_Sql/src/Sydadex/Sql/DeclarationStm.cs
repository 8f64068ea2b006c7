namespace Sydadex.Sql {
	/// <summary>
	/// Internal constructors keep subclasses inside this assembly.
	/// </summary>
	public abstract class DeclarationStm : SqlStm {
		internal DeclarationStm(InstructionType c) : base(c) { }
		internal DeclarationStm(InstructionType c, CommentTarget s) : base(c, s) { }
	}
}
