/*
 * Holds a comment attached to one script node and renders it as a statement naming the kind of
 * node and that node's SQL. The constructor normalises the text once, and ToSql emits nothing
 * inside a subquery.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;

namespace Sydadex.Sql
{
    public partial class CommentStatement : SqlStm
    {
        private readonly ScriptNode _superseed;
        public CommentStatement(ScriptNode element, string comentario) 
            : base(InstructionType.Comment, (CommentTarget)element)
        {
            this._superseed = element;
            var stm = this;
            var texto = comentario;
            // All trailing '}' characters are removed first, then all leading '{' characters, so
            // "{{note}}" becomes "note".
            char[] cierres = { '}' };
            var recortado = texto.TrimEnd(cierres);
            char[] aperturas = { '{' };
            stm._Comment = recortado.TrimStart(aperturas);
            // When the text starts with a fixed marker, its first line is dropped and the
            // remaining lines are joined back using that same marker as the separator.
            if (this._Comment.StartsWith(Messages.Get(-594366533)))
            {
                this._Comment = string.Join(Messages.Get(-594366533),
                    Enumerable.Skip<string>(ExtensionesDeString.Lineas(this._Comment), 1));
            }
        }

        internal override string ToSql(QueryContext c)
        {
            if (c.IsSubquery())
            {
                return null;
            }

            var sb = new StringBuilder();
            sb.Append(string.Format(Messages.Get(-594369027), this.PanelWhoseType(), this._superseed.ToSql(c))
                            + Messages.Get(-594369250));
            // A single-line comment stays on the header line; any other line count starts the
            // comment on a new line.
            if (Enumerable.Count<string>(ExtensionesDeString.Lineas(this.Comment)) != 1)
            {
                sb.AppendLine();
            }

            sb.Append(this.Comment);
            sb.AppendLine(Messages.Get(-594369258));
            return sb.ToString();
        }

        /// <summary>
        /// Maps the target node's type to a label in fixed order: table identifier, text,
        /// identifier, keyword. Any other target throws NotSupportedException, which also makes
        /// ToSql throw.
        /// </summary>
        private string PanelWhoseType()
        {
            if (this._superseed is TableIdentifier)
            {
                return Messages.Get(-594369266);
            }

            if (this._superseed is TextNode)
            {
                return Messages.Get(-594369222);
            }

            if (this._superseed is IdentifierNode)
            {
                return Messages.Get(-594369231);
            }

            if (this._superseed is KeywordNode)
            {
                return Messages.Get(-594369247);
            }

            throw new NotSupportedException();
        }

        internal override IEnumerable<ScriptNode> GetChildNodes()
        {
            return new ScriptNode[] { this._superseed };
        }
    }
}
