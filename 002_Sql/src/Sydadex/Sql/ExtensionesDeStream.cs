using System;
using System.IO;
using System.IO.Compression;
using System.Security.Cryptography;
using System.Text;

namespace Sydadex.Sql {
    /// <summary>
    /// Compression behind ExtensionesDeString.Zip/UnZip: GZip, carried as URL-safe Base64 text.
    /// </summary>
    public static class ExtensionesDeStream {
        /// <summary>The stream's whole content (from its start, where it can seek) compressed as text.</summary>
        public static string Zip(this Stream input) {
            if (input.CanSeek) input.Position = 0;
            using (MemoryStream output = new MemoryStream()) {
                using (GZipStream gzip = new GZipStream(output, CompressionMode.Compress, true)) {
                    input.CopyTo(gzip);
                }
                return ExtensionesDeString.ToBase64Url(Convert.ToBase64String(output.ToArray()));
            }
        }

        /// <summary>The text (UTF-8) that the compressed stream holds.</summary>
        internal static string UnZip(Stream compressed) {
            using (Stream plain = Decompress(compressed)) {
                return ExtensionesDeBytes.GetString(((MemoryStream)plain).ToArray());
            }
        }

        /// <summary>Decompresses the whole stream into a new memory stream, positioned at its start.</summary>
        internal static Stream Decompress(Stream compressed) {
            MemoryStream plain = new MemoryStream();
            using (GZipStream gzip = new GZipStream(compressed, CompressionMode.Decompress, true)) {
                gzip.CopyTo(plain);
            }
            plain.Position = 0;
            return plain;
        }
    }

    internal static class ExtensionesDeBytes {
        /// <summary>The MD5 hash as lower-case hexadecimal.</summary>
        internal static string Md5Hash(byte[] bytes) {
            using (MD5 md5 = MD5.Create()) {
                StringBuilder hex = new StringBuilder();
                foreach (byte b in md5.ComputeHash(bytes)) {
                    hex.Append(b.ToString("x2"));
                }
                return hex.ToString();
            }
        }

        /// <summary>The text in the bytes: the encoding is taken from a byte order mark, UTF-8 without one.</summary>
        internal static string GetString(byte[] bytes) {
            using (StreamReader reader = new StreamReader(new MemoryStream(bytes), Encoding.UTF8, true)) {
                return reader.ReadToEnd();
            }
        }
    }
}
