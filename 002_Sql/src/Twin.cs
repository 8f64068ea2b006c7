#region Twin
/// <summary>
/// Two-item composite key. Getters return the stored values as they are, so a mutable item read out
/// and changed also changes this pair's equality and hash.
/// </summary>
internal sealed class Twin<T0, T1> : System.IEquatable<Twin<T0, T1>> {
  #region Fields
  private readonly T0 _item1;
  private readonly T1 _item2;
  #endregion
  #region Constructor
  public Twin(T0 t, T1 u) {
    _item1 = t;
    _item2 = u;
  }
  #endregion
  #region Methods
  ///<summary>Determines whether the specified Object is equal to the current Object.</summary>
  ///<param name="obj">The Object to compare with the current Object.</param>
  public override bool Equals(object obj) {
    return Equals(obj as Twin<T0, T1>);
  }
  ///<summary>Determines whether the specified tuple is equal to the current tuple.</summary>
  ///<param name="t">The tuple to compare with the current tuple</param>
  public bool Equals(Twin<T0, T1> t) {
    bool _match = true;
    if (t == null) { return false; }
    Twin<T0, T1> _tuple = t;
    // A missing value on either side ends the comparison as unequal unless both are missing.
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
    // The seed differs from the other pair classes, and multiplying before each addition keeps the
    // two item positions distinct.
    int _hash = 357371750;
    _hash *= -1521134295;
    if (_item1 != null) { _hash += _item1.GetHashCode(); }
    _hash *= -1521134295;
    if (_item2 != null) { _hash += _item2.GetHashCode(); }
    return _hash;
  }
  ///<summary>Returns a string that represents the current Object.</summary>
  public override string ToString() {
    System.Text.StringBuilder _sb = new System.Text.StringBuilder("{");
    // (1, "x") prints "{Item1:1, Item2:x}".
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
