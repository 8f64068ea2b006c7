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

        private static readonly Random random = new Random();

        /// <summary>A random password of that many letters and digits (none that can be taken for another: no O, 0, I, l, 1).</summary>
        public static string RandomPassword(int length) {
            const string characters = "ABCDEFGHJKLMNPQRSTUVWXYZabcdefghijkmnopqrstuvwxyz23456789";
            StringBuilder password = new StringBuilder();
            lock (random) {
                while (password.Length < length) {
                    password.Append(characters[random.Next(characters.Length)]);
                }
            }
            return password.ToString();
        }

        /// <summary>One identifier for the whole run of the program.</summary>
        public static string SessionGuid {
            get { return sessionGuid; }
        }
    }
}
