/*
 * Mutable pair of a file and a line number within it, set in the constructor and changeable
 * afterwards through the properties.
 */
using System.IO;
using Sydadex.Sql;

namespace Sydadex.Sql
{
    public class Location
    {
        private FileInfo m_File;
        private int m_LineNumber;

        public Location(FileInfo file, int line)
        {
            File = file;
            LineNumber = line;
        }

        public FileInfo File
        {
            get { return m_File; }
            set { m_File = value; }
        }

        public int LineNumber
        {
            get { return m_LineNumber; }
            set { m_LineNumber = value; }
        }
    }
}
