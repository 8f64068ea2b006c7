/*
 * Downloads the bytes at a URI with WebClient, converts them to text through
 * ExtensionesDeBytes.GetString, and parses that text as SDL in a new Context.
 */
using System;
using System.Text;
using System.Net;

namespace Sydadex.Sql
{
    public static partial class ExtensionesDeUri
    {
        public static object SydadexDeserialize(this Uri uri)
        {
            return ExtensionesDeString.SydadexDeserialize(DownloadString(uri));
        }

        public static string DownloadString(this Uri uri)
        {
            byte[] buffer;
            using (WebClient wc = new WebClient())
            {
                buffer = wc.DownloadData(uri);
            }

            return ExtensionesDeBytes.GetString(buffer);
        }
    }
}
