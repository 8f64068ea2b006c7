Imports ValmeZo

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

End Class
