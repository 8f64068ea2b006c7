/// <summary>
/// Holds the parts of one query block: a header filter, a grouping and four MergeOptions sections.
/// It renders them as SQL lines in a fixed order, and ToSql writes each part only when it has
/// content. The column helpers combine the source section with the joined, partner or trailer
/// section.
/// </summary>
internal sealed class QueryBlock : Sydadex.Sql.ScriptNode
{
    private FilterNode header;

    private MergeOptions source;

    private MergeOptions joined;

    private MergeOptions partner;

    private MergeOptions trailer;

    private Grouping filter;

    /// <summary>
    /// The arguments map in order to header, filter, source, joined, partner and trailer. Source is
    /// the only part with no accessor pair.
    /// </summary>
    public
        QueryBlock(FilterNode c, Grouping s, MergeOptions t, MergeOptions u, MergeOptions f, MergeOptions h)
    {
        this.Header2(c);
        this.Filter2(s);
        this.source = t;
        this.Joined2(u);
        this.Partner2(f);
        this.Trailer2(h);
    }

    public FilterNode Header2()
    {
        return header;
    }

    public void Header2(FilterNode value)
    {
        header = value;
    }

    public MergeOptions Joined2()
    {
        return joined;
    }

    public void Joined2(MergeOptions value)
    {
        joined = value;
    }

    public MergeOptions Partner2()
    {
        return partner;
    }

    public void Partner2(MergeOptions value)
    {
        partner = value;
    }

    public MergeOptions Trailer2()
    {
        return trailer;
    }

    public void Trailer2(MergeOptions value)
    {
        trailer = value;
    }

    public Grouping Filter2()
    {
        return filter;
    }

    public void Filter2(Grouping value)
    {
        filter = value;
    }

    internal override global::System.Collections.Generic.IEnumerable<Sydadex.Sql.ScriptNode> GetChildNodes()
    {
        QueryBlock _this = this;
        // Children are listed as header, source, grouping, joined, partner, trailer.
        return _this.TrimNodesList(new object[]
                                   {
                                       this.Header2(),
                                       source,
                                       this.Filter2(),
                                       this.Joined2(),
                                       this.Partner2(),
                                       this.Trailer2()
                                   });
    }

    internal
        override
        string ToSql
    (QueryContext c)
    {
        // Output order is header, grouping, source, joined, partner, trailer, each followed by a
        // line break.
        var sb = new global::System.Text.StringBuilder();
        if (this.Header2().HasFilter())
        {
            sb.AppendLine(header.ToSql(c));
        }

        // The grouping is tested only for null, while the MergeOptions sections are tested for
        // rows.
        if (this.Filter2() != null)
        {
            sb.AppendLine(filter.ToSql(c));
        }

        if (source.HasRows())
        {
            sb.AppendLine(source.ToSql(c));
        }

        if (joined.HasRows())
        {
            sb.AppendLine(joined.ToSql(c));
        }

        if (partner.HasRows())
        {
            sb.AppendLine(partner.ToSql(c));
        }

        // The trailer is also written when it has no rows but reports IsForced.
        if (trailer.HasRows() | trailer.IsForced())
        {
            sb.AppendLine(trailer.ToSql(c));
        }

        return sb.ToString();
    }

    public global::System.Collections.Generic.IEnumerable<ColumnMapping> SourceAndJoined()
    {
        // Union yields the source columns first, then any joined columns not already present under
        // default equality.
        return global::System.Linq.Enumerable.Union<ColumnMapping>(source.Columns(),
        this.Joined2().Columns());
    }

    public global::System.Collections.Generic.IEnumerable<ColumnMapping> SourceAndPartner()
    {
        return global::System.Linq.Enumerable.Union<ColumnMapping>(source.Columns(),
        this.Partner2().Columns());
    }

    public global::System.Collections.Generic.IEnumerable<ColumnMapping> TrailerRows()
    {
        return this.Trailer2().Columns();
    }
}
