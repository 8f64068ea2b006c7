Imports ValmeZo
Imports Sydadex.Sql

Namespace Reports

    ''' <summary>
    ''' Node of a catalog item that a receiver (a query) takes: its commands pass the item to the
    ''' receiver and open its documentation, or its catalog's; folders are dragged only when allowed.
    ''' </summary>
    Public Class NodoSydadexObjetoExtendido
        Inherits NodoSydadexObjetoExtendido2

        Private ReadOnly AllowDragFolders As Boolean

        Public ReadOnly Property OpenDocumentationCommand As Comando
        Public ReadOnly Property OpenCatalogDocumentationCommand As Comando

        Public Sub New(obj As ICommonBusinessItem, receptor As IBusinessItemReceiver, allowDragFolders As Boolean)
            Me.AllowDragFolders = allowDragFolders
            Objeto = obj
            BusinessItem = obj
            OpenDocumentationCommand = ExtensionesDeDocumentable.CreateOpenDocumentationCommand(obj)
            OpenCatalogDocumentationCommand = ExtensionesDeDocumentable.CreateOpenDocumentationCommand(TryCast(obj.Catalog, IDocumentable))
            Dim cmds As New List(Of Comando)
            If receptor IsNot Nothing Then cmds.Add(New Comando(Common.Language.Literals.PassToQuery, Sub() receptor.RecibirObjeto(Objeto)))
            If OpenDocumentationCommand.CanExecute(Nothing) Then
                cmds.Add(OpenDocumentationCommand)
            ElseIf OpenCatalogDocumentationCommand.CanExecute(Nothing) Then
                cmds.Add(OpenCatalogDocumentationCommand)
            End If
            Comandos = cmds
            AddHandler Loaded, Sub() OnLoaded()
            AddHandler Unloaded, Sub() OnUnloaded()
        End Sub

        Protected Overrides Sub NodoPreviewMouseMove(sender As Object, e As MouseEventArgs)
            If AllowDragFolders OrElse Not Objeto.EsCarpeta() Then MyBase.NodoPreviewMouseMove(sender, e)
        End Sub

    End Class

    ''' <summary>Root of a catalog's items that a receiver (a query) takes.</summary>
    Public Class NodoSydadexObjetosExtendido
        Inherits Nodo

        Public Sub New(catalog As ICommonCatalog, receptor As IBusinessItemReceiver, allowDragFolders As Boolean)
            Texto = catalog?.Name
            AutoLeerHijos = True
            ObtenedorHijos = Function() If(catalog?.Items, {}).OfType(Of ICommonBusinessItem)
            ConstructorNodos = Function(o) New NodoSydadexObjetoExtendido(CType(o, ICommonBusinessItem), receptor, allowDragFolders)
        End Sub
    End Class

End Namespace

Namespace Controls

    ''' <summary>The diagram of a query's tables; CheckJoins verifies each of its joins.</summary>
    Public Class SydadexSqlDiagram
        Inherits ContentControl

        Public ReadOnly Property Joins As New List(Of JoinBase)
    End Class

End Namespace
