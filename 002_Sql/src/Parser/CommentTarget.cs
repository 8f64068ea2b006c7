// A named object that a statement acts on and that a comment can be attached to: a table, a
// schema or a procedure.
using System;
using System.Collections.Generic;
using System.Linq;
using Sydadex.Sql;

internal enum IdentifierType { Table, Schema, Procedure }

internal abstract class CommentTarget : ScriptNode, IIdentifier
{
    protected CommentTarget(IdentifierType type, string name)
    {
        Kind = type;
        NombreCompleto = name;
    }

    internal IdentifierType Kind { get; }

    /// <summary>The name as written, with its schema if it has one.</summary>
    public string NombreCompleto { get; }

    public string FullName { get { return NombreCompleto; } }
    public string Nombre { get { return NombreCompleto; } }
    internal string GetText() { return NombreCompleto; }
    internal SqlDialect GetDialect() { return GetSqlDialect(); }

    /// <summary>Whether the name carries its schema.</summary>
    public virtual bool IsQualified() { return NombreCompleto.Contains("."); }

    public virtual string SchemaName() { return IsQualified() ? NombreCompleto.Substring(0, NombreCompleto.LastIndexOf('.')) : string.Empty; }

    internal bool IsSimpleName() { return !IsQualified(); }

    internal string GetSimpleName() { return NombreCompleto.Split('.').Last(); }

    /// <summary>The name the text shows in the given context.</summary>
    internal virtual string LastNamePart(QueryContext context) { return NombreCompleto; }

    internal override string ToSql(QueryContext c) { return LastNamePart(c).EncorchetaSiToca(); }

    /// <summary>Whether the other identifier names the same object.</summary>
    internal bool Matches(CommentTarget other)
    {
        return other != null && string.Equals(NombreCompleto, other.NombreCompleto, StringComparison.OrdinalIgnoreCase);
    }

    public override string ToString() { return NombreCompleto; }
}
