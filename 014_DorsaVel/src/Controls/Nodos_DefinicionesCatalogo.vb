' Builds the catalog branch of a server tree in the same way as the report branch. A folder lists
' only the children that pass ShowFileDefinition, and a subfolder is kept only if one of its
' catalogs passes. Here the read-only mark flag is passed explicitly to every node built beneath.
' Folders also set AutoLeerHijos and AutoExpandir.
Imports ValmeZo
Imports Sydadex.Sql

Namespace Controls
Public Class NodosCatalogDefinitions
    Inherits NodoCarpeta

    Private ControlRegisteredServerItems As ControlRegisteredServerItems
    Private ReadOnly Catalogs As Common.CatalogDefinition

    Public Sub New(ByVal cisr As ControlRegisteredServerItems, ByVal catalogs As Common.CatalogDefinition, ByVal showReadOnlyMark As Boolean)
        Texto = catalogs.NameWithoutOrderString
        MostrarComoPadre = False
        AutoLeerHijos = True
        AutoExpandir = True

        ControlRegisteredServerItems = cisr
        Me.Catalogs = catalogs

        ' showReadOnlyMark is captured along with cisr, so every level below uses the same
        ' setting.
        ConstructorNodos = Function(item As Common.CatalogDefinition)
                               Dim n As Nodo
                               If item.IsDirectory Then
                                   n = New NodosCatalogDefinitions(cisr, item, showReadOnlyMark)
                               Else
                                   n = New NodoCatalogDefinition(cisr, item, showReadOnlyMark)
                               End If
                               Return n
                           End Function

        ObtenedorHijos = Function() SydadexServerItems()
    End Sub

    Protected Iterator Function SydadexServerItems() As IEnumerable(Of Object)
        ' Each call walks Catalogs.Items afresh.
        For Each item As Common.ICatalogDefinition In Catalogs.Items.EmptyIfNull()
            If item.IsDirectory Then
                ' A directory is yielded only when the filter keeps at least one of its catalogs.
                ' An empty or fully hidden folder is left out.
                If item.AllCatalogs().Where(AddressOf ControlRegisteredServerItems.ShowFileDefinition).IsNotNullOrEmpty Then
                    Yield item
                End If
            Else
                If ControlRegisteredServerItems.ShowFileDefinition(item) Then
                    Yield item
                End If
            End If
        Next
    End Function

End Class

Public Class NodoCatalogDefinition
    Inherits NodoServerItemBase

    Public ReadOnly Property CatalogDefinition As Common.CatalogDefinition
        Get
            Return CType(ServerItem, Common.CatalogDefinition)
        End Get
    End Property

    ''' <summary>
    ''' The constructor sets only the base fields and the book icon.
    ''' </summary>
    Public Sub New(ByVal cisr As ControlRegisteredServerItems, ByVal cat As Common.CatalogDefinition, ByVal showReadOnlyMark As Boolean)
        MyBase.New(cat, showReadOnlyMark)
        Icono = Recursos.BitmapImage("/Resources/img/16x16/book_open.png")
    End Sub

End Class
End Namespace
