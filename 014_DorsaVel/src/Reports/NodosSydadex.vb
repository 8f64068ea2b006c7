Imports System.Windows.Input
Imports ValmeZo
Imports Sydadex.Sql

Namespace Reports
    ''' <summary>
    ''' Node of a catalog business item (a folder or an object); its children are the item's
    ''' sub-items, and dragging it drags the item.
    ''' </summary>
    Public Class NodoSydadexBase
        Inherits Nodo

        Private _Objeto As ICommonBusinessItem

        Public Sub New()
        End Sub

        Public Sub New(objeto As ICommonBusinessItem)
            Me.Objeto = objeto
        End Sub

        Public Property Objeto As ICommonBusinessItem
            Get
                Return _Objeto
            End Get
            Set(value As ICommonBusinessItem)
                _Objeto = value
                Texto = value.CurrentLocalizedName()
                Icono = value.Icono()
                TextoDrop = NombreEnFormula(value)
                ObtenedorHijos = Function() value.Items.EmptyIfNull.OfType(Of ICommonBusinessItem)
                ConstructorNodos = Function(o) CrearNodo(CType(o, ICommonBusinessItem))
            End Set
        End Property

        ''' <summary>The name that stands for the item in Sydadex SQL.</summary>
        Public Shared Function NombreEnFormula(o As ICommonBusinessItem) As String
            Return If(o.IsDuplicate, o.NameWithGuid, o.Name.EncorchetaSiToca)
        End Function

        Protected Overridable Function CrearNodo(o As ICommonBusinessItem) As Nodo
            Return New NodoSydadexBase(o)
        End Function

        Protected Overrides Sub NodoPreviewMouseMove(sender As Object, e As MouseEventArgs)
            If DragDropHelper.CanDoDragDrop(e) Then
                DragDropHelper.DoDragDrop(DataFormats.Text, TextoDrop, GetType(ICommonBusinessItem), Objeto)
                e.Handled = True
            End If
        End Sub
    End Class

    ''' <summary>Node of a catalog item in a formula editor: a double click writes the item's name in the formula.</summary>
    Public Class NodoISydadex
        Inherits NodoSydadexBase

        Public Property Formula As IPanelFormula

        Public Sub New()
            ComandoDobleClick = New Comando(Sub() Formula?.AgregarTexto(TextoDrop), Function() Objeto IsNot Nothing AndAlso Not Objeto.EsCarpeta)
        End Sub

        Protected Overrides Function CrearNodo(o As ICommonBusinessItem) As Nodo
            Return NuevoNodo(o, Formula)
        End Function

        ''' <summary>Node of an item of a formula's catalog, following changes of the catalog's language while loaded.</summary>
        Friend Shared Function NuevoNodo(o As ICommonBusinessItem, formula As IPanelFormula) As Nodo
            Dim n As New NodoSydadexObjetoExtendido2 With {.BusinessItem = o, .Formula = formula, .Objeto = o}
            AddHandler n.Loaded, Sub() n.OnLoaded()
            AddHandler n.Unloaded, Sub() n.OnUnloaded()
            Return n
        End Function
    End Class

    ''' <summary>Root of the catalog's items in a formula editor.</summary>
    Public Class NodoSydadexObjetosExtendido2
        Inherits Nodo

        Public Sub New(catalog As ICommonCatalog, formula As IPanelFormula)
            Texto = catalog?.Name
            AutoLeerHijos = True
            ObtenedorHijos = Function() If(catalog?.Items, {}).OfType(Of ICommonBusinessItem)
            ConstructorNodos = Function(o) NodoISydadex.NuevoNodo(CType(o, ICommonBusinessItem), formula)
        End Sub
    End Class

    ''' <summary>The query's other columns in a formula editor: a double click writes the column's name in the formula.</summary>
    Public Class NodoSydadexColumnasEditor
        Inherits Nodo

        Public Sub New(query As Query, column As QueryColumn, formula As IPanelFormula)
            Texto = query.Name
            AutoLeerHijos = True
            ObtenedorHijos = Function() query.Columns.Where(Function(c) c IsNot column)
            ConstructorNodos = Function(o)
                                   Dim c = CType(o, QueryColumn)
                                   Dim nombre = c.AliasInterno.EncorchetaSiToca
                                   Return New Nodo With {.Texto = c.AliasInterno, .Icono = c.SydadexExpression.Icon(), .TextoDrop = nombre,
                                                         .ComandoDobleClick = New Comando(Sub() formula.AgregarTexto(nombre))}
                               End Function
        End Sub
    End Class
End Namespace
