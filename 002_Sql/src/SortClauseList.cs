/*
 * A typed list of ColumnSortItem nodes, created from its first item through the base list
 * constructor.
 */
#pragma warning disable 219
using Sydadex.Sql;

sealed class SortClauseList : ScriptNodeList<ColumnSortItem>
{
    public SortClauseList(ColumnSortItem item) : base(item)
    {
    }
}
