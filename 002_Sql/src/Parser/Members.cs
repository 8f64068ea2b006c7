// Members that the statement classes call on each other under names their files do not declare;
// each hands on to the member that does the work.
using System.Collections.Generic;
using System.Linq;

namespace Sydadex.Sql
{
    public partial class CommentStatement
    {
        private string _Comment;
        public string Comment { get { return _Comment; } }
    }

    public abstract partial class SqlStm
    {
        /// <summary>The name of the statement: what it acts on, or its kind.</summary>
        public string Nombre() { return MainIdentifier != null ? MainIdentifier.NombreCompleto : Tipo.ToString(); }

        /// <summary>The SELECT the statement holds, if any.</summary>
        public SelectStm SentenciaSelect() { return Descendants().OfType<SelectStm>().FirstOrDefault(); }
    }

    public abstract partial class DMLStm
    {
    }

    public abstract partial class ScriptNode
    {
        /// <summary>The column this node is, if it is one.</summary>
        internal Column Identifier() { return this as Column; }

        /// <summary>The positioned DML sequences under this node.</summary>
        internal IEnumerable<IDmlSequence> GetDmlSequences() { return MEnumChildrenRecursivo; }
    }

    internal sealed partial class Clause
    {
        internal TableIdentifier Target { get { return Reference; } }
        internal void SetNotice(TextNotice notice) { SetReceiver(notice); }
        internal string GetAlias() { return LocalName(); }
    }

    internal sealed partial class SqlStatementList
    {
        /// <summary>The text of the statements, one after another.</summary>
        private string GetBodySql() { return string.Join("\r\n", GetChildNodes().Select(n => n.ToString())); }
    }

    public partial class Merge
    {
        private readonly JoinTypeNode join;
        private readonly JoinMode mode;
        private readonly string name;
        private readonly ValuesNode values;
        private readonly bool flag;

        internal Merge(JoinMode mode, string name, JoinTypeNode join, ValuesNode values)
        {
            this.mode = mode;
            this.name = name;
            this.join = join;
            this.values = values;
        }

        internal Merge(JoinTypeNode join, bool flag)
        {
            this.join = join;
            this.flag = flag;
        }

        /// <summary>The join settings of the merge.</summary>
        internal JoinTypeNode Join { get { return join; } }

        internal override IEnumerable<ScriptNode> GetChildNodes() { return TrimNodesList(join, values); }
    }
}

internal sealed partial class QueryContext
{
    public void SetMode(SqlOptions value) { Mode(value); }
}

internal sealed partial class NodeBuilder
{
    /// <summary>A source made of one column reference.</summary>
    private static RefList CreateStatementNode(ColumnRef column) { return new RefList(column); }
}

/// <summary>A clause of a composite SQL statement.</summary>
internal interface IClause
{
}

namespace Sydadex.Sql
{
    public partial class SelectStm
    {
        internal SqlNode BuildSelectQuery(QueryContext c) { return BuildSelectQuery(c, null); }

        /// <summary>The WHERE conditions that every sub-query of the SELECT shares: its own filters.</summary>
        private IEnumerable<string> ClausulasWhereEnComun()
        {
            if (predicateSource == null) return Enumerable.Empty<string>();
            return predicateSource.Filters.Select(f => f.SQL());
        }

        /// <summary>The columns the SELECT groups by.</summary>
        private IEnumerable<ScriptNode> GetGroupKeys()
        {
            return groupByClause == null ? Enumerable.Empty<ScriptNode>() : groupByClause.GetChildNodes();
        }

        /// <summary>The columns of the catalogue query the SELECT reads.</summary>
        private IEnumerable<Column> GetQueryColumns() { return GetQueryDefinition().Columns(); }
    }

    internal sealed partial class TableReference2
    {
        /// <summary>The script this reference is part of.</summary>
        private ScriptNode GetBatch() { return GetRoot(); }
    }

    public abstract partial class ScriptNode
    {
        /// <summary>The execution scopes under this node.</summary>
        internal IEnumerable<ExecutionScope> GetScopes() { return Descendants().OfType<ExecutionScope>(); }
    }
}

internal sealed partial class TableColumnsStatement
{
    /// <summary>The key columns the statement combines on.</summary>
    private IEnumerable<string> EnumeratePrimaryKeyColumns() { return GetKeyColumns().Select(c => c.GetAliasName()); }

    /// <summary>The columns of the combined row, one a line.</summary>
    private IEnumerable<string> EnumerateHeader()
    {
        return GetSourceNames().SelectMany(s => GetKeyColumns().Select(c => s.EncorchetaSiToca() + "." + c.GetAliasName().EncorchetaSiToca())).Distinct();
    }

    /// <summary>The source names the statement reads, one a line.</summary>
    private IEnumerable<string> EnumerateFooter() { return GetSourceNames().Select(s => s.EncorchetaSiToca()); }
}

internal partial class ColumnExpression
{
    /// <summary>The nodes of the expression of the given type.</summary>
    internal IEnumerable<ScriptNode> FindNodes(System.Type type) { return Descendants().Where(type.IsInstanceOfType); }

    internal List<TableReference> TableReferences() { return Descendants().OfType<TableReference>().ToList(); }
    internal List<ColumnReference2> GetReferences() { return Descendants().OfType<ColumnReference2>().ToList(); }
    internal List<CompositePredicate> GetPredicates() { return Descendants().OfType<CompositePredicate>().ToList(); }

    /// <summary>The column the expression reads, when it is only a column.</summary>
    internal ColumnReference2 GetReference() { return node as ColumnReference2; }
    internal ColumnReference2 GetColumnReference() { return GetReference(); }
    internal bool IsColumn() { return GetReference() != null; }
    internal bool IsUpdatable() { return IsColumn(); }
    internal bool IsSimple() { return IsColumn() || node is ValueNode; }

    /// <summary>Whether the expression is a list of values.</summary>
    internal bool SupportsEnumeration() { return node is ScriptNodeViewList; }
}

namespace Sydadex.Sql
{
    public partial class Column
    {
        internal SelectStm GetSelect() { return GetParentSelect(); }
        internal SqlDialect GetDialect() { return GetSqlDialect(); }
        internal List<ColumnReference> GetColumnReferences() { return expression == null ? new List<ColumnReference>() : expression.Descendants().OfType<ColumnReference>().ToList(); }
    }

    public partial class SelectStm
    {
    }

    internal sealed partial class TextNotice
    {
        internal string Message { get { return System.Convert.ToString(Parts[0]); } }
    }
}

internal sealed partial class FileTreeKey
{
    /// <summary>The name of the file tree.</summary>
    internal string Name { get { return System.Convert.ToString(Parts[0]); } }
}
