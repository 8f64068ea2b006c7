/*
 * Wraps a text value as an ExpressionNode whose IsFlagged starts false.
 */
namespace Sydadex.Sql
{
    sealed partial class TextNotice:ExpressionNode
    {
        internal bool IsFlagged;

        public TextNotice(string text) : base(text)
        {
            IsFlagged = false; 
        }
    }
}
