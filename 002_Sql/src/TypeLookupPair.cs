#region TypeLookupPair
/// <summary>
/// Equals and GetHashCode stay consistent only while each item's own Equals and GetHashCode agree
/// with each other.
/// </summary>
internal sealed class TypeLookupPair<T0, T1> : System.IEquatable<TypeLookupPair<T0, T1>> {
  #region Fields
  private readonly T0 _item1;
  private readonly T1 _item2;
  #endregion
  #region Constructor
  public TypeLookupPair(T0 t, T1 u) {
    _item1 = t;
    _item2 = u;
  }
  #endregion
  #region Methods
  ///<summary>Determines whether the specified tuple is equal to the current tuple.</summary>
  ///<param name="t">The tuple to compare with the current tuple</param>
  public bool Equals(TypeLookupPair<T0, T1> t) {
    bool _match = true;
    if (t == null) { return false; }
    TypeLookupPair<T0, T1> _tuple = t;
    if (_item1 == null) {
      if (_tuple._item1 != null) { return false; }
    } else if (_tuple._item1 == null) { return false; }
    if ((_item1 != null) && (_tuple._item1 != null) && !_item1.Equals(_tuple._item1)) { return false; }
    if (_item2 == null) {
      if (_tuple._item2 != null) { return false; }
    } else if (_tuple._item2 == null) { return false; }
    if ((_item2 != null) && (_tuple._item2 != null) && !_item2.Equals(_tuple._item2)) { return false; }
    _tuple = null;
    return _match;
  }
  ///<summary>Determines whether the specified Object is equal to the current Object.</summary>
  ///<param name="obj">The Object to compare with the current Object.</param>
  public override bool Equals(object obj) {
    // Null, another type or another generic instantiation becomes null through the cast and
    // returns false.
    return Equals(obj as TypeLookupPair<T0, T1>);
  }
  ///<summary>Serves as a hash function for a particular type.</summary>
  public override int GetHashCode() {
    // hash = (seed * m + h1) * m + h2 with m = -1521134295, wrapping on overflow. A null item
    // contributes 0.
    int _hash = -1668828577;
    _hash *= -1521134295;
    if (_item1 != null) { _hash += _item1.GetHashCode(); }
    _hash *= -1521134295;
    if (_item2 != null) { _hash += _item2.GetHashCode(); }
    return _hash;
  }
  ///<summary>Returns a string that represents the current Object.</summary>
  public override string ToString() {
    System.Text.StringBuilder _sb = new System.Text.StringBuilder("{");
    // Null items format as empty text, e.g. {Item1:a, Item2:}.
    _sb.AppendFormat("{0}:{1}", "Item1", _item1);
    _sb.AppendFormat(", {0}:{1}", "Item2", _item2);
    _sb.Append('}');
    return _sb.ToString();
  }
  ///<summary>Get Item1.</summary>
  public T0 GetFirstItem() {
    return _item1;
  }
  ///<summary>Get Item2.</summary>
  public T1 GetSecondItem() {
    return _item2;
  }
  #endregion
}
#endregion
