// Stand-in for squirrel.windows' UpdateManager (not served). A plain updater: it reports the version of
// the running program as installed, finds no release to apply, and restarts a program on request.
using System;
using System.Diagnostics;
using System.Reflection;
using System.Threading.Tasks;

namespace Squirrel
{
    public class SemanticVersion
    {
        public SemanticVersion(Version version) { Version = version; }
        public Version Version { get; }
        public override string ToString() => Version?.ToString();
    }

    public class ReleaseEntry
    {
        public SemanticVersion Version { get; set; }
    }

    public class UpdateManager : IDisposable
    {
        public UpdateManager(string urlOrPath) { UrlOrPath = urlOrPath; }

        public string UrlOrPath { get; }

        public SemanticVersion CurrentlyInstalledVersion
        {
            get
            {
                var version = (Assembly.GetEntryAssembly() ?? Assembly.GetExecutingAssembly()).GetName().Version;
                return version == null ? null : new SemanticVersion(version);
            }
        }

        /// <summary>No release is applied by this stand-in: the result is null, as when no update is found.</summary>
        public Task<ReleaseEntry> UpdateApp() => Task.FromResult<ReleaseEntry>(null);

        public static void RestartApp(string exeToStart = null, string arguments = null)
        {
            var exe = exeToStart ?? Process.GetCurrentProcess().MainModule.FileName;
            Process.Start(exe, arguments ?? string.Empty);
            Environment.Exit(0);
        }

        public void Dispose() { }
    }
}
