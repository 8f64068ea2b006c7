using System.IO;

namespace Sydadex.Sql {
    public static partial class ExtensionesDeDirectoryInfo {
        /// <summary>The subfolder with that name (it need not exist).</summary>
        public static DirectoryInfo CombineDirectory(this DirectoryInfo directory, string name) {
            return new DirectoryInfo(Path.Combine(directory.FullName, name));
        }

        /// <summary>The file with that name in the folder (it need not exist).</summary>
        public static FileInfo Combine(this DirectoryInfo directory, string fileName) {
            return new FileInfo(Path.Combine(directory.FullName, fileName.TrimStart('/', '\\')));
        }

        /// <summary>Creates the folder, and the folders above it, when it does not exist.</summary>
        public static void CreateIfNotExists(this DirectoryInfo directory) {
            if (!Directory.Exists(directory.FullName)) {
                directory.Create();
            }
        }
    }
}
