using System;
using System.IO;

namespace Sydadex.Sql {
    /// <summary>
    /// The text of a path of any kind (a file, a folder, a web address), as SDL writes it; it turns
    /// into the object it names.
    /// </summary>
    [StringWidening]
    public class GenericPathString {
        private readonly string path;

        public GenericPathString(string path) {
            this.path = path;
        }

        public static implicit operator GenericPathString(string path) {
            return path == null ? null : new GenericPathString(path);
        }

        public static implicit operator string(GenericPathString path) {
            return path == null ? null : path.path;
        }

        /// <summary>The address the path names.</summary>
        public static implicit operator Uri(GenericPathString path) {
            return path == null ? null : path.path.ToUri();
        }

        /// <summary>The text of the path.</summary>
        public string Path {
            get { return path; }
        }

        /// <summary>The host of the address the path names (a bucket's "name.s3.amazonaws.com").</summary>
        public string Host {
            get { return ((Uri)this).Host; }
        }

        /// <summary>The file, folder, address or other value the path names, as T.</summary>
        public T ConvertTo<T>(object argument = null) {
            return (T)typeof(T).CreateFrom(path, argument);
        }

        public override string ToString() {
            return path;
        }
    }

    public static class ExtensionesDeGenericPathString {
        public static GenericPathString ToGenericPathString(this FileSystemInfo location) {
            return location == null ? null : new GenericPathString(location.FullName);
        }
    }

    /// <summary>What the queries of a job or a panel share: the catalogue and the connection they run on.</summary>
    public interface ISharedContext {
        ICatalog Catalog { get; set; }
        IDataSource Connection { get; set; }
    }

    /// <summary>Base of the test classes of the programs that use this library.</summary>
    public abstract class SydadexSqlTest {
        /// <summary>The git repository the tests run from.</summary>
        public DirectoryInfo GitDirectory {
            get { return new DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory).GitDirectory(); }
        }
    }

}
