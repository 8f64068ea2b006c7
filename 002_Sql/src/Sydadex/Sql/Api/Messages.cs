using System.Globalization;
using System.Resources;

/// <summary>
/// The library's string table: each text is looked up by its number. The table is an embedded
/// resource ("Sydadex.Sql.Messages.resources") that the product does not ship, so every lookup
/// fails at run time with MissingManifestResourceException; no text is held here.
/// </summary>
internal static class Messages {
    private static ResourceManager table;

    private static ResourceManager Table {
        get {
            if (table == null) {
                table = new ResourceManager("Sydadex.Sql.Messages", typeof(Messages).Assembly);
            }
            return table;
        }
    }

    internal static string GetString(int key) {
        return Table.GetString(key.ToString(CultureInfo.InvariantCulture), CultureInfo.InvariantCulture);
    }

    internal static string Get(int key) {
        return GetString(key);
    }

    internal static string cqf(int key) {
        return GetString(key);
    }
}
