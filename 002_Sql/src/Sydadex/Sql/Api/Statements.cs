using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Net;
using System.Text.RegularExpressions;

namespace Sydadex.Sql {
    /// <summary>Parsed instructions as the job engine reads them.</summary>
    public static partial class ExtensionesDeInstruccion {
        /// <summary>The tags (&lt;&lt;name=value&gt;&gt;) written before the instruction; none when it has no tags.</summary>
        public static StringDictionary<object> Tags(this IInstruccion instruction) {
            SelectStm select = instruction as SelectStm;
            ScriptNode node = instruction as ScriptNode;
            AliasedSelect tagged = select != null || node == null ? null : (AliasedSelect)node.FindAncestor(typeof(AliasedSelect));
            Dictionary<string, object> tags = select != null ? select.Tags : tagged != null && tagged.TagList != null ? (Dictionary<string, object>)tagged.TagList.Values() : null;
            StringDictionary<object> result = new StringDictionary<object>();
            foreach (KeyValuePair<string, object> tag in tags ?? new Dictionary<string, object>()) {
                result[tag.Key] = tag.Value;
            }
            return result;
        }

        /// <summary>The instruction written back as Sydadex SQL.</summary>
        public static string SentenciaSydadexSql(this IInstruccion instruction) {
            SelectStm select = instruction as SelectStm;
            if (select != null) {
                return select.SydadexSql();
            }
            QueryContext c = new QueryContext();
            c.Mode(default(SqlOptions));
            return ((ScriptNode)instruction).RenderSql(c);
        }

        /// <summary>True when the instruction is (or declares) an object of type T, such as a job action.</summary>
        public static bool IsAction<T>(this IInstruccion instruction) {
            return DeclaredValue(instruction) is T;
        }

        public static T ToAction<T>(this IInstruccion instruction) {
            return (T)DeclaredValue(instruction);
        }

        /// <summary>The object a declaration instruction stands for; the instruction itself for others.</summary>
        private static object DeclaredValue(IInstruccion instruction) {
            ScriptNode node = instruction as ScriptNode;
            return node == null ? instruction : CoreModule.Try(() => node.Value(), instruction);
        }
    }

    public partial class SelectStm {
        private static readonly Regex modifiers = new Regex(@"^\s*SELECT\s+(?<distinct>DISTINCT\s+)?(?:TOP\s*\(?\s*(?<top>\d+)\s*\)?\s*(?<percent>PERCENT)?)?", RegexOptions.IgnoreCase);

        private Match Modifiers() {
            return modifiers.Match(SydadexSql());
        }

        /// <summary>True for SELECT *.</summary>
        public bool IsSelectAll {
            get { return EsSelectAsterisco(); }
        }

        public bool IsSelectDistinct {
            get { return Modifiers().Groups["distinct"].Success; }
        }

        public bool IsTop {
            get { return Modifiers().Groups["top"].Success; }
        }

        /// <summary>The n of TOP n, or 0 without TOP.</summary>
        public int TopLimit {
            get {
                Group top = Modifiers().Groups["top"];
                return top.Success ? int.Parse(top.Value, CultureInfo.InvariantCulture) : 0;
            }
        }

        public bool IsPercent {
            get { return Modifiers().Groups["percent"].Success; }
        }

        public IEnumerable<ISydadexColumn> SydadexColumns {
            get { return Columns; }
        }
    }

    public static partial class ExtensionesDeCatalogo {
        /// <summary>The SQL dialect of the catalogue: its data source's.</summary>
        public static SqlDialect Dialect(this ICatalog catalog) {
            return catalog.DataSource == null ? SqlDialect.SQLServer : catalog.DataSource.Dialect;
        }
    }

    /// <summary>Folders of the machine and the user.</summary>
    public static class Directories {
        public static DirectoryInfo CommonApplicationData {
            get { return new DirectoryInfo(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)); }
        }

        public static DirectoryInfo UserApplicationDataDirectory {
            get { return new DirectoryInfo(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)); }
        }

        public static DirectoryInfo TempDirectory {
            get { return new DirectoryInfo(Path.GetTempPath()); }
        }
    }

    /// <summary>Settings of the whole program.</summary>
    public static class Globals {
        /// <summary>Credentials by host that downloads from those hosts use.</summary>
        public static StringDictionary<NetworkCredential> CredentialsProvider { get; set; }
    }

    /// <summary>Values written the same in every culture the program runs in.</summary>
    public static class NeutralForm {
        public static string FormatNeutral(object value, CultureInfo culture) {
            if (value == null || value is DBNull) {
                return string.Empty;
            }
            if (value is DateTime) {
                return ((DateTime)value).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture);
            }
            return Convert.ToString(value, culture ?? CultureInfo.InvariantCulture);
        }
    }

    public static partial class ExtensionesDeDirectoryInfo {
        /// <summary>The folder of the git repository the folder is in (the one holding .git), or null.</summary>
        public static DirectoryInfo GitDirectory(this DirectoryInfo directory) {
            for (DirectoryInfo d = directory; d != null; d = d.Parent) {
                if (Directory.Exists(Path.Combine(d.FullName, ".git")) || File.Exists(Path.Combine(d.FullName, ".git"))) {
                    return d;
                }
            }
            return null;
        }
    }
}
