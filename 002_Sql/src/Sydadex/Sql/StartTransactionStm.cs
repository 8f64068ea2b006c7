using System.Collections.Generic;

namespace Sydadex.Sql
{
    /// <summary>
    /// Representa la instrucción de inicio de una transacción
    /// </summary>
    internal sealed class StartTransactionStm : SqlStm
    {
        private readonly string text;
        /// <summary>
        /// Constructor base
        /// </summary>
        public StartTransactionStm(string str) : base(InstructionType.StartTransaction) { text = str; }
        /// <summary>
        /// Emits the text given to the constructor unchanged; the statement has no child nodes.
        /// </summary>
        internal override string ToSql(QueryContext c)
        {
            return text;
        }
        internal override IEnumerable<ScriptNode> GetChildNodes()
        {
            return new ScriptNode[0];
        }
    }
}
