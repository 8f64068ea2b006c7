/*
 * Stores two read-only values and compares them as a unit. Two instances are equal when both first
 * values and both second values are equal, with a null part matching only null. GetHashCode folds
 * both parts into one number that stays consistent with that equality. ToString prints the first
 * value as "Channel" and the second as "Store".
 */
using System;
using System.Text;

internal sealed class Pair2<T0,T1> : IEquatable<Pair2<T0,T1>> {
    public Pair2(T0 firstValue, T1 secondValue) {
        first = firstValue;
        second = secondValue;
    }
    public override bool Equals(object obj) {
        // Through as, a null argument or any other type yields null, which the typed overload
        // rejects.
        return Equals(obj as Pair2<T0,T1>);
    }
    public bool Equals(Pair2<T0,T1> other) {
        if (other == null) {
            return false;
        }
        // An unconstrained type parameter is null-checked as it is; value types never test
        // null. Two nulls match; one null does not.
        if (first == null) {
            if (other.first != null) {
                return false;
            }
        } else {
            if (other.first == null) {
                return false;
            }
            if (!(first.Equals(other.first))) {
                return false;
            }
        }
        if (second == null) {
            if (other.second != null) {
                return false;
            }
        } else {
            if (other.second == null) {
                return false;
            }
            if (!(second.Equals(other.second))) {
                return false;
            }
        }
        return true;
    }
    public override int GetHashCode() {
        // Each step computes hash * -1521134295 plus the part's hash, skipping a null part, so the
        // seed and the factor make the order of the parts significant. The int arithmetic may wrap
        // on overflow in an unchecked context.
        int hash = 1519974425;
        hash = hash * -1521134295;
        if (first != null) {
            hash = hash + first.GetHashCode();
        }
        hash = hash * -1521134295;
        if (second != null) {
            hash = hash + second.GetHashCode();
        }
        return hash;
    }
    public override string ToString() {
        StringBuilder builder = new System.Text.StringBuilder(@"{");
        builder.AppendFormat(@"{0}: {1}", @"Channel", first);
        builder.AppendFormat(@", {0}: {1}", @"Store", second);
        builder.Append('}');
        return builder.ToString();
    }
    public T0 GetFirst() {
        return first;
    }
    public T1 GetSecond() {
        return second;
    }
    private readonly T0 first;
    private readonly T1 second;
}
