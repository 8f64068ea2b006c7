/*
 * Extension methods on strings that the SQL layer uses in several ways. The SDL methods parse text
 * through Context.ParseDeclarations, or read it first through SdlText.TryRead in the generic form,
 * and turn a single declaration into a value. The line methods split text on any line break and
 * re-indent it or join it onto one line when rendering SQL. The bracketing methods split dotted
 * names while respecting brackets, then quote each part for SQL Server with [ ] or for other
 * dialects with double quotes. The remaining helpers cover base64url text, zipped text, streams
 * and enums.
 */
using System.Runtime.CompilerServices;
using Sydadex.Sql;
using System;
using System.Data.SqlClient;
using System.IO;
using System.IO.Compression;
using System.Text;
using System.Collections.Generic;
using System.Linq;
using Microsoft.VisualBasic.CompilerServices;
namespace Sydadex.Sql
{
    public static partial class ExtensionesDeString
    {
        /// <summary>
        /// True for any character of Environment.NewLine or any character written in the literal
        /// below; the comparison is ordinal, so a space or a tab counts as unusual.
        /// </summary>
        public static bool EsCaracterNormal(this char c)
        {
            if (Environment.NewLine.Contains(c.ToString()))
            {
                return true;
            }

            if ("/@%.:-0123456789qwertyuioplkjhgfdsazxcvbnnmĂĄĂŠĂ­Ă˛ĂşĂ ĂŤĂŻĂ˛ĂščÄĆĂşQWERTYUIOPLKJHGFDSAZXCVBNMĂĂĂĂĂĂĂĂĂĂ".Contains(c.ToString()))
            {
                return true;
            }

            return false;
        }

        /// <summary>
        /// Counts the characters EsCaracterNormal rejects, so "a b" gives 1 because of the space.
        /// </summary>
        public static int NumeroCaracteresRaros(this string cadena)
        {
            return cadena.ToCharArray().Where(c => !EsCaracterNormal(c)).Count();
        }

        /// <summary>
        /// A line break is prepended before parsing. Exactly one declaration is accepted, and zero
        /// or several throw QueryException. A DeclareDatabase is returned as is and a DeclareQuery
        /// is replaced by the result of its GetValue(). Anything else throws.
        /// </summary>
        public static object SydadexDeserialize(this string sdl, Context context)
        {
            var declareDatabases = context.ParseDeclarations(Environment.NewLine + sdl);
            if (declareDatabases.Count() != 1)
                throw new QueryException("Se esperaba una sola declaraciĂłn");
            var p = declareDatabases.Single();
            if (p is DeclareDatabase)
                return declareDatabases.Single();

            if (!(p is DeclareQuery))
                throw new QueryException("La instrucciĂłn no es valida, esperaba 'GO' o comando valido.");
            var statement = (DeclareQuery)p;
            return statement.GetValue();
        }

        /// <summary>
        /// After the fast path, the text is parsed in a new Context. An AssignmentList result is
        /// turned into a dictionary and mapped onto T by ExtensionesDeDictionary; any other result
        /// goes through the Visual Basic ToGenericParameter conversion.
        /// </summary>
        public static T SydadexDeserialize<T>(this string sdl)
        {
            // The form SydadexSerialize writes is read without the grammar; other SDL is parsed.
            object read;
            // A null read gives default(T), so a value type T gets its zero value instead of
            // failing on the cast.
            if (SdlText.TryRead(sdl, typeof(T), out read)) return read == null ? default(T) : (T)read;
            var deserializacion = SydadexDeserialize(sdl, new Context());
            var dictionary = deserializacion as AssignmentList;
            if (dictionary != null)
            {
                var dicc = dictionary.ToDictionary();
                return ExtensionesDeDictionary.SydadexDeserialize<T>(dicc);
            }
            return Conversions.ToGenericParameter<T>(deserializacion);
        }

        /// <summary>
        /// Has no SdlText fast path, and the direct cast throws InvalidCastException when the
        /// parsed value is not an IEnumerable&lt;T&gt;.
        /// </summary>
        public static IEnumerable<T> SydadexDeserializeList<T>(this string sdl)
        {
            return (IEnumerable<T>)SydadexDeserialize(sdl, new Context());
        }

        public static object SydadexDeserialize(this string sdl)
        {
            return ExtensionesDeString.SydadexDeserialize(sdl, new Context());
        }

        /// <summary>
        /// The separators are tried in array order at each position, so where NewLine is "\r\n",
        /// "a\r\nb\nc" gives "a", "b" and "c". Empty entries are kept, so "a\n" gives "a" and "".
        /// </summary>
        public static IEnumerable<string> Lineas(this string cadena)
        {
            return cadena.Split(new string[]
			{
				Environment.NewLine,
				"\r",
				"\n"
			}, StringSplitOptions.None);
        }

        /// <summary>
        /// TrimEnd is only used to test for blank lines, so whitespace-only lines are dropped while
        /// kept lines keep their trailing spaces. The result is materialised with ToList.
        /// </summary>
        public static IEnumerable<string> LineasSinEspacios(this string cadena)
        {
            return Lineas(cadena)
                .Select(c => new { Original = c, SinEspacios = c.TrimEnd() })
                .Where(c => !string.IsNullOrEmpty(c.SinEspacios))
                .Select(c => c.Original)
                .ToList();
        }

        /// <summary>
        /// The prefix is only applied when the text contains Environment.NewLine itself. With "  ",
        /// "a\r\n\r\nb" gives "  a\r\n  b", while single-line text comes back unindented and a
        /// blank text gives "".
        /// </summary>
        public static string Tabulado(this string cadena, string tabulacion)
        {
            tabulacion = (cadena.Contains(Environment.NewLine) ? tabulacion : string.Empty);
            return string.Join<string>(Environment.NewLine, LineasSinEspacios(cadena).Select(c => tabulacion + c));
        }

        /// <summary>
        /// The first non-blank line gets the prefix and each later line gets as many spaces as the
        /// prefix is long, so the lines align under it. With "x = " and "a\nb", the result is "x =
        /// a" followed by "    b". A blank cadena gives "" and the prefix is lost.
        /// </summary>
        public static string AgregaTabulado(this string prefix, string cadena)
        {
            var lineTabulado = new String(' ', prefix.Count());
            var lineasSinEspacios = LineasSinEspacios(cadena);
            List<string> lst = new List<string>();
            foreach (var lin in lineasSinEspacios)
            {
                if (lst.Count == 0)
                {
                    lst.Add(prefix + lin);
                }
                else
                {
                    lst.Add(lineTabulado + lin);
                }
            }
            return string.Join<string>(Environment.NewLine, lst);
        }

        /// <summary>
        /// Unlike Tabulado, every line is kept and prefixed, including blank lines and single-line
        /// text.
        /// </summary>
        public static string TabuladoTalCual(this string cadena, string tabulacion)
        {
            var lineas = Lineas(cadena).ToList().ConvertAll<string>(l => tabulacion + l);
            return string.Join<string>(Environment.NewLine, lineas);
        }

        public static string Tabulado(this string cadena)
        {
            if (cadena == null)
            {
                return null;
            }
            return ExtensionesDeString.Tabulado(cadena, "  ");
        }

        /// <summary>
        /// Each line is trimmed and joined with one space. No space is added after a line ending in
        /// a comma or before a line starting with lowercase "join ", so "select a,\r\n  b\r\nfrom
        /// t" gives "select a,b from t".
        /// </summary>
        public static string EnUnaLinea(this string cadena)
        {
            if (cadena == null)
            {
                return null;
            }
            StringBuilder stringBuilder = new StringBuilder();
            string previous = null;
            foreach (string line in ExtensionesDeString.Lineas(cadena))
            {
                string trimmed = line.Trim();
                if (previous != null && !previous.EndsWith(",") && !trimmed.StartsWith("join "))
                {
                    stringBuilder.Append(' ');
                }
                stringBuilder.Append(trimmed);
                previous = trimmed;
            }
            return stringBuilder.ToString().Trim();
        }

        public static string AgregarCrLf(this string cadena)
        {
            return cadena + Environment.NewLine;
        }

        public static string AgregarCrLfAlInicio(this string cadena)
        {
            return Environment.NewLine + cadena;
        }

        public static string TabuladoTalCual(this string cadena)
        {
            return ExtensionesDeString.TabuladoTalCual(cadena, "  ");
        }

        /// <summary>
        /// Removes trailing '\r' and '\n' characters by recursion until the last character is not
        /// part of Environment.NewLine, so "a\r\n\r\n" gives "a". Only NewLine's own characters
        /// trigger the trim.
        /// </summary>
        public static string TrimCrLf(this string cadena)
        {
            if (cadena == null)
            {
                return null;
            }
            // The empty string is returned early because Last() would throw on an empty sequence.
            if (cadena == string.Empty)
            {
                return cadena;
            }
            if ((Environment.NewLine).ToCharArray().Contains(cadena.ToCharArray().Last()))
            {
                return ExtensionesDeString.TrimCrLf(cadena.TrimEnd(new char[]
				{
					'\r'
				}).TrimEnd(new char[]
				{
					'\n'
				}));
            }
            return cadena;
        }

        /// <summary>
        /// Returns the whole string when it is no longer than chars; a negative chars makes
        /// Substring throw.
        /// </summary>
        public static string Left(this string cadena, int chars)
        {
            if (cadena.Length <= chars)
            {
                return cadena;
            }
            return cadena.Substring(0, chars);
        }

        /// <summary>
        /// The bytes come from Encoding.Default, so the hash of non-ASCII text depends on the
        /// platform's default encoding.
        /// </summary>
        public static string Md5Hash(this string input)
        {
            return ExtensionesDeBytes.Md5Hash(Encoding.Default.GetBytes(input));
        }

        /// <summary>
        /// The text is encoded as UTF-8 before ExtensionesDeStream.Zip compresses it; UnZip
        /// reverses this from the encoded form.
        /// </summary>
        public static string Zip(this string s)
        {
            string result;
            using (MemoryStream memoryStream = new MemoryStream(Encoding.UTF8.GetBytes(s.ToCharArray())))
            {
                result = ExtensionesDeStream.Zip(memoryStream);
            }
            return result;
        }

        /// <summary>
        /// Maps standard base64 to the URL-safe alphabet and drops the padding, so "ab+/==" gives
        /// "ab-_".
        /// </summary>
        internal static string ToBase64Url(string cadena)
        {
            return cadena.Replace('+', '-').Replace('/', '_').Replace("=", string.Empty);
        }

        /// <summary>
        /// Restores the standard alphabet and pads with '=' to a multiple of four characters, so
        /// "QQ" gives "QQ==".
        /// </summary>
        internal static string FromBase64Url(string encoded)
        {
            string s = encoded.Replace('-', '+').Replace('_', '/');
            while (s.Length % 4 != 0)
            {
                s += "=";
            }
            return s;
        }

        /// <summary>
        /// Standard base64 is also accepted, because only '-' and '_' are rewritten.
        /// </summary>
        public static byte[] DecodeFromBase64String(this string encoded)
        {
            return Convert.FromBase64String(ExtensionesDeString.FromBase64Url(encoded));
        }

        public static string UnZip(this string encoded)
        {
            byte[] rawBytes = ExtensionesDeString.DecodeFromBase64String(encoded);
            string result;
            using (MemoryStream memoryStream = new MemoryStream(rawBytes))
            {
                result = ExtensionesDeStream.UnZip(memoryStream);
            }
            return result;
        }

        public static Stream UnZipToStream(this string encoded)
        {
            byte[] rawBytes = ExtensionesDeString.DecodeFromBase64String(encoded);
            Stream result;
            using (MemoryStream memoryStream = new MemoryStream(rawBytes))
            {
                result = ExtensionesDeStream.Decompress(memoryStream);
            }
            return result;
        }

        /// <summary>
        /// The writer is left undisposed, so the stream stays open, and its position is at the end
        /// of the written bytes. Callers must seek to 0 before reading.
        /// </summary>
        public static Stream ToStream(this string s)
        {
            MemoryStream memoryStream = new MemoryStream();
            StreamWriter streamWriter = new StreamWriter(memoryStream);
            streamWriter.Write(s);
            streamWriter.Flush();
            return memoryStream;
        }

        /// <summary>
        /// Each dotted part is bracketed if needed and the parts are joined again, so "a.[b.c]"
        /// gives "[a].[b.c]". For SQL Server, the first of four parts is always bracketed unless it
        /// already starts with "[".
        /// </summary>
        public static string EncorchetaConsiderandoPuntos(this string cadena, SqlDialect estilo)
        {
            List<string> lst = DividePorPuntosConsiderandoCorchetes(cadena)
                .Select(c => ExtensionesDeString.EncorchetaSiToca(c, estilo))
                .ToList();
            if ((estilo == SqlDialect.SQLServer) && (lst.Count == 4) && !lst.First().StartsWith("["))
            {
                lst[0] = $"[{ lst.First()}]";
            }
            return string.Join(".", lst);
        }

        /// <summary>
        /// The dot-separated parts of a name; a dot inside brackets does not separate, so
        /// "a.[b.c].d" gives "a", "[b.c]" and "d".
        /// </summary>
        public static IEnumerable<string> DividePorPuntosConsiderandoCorchetes(this string cadena)
        {
            List<string> partes = new List<string>();
            StringBuilder actual = new StringBuilder();
            bool enCorchetes = false;
            foreach (char c in cadena)
            {
                if (c == '.' && !enCorchetes)
                {
                    partes.Add(actual.ToString());
                    actual.Clear();
                    continue;
                }
                if (c == '[') enCorchetes = true;
                else if (c == ']') enCorchetes = false;
                actual.Append(c);
            }
            // The last part is added after the loop, so "" gives one empty part and "a." gives "a"
            // and "". The first ']' closes a bracket, since nesting is not counted.
            partes.Add(actual.ToString());
            return partes;
        }

        /// <summary>
        /// The text whose UTF-8 bytes the hexadecimal digits spell, so "E29C85" gives a check-mark
        /// emoji.
        /// </summary>
        public static string ToEmoji(this string utf8Hex)
        {
            // An odd final digit is ignored because the length is halved; non-hex digits make
            // Convert.ToByte throw FormatException.
            byte[] bytes = new byte[utf8Hex.Length / 2];
            for (int i = 0; i < bytes.Length; i++)
            {
                bytes[i] = Convert.ToByte(utf8Hex.Substring(i * 2, 2), 16);
            }
            return Encoding.UTF8.GetString(bytes);
        }

        /// <summary>The text escaped for a URL query ("a b&amp;c" gives "a%20b%26c").</summary>
        public static string UrlEncoded(this string cadena)
        {
            return Uri.EscapeDataString(cadena);
        }

        /// <summary>The text, or an empty text for null.</summary>
        public static string EmptyIfNull(this string cadena)
        {
            return cadena ?? string.Empty;
        }

        /// <summary>
        /// True for a path or address that has to be resolved against another one: neither rooted
        /// nor an absolute URI.
        /// </summary>
        public static bool IsRelativePath(this string path)
        {
            return !Uri.IsWellFormedUriString(path, UriKind.Absolute) && !Path.IsPathRooted(path);
        }

        /// <summary>A random identifier of that many characters.</summary>
        public static string CreateGuid(this int length)
        {
            return Maths.CreateGuid(length);
        }

        /// <summary>Whether the text is a single Sydadex SQL SELECT (see Context.IsValidSelect).</summary>
        public static bool IsValidSelect(this string sydadexSql)
        {
            return Context.IsValidSelect(sydadexSql);
        }

        /// <summary>The folder at the path the text holds.</summary>
        public static DirectoryInfo ToDirectoryInfo(this string path)
        {
            return new DirectoryInfo(path);
        }

        /// <summary>
        /// Uses the SQL Server style.
        /// </summary>
        public static string EncorchetaConsiderandoPuntos(this string cadena)
        {
            return ExtensionesDeString.EncorchetaConsiderandoPuntos(cadena, SqlDialect.SQLServer);
        }

        /// <summary>
        /// For SQL Server, every leading '[' and trailing ']' is stripped independently, so "[a"
        /// also gives "a". Other dialects remove double quotes only when both ends have one.
        /// </summary>
        public static string Desencorcheta(this string cadena, SqlDialect estilo)
        {
            if (estilo == SqlDialect.SQLServer)
            {
                return cadena.TrimEnd(new char[]
	            {
		            ']'
	            }).TrimStart(new char[]
	            {
		            '['
	            });
            }
            else
            {
                if (cadena.StartsWith("\"") & cadena.EndsWith("\""))
                {
                    return cadena.Substring(1, cadena.Length - 2);
                }
                return cadena;
            }
        }

        public static string Desencorcheta(this string cadena)
        {
            return ExtensionesDeString.Desencorcheta(cadena, SqlDialect.SQLServer);
        }

        /// <summary>
        /// Uses the same test as the SQL Server form, but other dialects wrap the name in double
        /// quotes instead of brackets.
        /// </summary>
        public static string EncorchetaSiToca(this string cadena, SqlDialect estilo)
        {
            if (estilo == SqlDialect.SQLServer)
            {
                return ExtensionesDeString.EncorchetaSiToca(cadena);
            }
            if (ExtensionesDeString.NecesitaEncorchetado(cadena))
            {
                return $"\"{cadena}\"";
            }
            return cadena;
        }

        public static string EncorchetaSiToca(this string cadena)
        {
            if (ExtensionesDeString.NecesitaEncorchetado(cadena))
            {
                return StringUtils.Format("[{0}]", cadena);
            }
            return cadena;
        }

        /// <summary>
        /// A name stays bare when it is the special literal or empty, already starts with "[" or
        /// "@", or passes the character test below.
        /// </summary>
        private static bool NecesitaEncorchetado(string nombre)
        {
            // The empty check must come first, because First() below would throw on an empty name.
            if (Operators.CompareString(nombre, "~REG~ISTRY~", false) == 0 | Operators.CompareString(nombre, string.Empty, false) == 0)
                return false;

            if (nombre.StartsWith("["))
                return false;
            if (nombre.StartsWith("@"))
                return false;
            string[] palabrasReservadas;
            palabrasReservadas = new string[]
	            {
		            "NULL",
		            "SUM(",
		            "COUNT(",
		            "DEFAULT",
		            "MAX(",
		            "MIN(",
		            "SELECT",
		            ".INI",
		            "POW(",
		            ".STEP"
	            };
            string[] array = palabrasReservadas;
            // Reserved words match only as the whole uppercased name, so "null" is bracketed but
            // "nullable" is not matched here.
            bool sqlPalabraReservada = array.Contains(nombre.ToUpperInvariant());
            var caracteresNoVariables = nombre.ToUpperInvariant().ToList();
            var comienzoSerie = "_1234567890@@@@@sys".ToUpperInvariant();
            var caracteresPermitidos = comienzoSerie + "1234567890";
            // A name stays bare only when every uppercased character is in the allowed set, its
            // first character is in the starting set, and it is not reserved. "_1" stays as it is,
            // while "Id" becomes "[Id]".
            var primerCaracterNoVariable = caracteresNoVariables.TrueForAll(c2 => caracteresPermitidos.Contains(c2.ToString()));
            var primerCaracterVariable = comienzoSerie.Contains(caracteresNoVariables.First().ToString());
            if (primerCaracterNoVariable & primerCaracterVariable & !sqlPalabraReservada)
            {
                return false;
            }
            return true;
        }

        /// <summary>
        /// Brackets are removed only when both ends have one, and then all leading '[' and trailing
        /// ']' go, so "[[a]]" gives "a" while "[a" is unchanged.
        /// </summary>
        public static string SinCorchetes(this string cadena)
        {
            if (cadena.StartsWith("[") & cadena.EndsWith("]"))
            {
                return cadena.TrimEnd(new char[]
	            {
		            ']'
	            }).TrimStart(new char[]
	            {
		            '['
	            });
            }
            return cadena;
        }

        /// <summary>
        /// Removes brackets anywhere in the name, so "[dbo].[T] " gives "DBO.T".
        /// </summary>
        public static string ToIdentifierInvariant(this string nombre)
        {
            return nombre.Replace("[", string.Empty).Replace("]", string.Empty).Trim().ToUpperInvariant();
        }

        /// <summary>
        /// The comparison is binary after uppercasing and trimming both strings, so " ab " matches
        /// "AB".
        /// </summary>
        public static bool EsEquivalente(this string s1, string s2)
        {
            return Operators.CompareString(s1.ToUpperInvariant().Trim(), s2.ToUpperInvariant().Trim(), false) == 0;
        }

        /// <summary>
        /// Enum.IsDefined with a string matches a member name exactly and case-sensitively.
        /// Otherwise the default's ToString() is parsed, and without a default the first value from
        /// Enum.GetValues is returned.
        /// </summary>
        public static object ToEnum(this string cadena, Type enumType, object @default = null)
        {
            if (System.Enum.IsDefined(enumType,cadena))
            {
                return System.Enum.Parse(enumType,cadena);
            }
            if (@default != null)
            {
                return System.Enum.Parse(enumType,@default.ToString());
            }

            var array = System.Enum.GetValues(enumType);
            return array.GetValue(0);
        }
    }
}
