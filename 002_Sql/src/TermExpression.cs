/*
 * A node in a tree of file groups. A leaf holds a file pattern; a box holds a key, its parent
 * term's pattern and its child terms. Leaves render as ADD FILE.FILE(pattern), and boxes as a
 * CREATE BOX.FILE block that lists their children. The same tree yields the FileInfo objects
 * matched on disk, with relative patterns resolved against a base directory found from the parent
 * pattern or from an enclosing term. Inicializar hands the node to Context.FileTree, which
 * ValueExpression2 later queries by key.
 */
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text;
using Sydadex.Sql;

internal sealed partial class TermExpression : ScriptNode, IFilesTree
{
    internal readonly string FilePattern;

    private readonly FileTreeKey key;
    private readonly string parentPath;
    private readonly TermWrapper children;

    public TermExpression(JoinClause2 source)
    {
        // Leaf constructor. A non-null FilePattern is what makes IsFile true, and key and children
        // stay null.
        FilePattern = source.Text;
    }

    public TermExpression(FileTreeKey treeKey, TermExpression padre, TermWrapper childTerms)
    {
        // Box constructor. FilePattern stays null, and parentPath copies padre's FilePattern,
        // which is null when padre is itself a box.
        key = treeKey;
        children = childTerms;
        if (padre != null)
        {
            parentPath = padre.FilePattern;
        }
    }

    internal bool IsParameterValue()
    {
        // True only when the grandparent node is a ParameterItem; a missing parent gives false.
        if (GetParent() == null || !(GetParent().GetParent() is ParameterItem))
        {
            return false;
        }
        return true;
    }

    protected internal override void Inicializar()
    {
        Context.FileTree(this);
    }

    string IFilesTree.Name
    {
        get
        {
            // Leaves are named by their pattern and boxes by their key's Name.
            if (IsFile())
            {
                return FilePattern;
            }
            return key.Name;
        }
    }

    public bool IsFile()
    {
        return FilePattern != null;
    }

    internal override string ToSql(QueryContext context)
    {
        if (IsFile())
        {
            return string.Format("ADD FILE.FILE({0})", FilePattern);
        }
        StringBuilder stringBuilder = new StringBuilder();
        // Without a parent pattern the box is written with no IN clause.
        if (parentPath == null)
        {
            stringBuilder.AppendLine(string.Format("CREATE BOX.FILE({0}", key.ToSql(context)));
        }
        else
        {
            stringBuilder.AppendLine(string.Format("CREATE BOX.FILE({0} IN {1}", key.ToSql(context), parentPath));
        }
        // The children's comma-joined text goes through TabuladoTalCual, and the finished block
        // goes through TrimCrLf.
        stringBuilder.AppendLine(ExtensionesDeString.TabuladoTalCual(children.ToSql(context)));
        stringBuilder.AppendLine(")");
        return ExtensionesDeString.TrimCrLf(stringBuilder.ToString());
    }

    internal override IEnumerable<ScriptNode> GetChildNodes()
    {
        return TrimNodesList(new object[] { key, children });
    }

    public IEnumerable<IFilesTree> Items
    {
        get
        {
            if (IsFile())
            {
                return new IFilesTree[0];
            }
            return children.items.ToList();
        }
    }

    public DirectoryInfo GetBaseDirectory()
    {
        // The parent pattern is used as a directory path. Failing that, the nearest enclosing
        // TermExpression is asked in turn, and null results when none has a parent pattern.
        if (parentPath != null)
        {
            return new DirectoryInfo(parentPath);
        }
        TermExpression parent = (TermExpression)FindAncestor(typeof(TermExpression));
        if (parent != null)
        {
            return parent.GetBaseDirectory();
        }
        return null;
    }

    public IEnumerable<FileInfo> Files
    {
        get
        {
            // A box flattens its children's files recursively, so a box with no children yields an
            // empty list without error.
            if (!IsFile())
            {
                return Items.SelectMany(item => item.Files).ToList();
            }
            string text = FilePattern;
            // A relative pattern needs a base directory, otherwise FileNotFoundException (1) is
            // thrown.
            if (!Path.IsPathRooted(FilePattern))
            {
                if (GetBaseDirectory() == null)
                {
                    throw new FileNotFoundException("No existe el directorio del paquete. (1)", FilePattern);
                }
                text = Path.Combine(GetBaseDirectory().FullName, FilePattern);
            }
            DirectoryInfo directoryInfo = new DirectoryInfo(Path.GetDirectoryName(text));
            if (!directoryInfo.Exists)
            {
                throw new FileNotFoundException("No existe el directorio del paquete. (2)", directoryInfo.FullName);
            }
            // The mask is the file-name part of the pattern. For example, data\*.csv with base
            // C:\p searches C:\p\data for *.csv.
            string mask = Path.GetFileName(FilePattern);
            FileInfo[] files = directoryInfo.GetFiles(mask);
            // A pattern that matches no file is an error rather than an empty result.
            if (files.Count() == 0)
            {
                throw new FileNotFoundException("No exiten archivos que cumplan el patrón.", mask);
            }
            return files;
        }
    }
}
