// The base of the statement tree: what every node renders and which nodes it holds. The node
// classes name these two slots in several ways (Render, RenderSql, ChildNodes, ...); the
// overrides use ToSql and GetChildNodes, and the other names call them.
using System;
using System.Collections.Generic;
using System.Linq;

namespace Sydadex.Sql
{
    public abstract partial class ScriptNode
    {
        /// <summary>The SQL text of this node.</summary>
        internal virtual string ToSql(QueryContext c)
        {
            throw new NotSupportedException(GetType().Name);
        }

        internal string Render(QueryContext c) { return ToSql(c); }
        internal string RenderSql(QueryContext c) { return ToSql(c); }

        /// <summary>The nodes this node holds.</summary>
        internal virtual IEnumerable<ScriptNode> GetChildNodes()
        {
            return Enumerable.Empty<ScriptNode>();
        }

        internal IEnumerable<ScriptNode> ChildNodes() { return GetChildNodes(); }
        internal IEnumerable<ScriptNode> GetScriptNodes() { return GetChildNodes(); }
        internal IEnumerable<ScriptNode> Children { get { return GetChildNodes(); } }

        /// <summary>Where the node's text starts in the script.</summary>
        public Location Location { get; set; }

        /// <summary>The context the script was parsed in; set by Bind.</summary>
        public Context Context { get; internal set; }

        /// <summary>Registers what the node declares in its context (tables, loggers, ...).</summary>
        protected internal virtual void Inicializar() { }

        /// <summary>Checks the node once every declaration of the script is registered.</summary>
        protected internal virtual void PostInit() { }

        /// <summary>
        /// Gives the node and all the nodes under it their context: first every node registers its
        /// declarations, then every node checks itself.
        /// </summary>
        internal void Bind(Context context)
        {
            SetParents();
            List<ScriptNode> nodes = Descendants().ToList();
            foreach (ScriptNode node in nodes) node.Context = context;
            foreach (ScriptNode node in nodes) node.Inicializar();
            foreach (ScriptNode node in nodes) node.PostInit();
        }

        private ScriptNode parent;

        private void SetParents()
        {
            foreach (ScriptNode child in GetChildNodes())
            {
                if (child == null) continue;
                child.parent = this;
                child.SetParents();
            }
        }

        /// <summary>The node that holds this one; null for the root of a script.</summary>
        internal ScriptNode GetParent() { return parent; }

        internal ScriptNode GetRoot()
        {
            ScriptNode node = this;
            while (node.parent != null) node = node.parent;
            return node;
        }

        /// <summary>The procedures the script under this node defines.</summary>
        internal IEnumerable<ColumnStatement> GetProcedures() { return Descendants().OfType<ColumnStatement>(); }

        /// <summary>The functions the script under this node defines.</summary>
        internal IEnumerable<OrderedExpression> GetFunctions() { return Descendants().OfType<OrderedExpression>(); }

        internal IEnumerable<ScriptNode> Descendants()
        {
            yield return this;
            foreach (ScriptNode child in GetChildNodes())
            {
                if (child == null) continue;
                foreach (ScriptNode node in child.Descendants()) yield return node;
            }
        }

        /// <summary>The catalogue the node reads from, if any.</summary>
        public virtual ICatalogo Catalogo() { return null; }

        /// <summary>The SQL text of the node, rendered in a new query context.</summary>
        public virtual string SQL() { return ToSql(new QueryContext()); }

        /// <summary>The nodes among the values given, in order; lists of nodes are opened.</summary>
        internal IEnumerable<ScriptNode> TrimNodesList(params object[] values)
        {
            foreach (object value in values)
            {
                if (value is ScriptNode) yield return (ScriptNode)value;
                else if (value is IEnumerable<ScriptNode>)
                {
                    foreach (ScriptNode node in (IEnumerable<ScriptNode>)value)
                        if (node != null) yield return node;
                }
            }
        }

        /// <summary>The nearest node above this one of the given type.</summary>
        internal ScriptNode FindAncestor(Type type)
        {
            ScriptNode node = GetParent();
            while (node != null && !type.IsInstanceOfType(node)) node = node.GetParent();
            return node;
        }

        /// <summary>The SELECT this node is part of.</summary>
        internal SelectStm GetParentSelect() { return (SelectStm)FindAncestor(typeof(SelectStm)); }

        /// <summary>The SQL dialect of the script's context.</summary>
        internal SqlDialect GetSqlDialect() { return Context == null ? SqlDialect.SQLServer : Context.SqlDialect; }

        /// <summary>The value the node stands for.</summary>
        public virtual object Value() { throw new NotSupportedException(GetType().Name); }
    }

    /// <summary>A statement of a script that runs on its own.</summary>
    public abstract class Source : ScriptNode, IInstruccion
    {
        public virtual InstructionType Type { get { throw new NotSupportedException(GetType().Name); } }

        /// <summary>The SQL sentences of the statement, one a batch.</summary>
        internal virtual IEnumerable<string> RenderStatements(QueryContext c)
        {
            return new[] { ToSql(c) };
        }

        public IEnumerable<string> SentenciasSQL() { return RenderStatements(new QueryContext()); }

        /// <summary>A single statement holds no other instructions.</summary>
        public virtual IEnumerable<IInstruccion> SubInstrucciones() { return Enumerable.Empty<IInstruccion>(); }
    }

    /// <summary>A statement of the Sydadex SQL language.</summary>
    public abstract partial class SqlStm : Source
    {
        internal SqlStm(InstructionType tipo) : this(tipo, null) { }

        internal SqlStm(InstructionType tipo, CommentTarget identificador)
        {
            Tipo = tipo;
            MainIdentifier = identificador;
        }

        internal InstructionType Tipo { get; }
        public override InstructionType Type { get { return Tipo; } }
        internal CommentTarget MainIdentifier { get; set; }
    }

    internal abstract partial class ScriptNodeList<T> : ScriptNode, INodeList, IEnumerable<T> where T : ScriptNode
    {
        internal readonly List<T> items = new List<T>();

        protected ScriptNodeList() { }

        protected ScriptNodeList(T node)
        {
            items.Add(node);
        }

        public List<T> Items { get { return items; } }
        public int Count { get { return items.Count; } }
        public void Add(T node) { items.Add(node); }
        public IEnumerable<T> GetNodes() { return items; }
        void INodeList.InsertNode(int index, object node) { items.Insert(index, (T)node); }
        IEnumerator<T> IEnumerable<T>.GetEnumerator() { return items.GetEnumerator(); }
        System.Collections.IEnumerator System.Collections.IEnumerable.GetEnumerator() { return items.GetEnumerator(); }

        internal override IEnumerable<ScriptNode> GetChildNodes() { return items; }

        internal override string ToSql(QueryContext context)
        {
            return string.Join(", ", items.Select(n => n.ToSql(context)));
        }

        /// <summary>
        /// Reduces a list rule ("list item" or "item list", with or without a separator): the list
        /// built by the inner rule gets the other items, before or after its own as the text has them.
        /// </summary>
        public static ScriptNodeList<T> Consolidate(IEnumerable<ParseItem> tokens)
        {
            ParseItem[] items = tokens.ToArray();
            int listIndex = Array.FindIndex(items, t => t.Value is ScriptNodeList<T>);
            var list = (ScriptNodeList<T>)items[listIndex].Value;
            int position = 0;
            for (int i = 0; i < items.Length; i++)
            {
                if (i == listIndex || !(items[i].Value is T)) continue;
                if (i < listIndex) list.items.Insert(position++, (T)items[i].Value);
                else list.items.Add((T)items[i].Value);
            }
            return list;
        }

        public static ScriptNodeList<T> Make(IEnumerable<ParseItem> tokens) { return Consolidate(tokens); }
        public static ScriptNodeList<T> FromTokens(IEnumerable<ParseItem> tokens) { return Consolidate(tokens); }
        public static ScriptNodeList<T> CreateInstance(IEnumerable<ParseItem> tokens) { return Consolidate(tokens); }
        public static ScriptNodeList<T> Create(IEnumerable<ParseItem> tokens) { return Consolidate(tokens); }
    }
}
