/*
 * Refers to a group of files in one of two ways: directly through a TermExpression, or by a
 * FileTreeKey whose tree is looked up in the query context. Either way it resolves to the FileInfo
 * objects the term matches.
 */
using System;
using System.Collections.Generic;
using System.IO;
using Sydadex.Sql;

internal sealed class ValueExpression2 : ScriptNode
{
    private readonly FileTreeKey key;
    private readonly TermExpression term;

    public ValueExpression2(ScriptNode node)
    {
        // Any other node type throws NotSupportedException, so exactly one of term and key is set.
        if (node is TermExpression)
        {
            term = (TermExpression)node;
        }
        else if (node is FileTreeKey)
        {
            key = (FileTreeKey)node;
        }
        else
        {
            throw new NotSupportedException();
        }
    }

    internal override string ToSql(QueryContext context)
    {
        if (term != null)
        {
            return string.Concat("System.IO.FileInfo(", term.ToSql(context));
        }
        return string.Concat("FILE.FILE(", key.Name);
    }

    internal IEnumerable<FileInfo> GetFiles()
    {
        if (key != null)
        {
            // The key is looked up in the context each time GetFiles is called. An unknown name
            // raises QueryException, and a found term's Files can still throw
            // FileNotFoundException.
            TermExpression found = Context.FileTree(key);
            if (found == null)
            {
                throw new QueryException(string.Concat("No se encuentra la frt ", key.Name));
            }
            return found.Files;
        }
        return term.Files;
    }

    internal override IEnumerable<ScriptNode> GetChildNodes()
    {
        return TrimNodesList(new object[] { key, term });
    }
}
