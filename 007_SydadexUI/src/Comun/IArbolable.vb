Namespace Comun
''' <summary>
''' Elementos arbolables son aquellos que pueden ser presentados como un nodo de un tree view.
''' </summary>
Friend Interface IArbolable
    Function Nombre() As String
    Function ImageIndex() As Integer
    ''' <summary>
    ''' Children are IArbolable too, so nodes can nest to any depth.
    ''' </summary>
    Function Nodes() As IEnumerable(Of IArbolable)
End Interface
End Namespace
