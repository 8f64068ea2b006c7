' Builds a folder tree of registered server items. Each item from SydadexServerItems is wrapped by
' ConstructorNodos and placed under nested folder nodes named by its PathParts. A folder that
' already exists at a level is reused, so items that share a path prefix end up in the same
' branch.
Imports ValmeZo
Imports Sydadex.Sql
Imports Sydadex.Sql.Literals
Imports System.Windows.Controls
Imports System.Runtime.CompilerServices

Namespace Controls

    Public MustInherit Class NodoRegisteredServersBase
        Inherits Nodo

        Protected MustOverride Function SydadexServerItems() As IEnumerable(Of Object)

        Protected Sub ConstruirHijos()
            For Each item In SydadexServerItems()
                Dim n As NodoServerItemBase = ConstructorNodos(item)
                ConstruyeArbol(Me, n.PathParts, n)
            Next
        End Sub

        ''' <summary>
        ''' Recursive descent. For the parts {"A","B"}, folder A is found or created under the
        ''' parent, then folder B under A, and the item is added under B. With empty or null parts,
        ''' the item goes directly under the current parent.
        ''' </summary>
        Protected Shared Sub ConstruyeArbol(nodoPadre As Nodo, urlParts As IEnumerable(Of String), nodoCSItem As NodoServerItemBase)

            If urlParts.IsNullOrEmpty Then
                nodoPadre.AddNodo(nodoCSItem)
                Return
            End If

            ' Folders are matched on their raw name with Equals, not on the displayed text.
            Dim nCarpeta = nodoPadre.SubNodos(Of NodoSydadexServerFolder).FirstOrDefault(Function(n) n.Carpeta.Equals(urlParts.First))

            If nCarpeta Is Nothing Then
                nCarpeta = New NodoSydadexServerFolder(urlParts.First)
                nodoPadre.AddNodo(nCarpeta)
            End If

            ConstruyeArbol(nCarpeta, urlParts.Skip(1), nodoCSItem)

        End Sub

    End Class

    Public Class NodoSydadexServerFolder
        Inherits NodoCarpeta
        Friend ReadOnly Carpeta As String

        ''' <summary>
        ''' The display text has QuitarNomenclaturaDeOrden applied, while the raw name is kept in
        ''' Carpeta for matching. New folders start expanded.
        ''' </summary>
        Sub New(carpeta As String)
            Texto = carpeta.QuitarNomenclaturaDeOrden
            Me.Carpeta = carpeta
            IsExpanded = True
        End Sub

    End Class

End Namespace
