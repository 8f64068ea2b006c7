''' <summary>
''' The language each recently used catalog was last shown in, read back at start.
''' </summary>
Partial Public Class RecentCatalog

    ''' <summary>
    ''' Gives each catalog of the recent list its preferred language, keyed as the selected
    ''' languages are, by the catalog's Guid read from its file.
    ''' </summary>
    Public Shared Sub LoadPreferedCatalogLanguages()
        If Not Files.RecentCatalogs.Exists Then Return
        For Each recent In Files.RecentCatalogs.ReadAllText().SydadexDeserialize(Of List(Of RecentCatalog))().EmptyIfNull
            Dim guid = recent.Location?.TrySydadexDeserializeGuid()
            If guid IsNot Nothing Then SetSelectedCatalogLanguage(guid, recent.PreferredLanguage)
        Next
    End Sub

End Class
