Imports ValmeZo
Imports Sydadex.Sql

''' <summary>
''' The query of a data panel: a Sydadex SQL query over the dashboard's catalog.
''' </summary>
Public Class SydadexQuery
    Inherits Query

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(catalog As ICommonCatalog)
        MyBase.New(catalog)
    End Sub

    Public Sub New(catalog As ICommonCatalog, sql As String)
        MyBase.New(catalog, sql)
    End Sub

    ''' <summary>
    ''' The panel that runs the query.
    ''' </summary>
    <NoSerialize> Public Property Panel As DataPanel

    Protected Overrides Function NewColumnCollection() As QueryColumnCollection
        Return New SydadexQueryColumnCollection(Me)
    End Function

    Protected Overrides Function NewColumnCollection(cols As IEnumerable(Of IQueryColumn)) As QueryColumnCollection
        Return New SydadexQueryColumnCollection(Me, cols)
    End Function

    Public Overrides Function NewColumn() As QueryColumn
        Return New SydadexQueryColumn(Me, String.Empty)
    End Function

End Class
