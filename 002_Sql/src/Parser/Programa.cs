// A parsed script: its statements, bound to the context they were parsed in.
using System;
using System.Collections.Generic;
using System.Linq;
using Sydadex.Sql;

internal sealed class Programa : IInstruccion
{
    private readonly Context context;
    private readonly SqlStatementList statements;

    public Programa(Context context, SqlStatementList statements)
    {
        this.context = context;
        this.statements = statements;
        statements.Bind(context);
    }

    /// <summary>A script is a sequence of instructions, not one of a kind.</summary>
    public InstructionType Type { get { throw new NotSupportedException(); } }

    public string SQL() { return statements.ToSql(new QueryContext()); }

    public IEnumerable<string> SentenciasSQL() { return SubInstrucciones().SelectMany(i => i.SentenciasSQL()); }

    public IEnumerable<IInstruccion> SubInstrucciones() { return statements.SubInstrucciones(); }
}
