Imports ValmeZo
Imports DorsaVel.Reports
Imports Microsoft.Office.Interop.Excel

''' <summary>
''' The add-in's catalogs: one CatalogWithLocation per catalog file that the workbooks' tables are
''' bound to, shared by every table of that catalog.
''' </summary>
Public Module QuanoRexController

    Private ReadOnly Catalogs As New List(Of CatalogWithLocation)

    ''' <summary>
    ''' The catalog of the last query edited, which new queries start from.
    ''' </summary>
    Public Property LastCatalog As CatalogWithLocation

    ''' <summary>
    ''' The catalog read from location, loaded the first time it is asked for; Nothing without a
    ''' location.
    ''' </summary>
    Public Function GetOrAddCatalogWithLocation(location As IReadableFileLocation) As CatalogWithLocation
        If location Is Nothing Then Return Nothing
        Dim cl = Catalogs.FirstOrDefault(Function(c) c.Location.IsSameLocation(location))
        If cl Is Nothing Then
            cl = New CatalogWithLocation(location)
            Catalogs.Add(cl)
        End If
        Return cl
    End Function

    Public Function GetCatalogWithLocation(catalog As ICommonCatalog) As CatalogWithLocation
        Return Catalogs.FirstOrDefault(Function(c) c.Catalog Is catalog)
    End Function

    ''' <summary>
    ''' Keeps the catalog that the query editor ended with, which the user may have changed.
    ''' </summary>
    Public Sub UpdateLastReport(propiedades As PanelQueryProperties)
        Dim cl = GetCatalogWithLocation(propiedades.Catalogo)
        If cl Is Nothing Then
            cl = New CatalogWithLocation(propiedades.Catalogo, propiedades.CatalogLocation)
            Catalogs.Add(cl)
        End If
        LastCatalog = cl
    End Sub

    ''' <summary>
    ''' Runs the table again with the query, on the query's catalog.
    ''' </summary>
    Public Sub UpdateTable(table As ListObject, query As Query)
        Dim cl = If(GetCatalogWithLocation(query.Catalog), LastCatalog)
        table.UpdateTable(query, cl, New EngineContext())
    End Sub

End Module
