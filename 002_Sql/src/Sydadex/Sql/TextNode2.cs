namespace Sydadex.Sql
{
	/// <summary>
	/// Representa un nodo de texto en el programa
	/// </summary>
    internal sealed class TextNode2 : ExpressionNode
    {
        /// <summary>
        /// The name is passed to the base unchanged.
        /// </summary>
        public TextNode2(string varName) : base(varName) { }
    }
}
