/*
 * Holds two values immutably and defines equality on them, so instances work as composite keys in
 * hashed collections. The typed Equals does the comparison, and the object overload and
 * GetHashCode follow the same field-by-field rule.
 */
using System;
using System.Text;

internal sealed class EquatablePair<T0, T1> : IEquatable<EquatablePair<T0, T1>>
{
    private readonly T0 _item0;
    private readonly T1 _item1;

    public EquatablePair(T0 first, T1 second)
    {
        this._item0 = first;
        this._item1 = second;
    }

    public override bool Equals(object obj)
    {
        return Equals(obj as EquatablePair<T0, T1>);
    }

    public bool Equals(EquatablePair<T0, T1> obj)
    {
        if (obj == null) return false;
        var other = obj;
        return (((this._item0 == null) ? (other._item0 == null) : (this._item0.Equals(other._item0))) && ((this._item1 == null) ? (other._item1 == null) : (this._item1.Equals(other._item1))));
    }

    public override int GetHashCode()
    {
        int hashCode = -1132739332;
        // Each step multiplies the running value before adding the next field's hash, so swapping
        // the two fields normally changes the result.
        hashCode = (hashCode * -1521134295) + (_item0 == null ? 0 : _item0.GetHashCode());
        hashCode = (hashCode * -1521134295) + (_item1 == null ? 0 : _item1.GetHashCode());
        return hashCode;
    }

    public override string ToString()
    {
        var sb = new StringBuilder("{");
        // The text starts with "{" and appends each field as ", name = value", and a null field
        // prints as empty.
        sb.AppendFormat(", {0} = {1}", "Item0", _item0);
        sb.AppendFormat(", {0} = {1}", "Item1", _item1);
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
