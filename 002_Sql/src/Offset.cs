/*
 * Turns an offset kind and row count into text: None gives an empty string, All and Rows give
 * fixed phrases, and any other kind throws QueryException.
 */
using Microsoft.VisualBasic.CompilerServices;
using Sydadex.Sql;

internal sealed class Offset : ExpressionBase
{

    private OffsetKind kind;
    private int count;
    /// <summary>
    /// With rowCount left at -1, a Rows offset renders as "-1 Indices".
    /// </summary>
    public Offset(OffsetKind offsetKind, int rowCount = -1)
    {
        kind = offsetKind;
        count = rowCount;
    }

    public override string ToText()
    {
        if (kind == OffsetKind.None)
        {
            return "";
        }
        else if (kind == OffsetKind.All)
        {
            return "Primary key";
        }
        else if (kind == OffsetKind.Rows)
        {
            return Conversions.ToString(count) + " Indices";
        }
        else
        {
            throw new QueryException("Invalid constraint on column.");
        }
    }
}
