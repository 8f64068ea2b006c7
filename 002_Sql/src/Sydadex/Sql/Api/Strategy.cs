using System.Collections.Generic;

namespace Sydadex.Sql {
    /// <summary>
    /// A named write strategy of a script: how rows are written (WriteMode) and the query block
    /// that goes with it. The context keeps strategies by Key.
    /// </summary>
    public sealed class Strategy : ScriptNode {
        private readonly Keyword key;
        private readonly QueryBlock block;

        internal Strategy(Keyword key, WriteMode mode, QueryBlock block) {
            this.key = key;
            Mode = mode;
            this.block = block;
        }

        public string Key {
            get { return key.Text; }
        }

        internal WriteMode Mode { get; }

        internal override IEnumerable<ScriptNode> GetChildNodes() {
            return new ScriptNode[] { key, block };
        }
    }

    /// <summary>The strategies a context starts with.</summary>
    public sealed class StrategyList {
        internal readonly List<Strategy> strategies = new List<Strategy>();

        public void Add(Strategy strategy) {
            strategies.Add(strategy);
        }
    }
}

/// <summary>A word of the script taken as it is written (a strategy's name, ...).</summary>
internal sealed class Keyword : Sydadex.Sql.ScriptNode {
    internal readonly string Text;

    public Keyword(string text) {
        Text = text;
    }

    internal override string ToSql(QueryContext context) {
        return Text;
    }
}
