#region LineTrimPair
///<summary>Tuple with strict type matching. Null matches only with Null.</summary>
internal sealed class LineTrimPair<T0, T1> : System.IEquatable<LineTrimPair<T0, T1>> {
  #region Fields
  private readonly T0 _item1;
  private readonly T1 _item2;
  #endregion
  #region Constructor
  public LineTrimPair(T0 t, T1 u) {
    _item1 = t;
    _item2 = u;
  }
  #endregion
  #region Methods
  ///<summary>Determines whether the specified Object is equal to the current Object.</summary>
  ///<param name="obj">The Object to compare with the current Object.</param>
  public override bool Equals(object obj) {
    // Anything that is not this exact pair type, including a pair with other type arguments, casts
    // to null and compares unequal.
    return Equals(obj as LineTrimPair<T0, T1>);
  }
  ///<summary>Determines whether the specified tuple is equal to the current tuple.</summary>
  ///<param name="t">The tuple to compare with the current tuple</param>
  public bool Equals(LineTrimPair<T0, T1> t) {
    bool _match = true;
    if (t == null) { return false; }
    LineTrimPair<T0, T1> _tuple = t;
    // Null matches only null. For a value-type item this test is always false, so the item's own
    // Equals decides.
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
    // The result depends on item order, so (a, b) and (b, a) usually hash differently. A null item
    // adds 0, and overflow wraps in the default unchecked context.
    int _hash = -1420213651;
    _hash *= -1521134295;
    if (_item1 != null) { _hash += _item1.GetHashCode(); }
    _hash *= -1521134295;
    if (_item2 != null) { _hash += _item2.GetHashCode(); }
    return _hash;
  }
  ///<summary>Returns a string that represents the current Object.</summary>
  public override string ToString() {
    System.Text.StringBuilder _sb = new System.Text.StringBuilder("{");
    // A null item prints as empty text: (5, null) gives "{Item1:5, Item2:}".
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
