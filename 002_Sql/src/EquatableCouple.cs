/*
 * Immutable holder for two values that compares by content, so it can serve as a dictionary or set
 * key. The constructor fixes both values and the getters read them back. Equality and hashing both
 * compare field by field, and two nulls count as equal.
 */
using System;
using System.Text;

internal sealed class EquatableCouple<T0, T1>
    : IEquatable<EquatableCouple<T0, T1>>
{
    private readonly T0 _item0;
    private readonly T1 _item1;

    public EquatableCouple(T0 first, T1 second)
    {
        this._item0 = first;
        this._item1 = second;
    }

    public override bool Equals(object obj)
    {
        // Any object that is not this exact closed type casts to null, so the typed overload
        // returns false for it.
        return Equals(obj as EquatableCouple<T0, T1>);
    }

    public bool Equals(EquatableCouple<T0, T1> obj)
    {
        if (obj == null) return false;
        var other = obj;
        // A null field matches only a null field, so ("a", null) equals ("a", null) but not ("a",
        // "b").
        return (((this._item0 == null) ? (other._item0 == null) : (this._item0.Equals(other._item0))) && ((this._item1 == null) ? (other._item1 == null) : (this._item1.Equals(other._item1))));
    }

    public override int GetHashCode()
    {
        int hashCode = -78082890;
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
