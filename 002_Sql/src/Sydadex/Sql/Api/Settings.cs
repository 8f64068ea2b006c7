using System.Configuration;

namespace Sydadex.Sql {
    /// <summary>The library's application settings (it defines none of its own).</summary>
    internal sealed class Settings : ApplicationSettingsBase {
        private static readonly Settings defaultInstance = (Settings)Synchronized(new Settings());

        public static Settings Default {
            get { return defaultInstance; }
        }
    }
}
