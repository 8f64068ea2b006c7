using System;
using System.IO;
using System.Reflection;

namespace Sydadex.Sql {
    public static partial class ExtensionesDeString {
        /// <summary>The SDL read as T, its relative paths taken from the folder given.</summary>
        public static T SydadexDeserialize<T>(this string sdl, GenericPathString baseDirectory) {
            return InDirectory(baseDirectory, () => sdl.SydadexDeserialize<T>());
        }

        /// <summary>The value of the function run with the folder given as current, so that relative paths are taken from it.</summary>
        private static T InDirectory<T>(GenericPathString baseDirectory, Func<T> function) {
            string current = Directory.GetCurrentDirectory();
            if (baseDirectory != null) {
                Directory.SetCurrentDirectory(baseDirectory);
            }
            try {
                return function();
            } finally {
                Directory.SetCurrentDirectory(current);
            }
        }

        /// <summary>The SDL read as the type, or null when it can't be read.</summary>
        public static object TrySydadexDeserializeOf(this string sdl, Type type) {
            object value;
            return CoreModule.Try(() => SdlText.TryRead(sdl, type, out value) ? value : null, null);
        }

        /// <summary>Reads the SDL into the object: each property that SDL writes takes the value read; no text reads nothing.</summary>
        public static void SydadexDeserializeInto(this string sdl, object target, GenericPathString baseDirectory = null) {
            if (string.IsNullOrWhiteSpace(sdl) || InDirectory(baseDirectory, () => SdlText.TryReadInto(sdl, target))) {
                return;
            }
            object read = sdl.SydadexDeserialize<object>(baseDirectory);
            if (read == null) {
                return;
            }
            foreach (PropertyInfo property in ExtensionesDeObject.SerializedProperties(target.GetType())) {
                PropertyInfo source = read.GetType().GetProperty(property.Name, BindingFlags.Public | BindingFlags.Instance);
                if (source != null && source.CanRead) {
                    property.SetValue(target, source.GetValue(read));
                }
            }
        }

        /// <summary>The enumeration value the text names, or the default given.</summary>
        public static T ToEnum<T>(this string text, T @default = default(T)) {
            return (T)text.ToEnum(typeof(T), @default);
        }
    }

    public static partial class ExtensionesDeUri {
        public static T SydadexDeserialize<T>(this Uri uri) {
            return DownloadString(uri).SydadexDeserialize<T>();
        }
    }

    public static partial class ExtensionesDeFileInfo {
        /// <summary>The SDL of the file read as T, its relative paths taken from the file's folder.</summary>
        public static T SydadexDeserialize<T>(this FileInfo file) {
            return file.ReadAllText().SydadexDeserialize<T>(file.Directory.ToGenericPathString());
        }

        /// <summary>Reads the SDL of the file into the object, its relative paths taken from the file's folder; a missing file leaves the object as it is.</summary>
        public static void SydadexDeserializeInto(this FileInfo file, object target) {
            file.Refresh();
            if (!file.Exists) {
                return;
            }
            file.ReadAllText().SydadexDeserializeInto(target, file.Directory.ToGenericPathString());
        }

        /// <summary>Writes the text to the file, making its folder, unless the file already holds it.</summary>
        public static void CreateOrUpdate(this FileInfo file, string text) {
            file.Refresh();
            if (file.Exists && file.ReadAllText() == text) {
                return;
            }
            file.Directory.Create();
            File.WriteAllText(file.FullName, text);
            file.Refresh();
        }

        /// <summary>The SDL of the file read as T, or the default when the file is missing or can't be read.</summary>
        public static T TrySydadexDeserialize<T>(this FileInfo file) {
            return CoreModule.Try(() => file.Exists ? file.SydadexDeserialize<T>() : default(T), default(T));
        }
    }

    public static partial class ExtensionesDeObject {
        public static bool Is<T>(this object value) {
            return value is T;
        }

        /// <summary>The object as T. (In this library's own namespace it hides LINQ's Cast: lists there use Enumerable.Cast.)</summary>
        public static T Cast<T>(this object value) {
            return (T)value;
        }
    }

    public static class ExtensionesDeSqlDialect {
        /// <summary>True where the database has the catalogue views that foreign keys are read from (SQL Server).</summary>
        public static bool SydadexForeignKeyViewAvailable(this SqlDialect dialect) {
            return dialect == SqlDialect.SQLServer;
        }
    }
}
