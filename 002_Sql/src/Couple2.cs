#region Couple2
/// <summary>
/// Equal only when both items match in order. The fields are readonly, but a mutable item can still
/// change and move the hash while the pair is a dictionary key.
/// </summary>
internal sealed class Couple2<T0, T1> : System.IEquatable<Couple2<T0, T1>> {
  #region Fields
  private readonly T0 _item1;
  private readonly T1 _item2;
  #endregion
  #region Constructor
  public Couple2(T0 t, T1 u) {
    _item1 = t;
    _item2 = u;
  }
  #endregion
  #region Methods
  ///<summary>Determines whether the specified Object is equal to the current Object.</summary>
  ///<param name="obj">The Object to compare with the current Object.</param>
  public override bool Equals(object obj) {
    return Equals(obj as Couple2<T0, T1>);
  }
  ///<summary>Determines whether the specified tuple is equal to the current tuple.</summary>
  /// <param name="t">The tuple to compare with the current tuple</param>
  public bool Equals(Couple2<T0, T1> t) {
    bool _match = true;
    if (t == null) { return false; }
    Couple2<T0, T1> _tuple = t;
    // A null on only one side means unequal, and two nulls count as a match. The item's Equals is
    // reached only when both sides are non-null.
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
  ///<summary>Serves as a hash function for a particular type.</summary>
  public override int GetHashCode() {
    // Each pair class starts from its own seed. A null item and an item hashing to 0 give the same
    // hash, and Equals then tells them apart.
    int _hash = 33198380;
    _hash *= -1521134295;
    if (_item1 != null) { _hash += _item1.GetHashCode(); }
    _hash *= -1521134295;
    if (_item2 != null) { _hash += _item2.GetHashCode(); }
    return _hash;
  }
  ///<summary>Returns a string that represents the current Object.</summary>
  public override string ToString() {
    System.Text.StringBuilder _sb = new System.Text.StringBuilder("{");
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
