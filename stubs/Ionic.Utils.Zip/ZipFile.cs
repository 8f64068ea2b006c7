// Stand-in for the old DotNetZip API (Ionic.Utils.Zip), which is not served: the members the
// project calls, handing the work on to the served DotNetZip (Ionic.Zip).
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;

namespace Ionic.Utils.Zip
{
    /// <summary>
    /// Wraps an Ionic.Zip.ZipFile and passes each call on to it. An archive built on a stream is
    /// written to that stream by Save(), while one opened by Read saves through Ionic.Zip's own
    /// parameterless Save().
    /// </summary>
    public class ZipFile : IDisposable
    {
        private readonly Ionic.Zip.ZipFile _zip;
        private readonly Stream _output;

        /// <summary>A new archive that Save() writes to the stream.</summary>
        public ZipFile(Stream output)
        {
            _zip = new Ionic.Zip.ZipFile();
            _output = output;
        }

        private ZipFile(Ionic.Zip.ZipFile zip) { _zip = zip; }

        public static ZipFile Read(byte[] bytes) => new ZipFile(Ionic.Zip.ZipFile.Read(new MemoryStream(bytes)));
        public static ZipFile Read(Stream stream) => new ZipFile(Ionic.Zip.ZipFile.Read(stream));
        public static ZipFile Read(string fileName) => new ZipFile(Ionic.Zip.ZipFile.Read(fileName));

        public void AddFileFromString(string fileName, string directoryPathInArchive, string content)
        {
            var name = string.IsNullOrEmpty(directoryPathInArchive) ? fileName : directoryPathInArchive.TrimEnd('/', '\\') + "/" + fileName;
            _zip.AddEntry(name, content, new System.Text.UTF8Encoding(false));
        }

        public void Save()
        {
            if (_output != null) _zip.Save(_output); else _zip.Save();
        }

        public List<ZipEntry> Entries => _zip.Entries.Select(e => new ZipEntry(e)).ToList();

        public void Dispose() => _zip.Dispose();
    }

    public class ZipEntry
    {
        private readonly Ionic.Zip.ZipEntry _entry;
        internal ZipEntry(Ionic.Zip.ZipEntry entry) { _entry = entry; }

        public string FileName => _entry.FileName;
        public bool IsDirectory => _entry.IsDirectory;
        public long UncompressedSize => _entry.UncompressedSize;
        public DateTime LastModified => _entry.LastModified;

        public void Extract(Stream stream) => _entry.Extract(stream);

        public void Extract(string baseDirectory, bool overwrite) =>
            _entry.Extract(baseDirectory, overwrite ? Ionic.Zip.ExtractExistingFileAction.OverwriteSilently : Ionic.Zip.ExtractExistingFileAction.DoNotOverwrite);
    }
}
