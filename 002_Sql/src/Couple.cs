/*
 * Holds two read-only values and gives the pair value semantics. Equality compares both parts
 * element by element, and the hash code combines both parts, so equal pairs hash alike and the
 * type can key a dictionary or set. ToString labels the left value "Channel" and the right value
 * "System".
 */
using System;
using System.Text;

internal sealed class Couple<T0,T1> : IEquatable<Couple<T0,T1>> {
    public Couple(T0 leftValue, T1 rightValue) {
        left = leftValue;
        right = rightValue;
    }
    public bool Equals(Couple<T0,T1> other) {
        if (other == null) {
            return false;
        }
        // Null on both sides counts as equal; null on one side only is unequal. Value types are
        // never null.
        if (left == null) {
            if (other.left != null) {
                return false;
            }
        } else {
            if (other.left == null) {
                return false;
            }
            if (!(left.Equals(other.left))) {
                return false;
            }
        }
        if (right == null) {
            if (other.right != null) {
                return false;
            }
        } else {
            if (other.right == null) {
                return false;
            }
            if (!(right.Equals(other.right))) {
                return false;
            }
        }
        return true;
    }
    public override bool Equals(object obj) {
        // A null argument, or any object that is not this exact Couple type, becomes null through
        // as, so the typed Equals returns false.
        return Equals(obj as Couple<T0,T1>);
    }
    public override int GetHashCode() {
        // The multiply between the two parts makes order count, so swapped values usually hash
        // differently. A null part adds nothing, and the int arithmetic wraps on overflow when
        // unchecked.
        int hash = -1260406079;
        hash = hash * -1521134295;
        if (left != null) {
            hash = hash + left.GetHashCode();
        }
        hash = hash * -1521134295;
        if (right != null) {
            hash = hash + right.GetHashCode();
        }
        return hash;
    }
    public override string ToString() {
        StringBuilder builder = new System.Text.StringBuilder(@"{");
        builder.AppendFormat(@"{0}: {1}", @"Channel", left);
        builder.AppendFormat(@", {0}: {1}", @"System", right);
        builder.Append('}');
        return builder.ToString();
    }
    public T0 GetLeft() {
        return left;
    }
    public T1 GetRight() {
        return right;
    }
    private readonly T0 left;
    private readonly T1 right;
}
