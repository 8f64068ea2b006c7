using System;
using System.Text;

namespace Sydadex.Sql {
    public static class Maths {
        private static readonly string sessionGuid = CreateGuid(32);

        /// <summary>A random identifier of that many hexadecimal characters.</summary>
        public static string CreateGuid(int length) {
            StringBuilder guid = new StringBuilder();
            while (guid.Length < length) {
                guid.Append(Guid.NewGuid().ToString("N"));
            }
            return guid.ToString(0, length);
        }

        /// <summary>One identifier for the whole run of the program.</summary>
        public static string SessionGuid {
            get { return sessionGuid; }
        }
    }
}
