namespace Sydadex.Sql
{
    using System;
    using System.Collections.Generic;
    using System.Linq;

    /// <summary>Representa una referencia simple a una tabla, columna o procedimiento</summary>
    internal sealed partial class Clause : Sydadex.Sql.ScriptNode
    {
        /// <summary>Referencia</summary>
        internal readonly TableIdentifier Reference;

        /// <summary>Argumentos</summary>
        private readonly ExpressionList arguments;

        /// <summary>Receptor</summary>
        private TextNotice receiver;

        /// <summary>Crea una nueva referencia</summary>
        /// <param name="reference">Referencia</param>
        public Clause(TableIdentifier reference)
            : this(reference, null, null)
        {
        }

        /// <summary>Crea una nueva referencia a una función o procedimiento</summary>
        /// <param name="reference">Referencia</param>
        /// <param name="arguments">Argumentos del procedimiento</param>
        public Clause(TableIdentifier reference, ExpressionList arguments)
            : this(reference, arguments, null)
        {
        }

        /// <summary>Crea una nueva referencia a una función o procedimiento</summary>
        /// <param name="reference">Referencia</param>
        /// <param name="arguments">Argumentos del procedimiento</param>
        /// <param name="receiver">Receptor</param>
        public Clause(TableIdentifier reference, ExpressionList arguments, TextNotice receiver)
        {
            this.Reference = reference;
            this.arguments = arguments;
            // The receiver can be replaced later through SetReceiver, which changes how this node
            // renders.
            this.SetReceiver(receiver);
        }

        /// <summary>Obtiene el receptor</summary>
        public TextNotice GetReceiver()
        {
            return this.receiver;
        }

        /// <summary>Fija el receptor</summary>
        public void SetReceiver(TextNotice receiver)
        {
            this.receiver = receiver;
        }

        /// <summary>Obtiene la referencia como última porción del nombre completo</summary>
        public string LocalName()
        {
            // When a receiver is set, it supplies the local name instead of the reference.
            if (this.GetReceiver() == null)
            {
                // The name is taken after the last dot, so "a.b.c" gives "c". A name without dots
                // is returned whole.
                return this.Reference.NombreCompleto.Split('.').Last<string>();
            }

            return this.GetReceiver().SQL();
        }

        /// <summary>Obtiene la cadena SQL de la referencia, tomando en cuenta los argumentos</summary>
        public string RenderInvocation(QueryContext context)
        {
            // A null list and an empty list render differently: null renders the bare reference
            // through its own node, with no call syntax.
            if (this.arguments == null)
            {
                return this.Reference.ToSql(context);
            }

            // An empty list renders the full name plus a fixed suffix and skips the reference's
            // own rendering.
            if (this.arguments.Count == 0)
            {
                return this.Reference.NombreCompleto + Messages.cqf(-594348018);
            }

            return this.Reference.NombreCompleto + Messages.cqf(-594366581) + this.arguments.SQL() + Messages.cqf(-594366589);
        }

        /// <summary>Representa la referencia como un nodo en el árbol de sintáxis SQL</summary>
        internal override string ToSql(QueryContext context)
        {
            if (this.GetReceiver() == null)
            {
                return this.RenderInvocation(context);
            }

            // The format string depends on whether GetParent() returns a FromItemNode. Both formats take
            // the invocation first and the receiver second.
            if (GetParent() is FromItemNode)
            {
                // The cast throws InvalidCastException if the receiver is not an ExpressionNode.
                return string.Format(Messages.cqf(-594367097), this.RenderInvocation(context), ((ExpressionNode)this.GetReceiver()).ToSql(context));
            }

            return string.Format(Messages.cqf(-594366932), this.RenderInvocation(context), ((ExpressionNode)this.GetReceiver()).ToSql(context));
        }

        /// <summary>Obtiene los operandos</summary>
        internal override IEnumerable<ScriptNode> GetChildNodes()
        {
            return this.TrimNodesList(this.Reference, this.arguments, this.GetReceiver());
        }
    }
}
