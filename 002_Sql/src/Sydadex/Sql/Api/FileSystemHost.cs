using Microsoft.VisualBasic.Devices;

namespace Sydadex.Sql {
    /// <summary>The computer the library runs on, for its file system (the Visual Basic My.Computer).</summary>
    internal static class FileSystemHost {
        private static readonly ServerComputer computer = new ServerComputer();

        internal static ServerComputer Computer() {
            return computer;
        }
    }
}
