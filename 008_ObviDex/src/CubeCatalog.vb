Imports ValmeZo
Imports ValmeZo.Language
Imports Sydadex.Sql

''' <summary>
''' The catalog of a dashboard built on a cube: the cube's source catalog, read through the cube's
''' own connection when it has one.
''' </summary>
Public Class CubeCatalog
    Inherits CommonCatalog

    ''' <summary>
    ''' Set once in the constructor.
    ''' </summary>
    Public ReadOnly Property Cube As Cube

    Public Sub New(cube As Cube)
        Me.Cube = cube
        Dim source As ICommonCatalog = cube.SourceCatalog
        ' This check runs before any catalog field is filled in.
        If source Is Nothing Then Throw New SydadexException(Literals.SourceCatalogOfCubeNotSet)
        ' The catalog takes the cube's Guid, not the source catalog's.
        Guid = cube.Guid
        ' The cube's own connection wins. The source catalog's DataSource is used only when
        ' Connection is Nothing.
        DataSource = If(cube.Connection, source.DataSource)
        ' All the remaining settings come straight from the source catalog, so the cube's catalog
        ' reads the same tables, joins, dialect and languages.
        Name = source.Name
        Items = source.Items
        Snowflakes = source.Snowflakes
        Tables = source.Tables
        Joins = source.Joins
        Authorizations = source.Authorizations
        Dialect = source.Dialect
        DefaultFilterTypeForColumns = source.DefaultFilterTypeForColumns
        TableFilter = source.TableFilter
        DefaultLanguage = source.DefaultLanguage
        SecondaryLanguages = source.SecondaryLanguages
        Parameters = source.Parameters
        DocumentationUrl = source.DocumentationUrl
        ConnectionMode = source.ConnectionMode
        CustomConnection = source.CustomConnection
        ServerEndpoints = source.ServerEndpoints
        DocumentationLocation = source.DocumentationLocation
    End Sub

End Class
