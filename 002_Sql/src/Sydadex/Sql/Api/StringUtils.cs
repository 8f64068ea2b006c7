using System.Globalization;

namespace Sydadex.Sql {
    internal static class StringUtils {
        /// <summary>String.Format with the invariant culture, so numbers and dates in SQL do not depend on the machine.</summary>
        internal static string Format(string format, params object[] args) {
            return string.Format(CultureInfo.InvariantCulture, format, args);
        }
    }
}
