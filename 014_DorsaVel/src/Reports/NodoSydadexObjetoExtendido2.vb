' Keeps a tree node's text in step with the language chosen for its business item's catalog. While
' the node is subscribed, a language change on that exact catalog replaces the text with the
' item's current localized name. OnLoaded and OnUnloaded add and remove the one handler, so they
' must be called in pairs.
Imports Sydadex.Sql
Imports ValmeZo
Imports DevExpress.Xpf.Docking
Imports DevExpress.Xpf.NavBar
Imports System.Windows.Controls

Namespace Reports


    Public Class NodoSydadexObjetoExtendido2
        Inherits NodoISydadex

        Public Property BusinessItem As ICommonBusinessItem

        Private Sub RefreshText(cat As ICommonCatalog, newLanguage As Languages)
            ' This is a reference comparison, so language changes on any other catalog leave the
            ' node untouched.
            If cat Is Me.BusinessItem.Catalog Then
                Me.Texto = Me.BusinessItem.CurrentLocalizedName
                If AutoLeerHijos Then
                    ' Only children not yet loaded are refreshed here; each recursive call repeats
                    ' the catalog check with the same arguments.
                    For Each hijo In Me.SubNodos(Of NodoSydadexObjetoExtendido2)().Where(Function(node) Not node.IsLoaded)
                        hijo.RefreshText(cat, newLanguage)
                    Next
                End If
            End If
        End Sub
        Public Sub OnLoaded()

            AddHandler Common.ExtensionesDeCatalogos.CatalogSelectedLanguageChanged, AddressOf RefreshText
        End Sub

        Public Sub OnUnloaded()

            RemoveHandler Common.ExtensionesDeCatalogos.CatalogSelectedLanguageChanged, AddressOf RefreshText
        End Sub

    End Class

End Namespace
