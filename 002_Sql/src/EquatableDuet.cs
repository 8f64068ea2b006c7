/*
 * Immutable pair of values compared by content, so two separately built instances can stand for
 * the same key. Equality and the hash code both take in the two fields in order, and they check
 * for nulls instead of dereferencing them.
 */
using System;
using System.Text;

internal sealed class EquatableDuet<T0, T1>
    : IEquatable<EquatableDuet<T0, T1>>
{
    private readonly T0 _item0;
    private readonly T1 _item1;

    public EquatableDuet(T0 first, T1 second)
    {
        this._item0 = first;
        this._item1 = second;
    }

    public bool Equals(EquatableDuet<T0, T1> obj)
    {
        if (obj == null) return false;
        var other = obj;
        // Each field is compared with its own Equals, and a null field is equal only when the
        // other side's field is also null.
        return (((this._item0 == null) ? (other._item0 == null) : (this._item0.Equals(other._item0))) && ((this._item1 == null) ? (other._item1 == null) : (this._item1.Equals(other._item1))));
    }

    public override bool Equals(object obj)
    {
        return Equals(obj as EquatableDuet<T0, T1>);
    }

    public override int GetHashCode()
    {
        int hashCode = -578803577;
        // Null fields add 0, matching Equals, so equal duets hash alike whenever each component's
        // hash agrees with its Equals.
        hashCode = (hashCode * -1521134295) + (this._item0 == null ? 0 : this._item0.GetHashCode());
        hashCode = (hashCode * -1521134295) + (this._item1 == null ? 0 : this._item1.GetHashCode());
        return hashCode;
    }

    public override string ToString()
    {
        var sb = new StringBuilder("{");
        sb.AppendFormat(", {0} = {1}", "Item0", this._item0);
        sb.AppendFormat(", {0} = {1}", "Item1", this._item1);
        sb.Append("}");
        return sb.ToString();
    }

    public T0 GetFirst()
    {
        return _item0;
    }

    public T1 GetSecond()
    {
        return _item1;
    }
}
