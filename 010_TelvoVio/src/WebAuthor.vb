' Wraps each author of a site as a WebAuthor, with one wrapper per author in site order.
Imports Sydadex.Sql

<SerializationPriority(SerializationPriorities.Order4)>
Public Class WebAuthor
    Inherits Author

    Public Sub New(author As IAuthor, website As Website)
        MyBase.New(author)
    End Sub

    Public Shared Function CreateList(site As SydadexSite, website As Website) As List(Of WebAuthor)
        ' A site with no authors gives an empty list rather than Nothing.
        If site.Authors.IsNullOrEmpty Then Return New List(Of WebAuthor)
        Return site.Authors.Select(Function(cat) New WebAuthor(cat, website)).ToList
    End Function

End Class
