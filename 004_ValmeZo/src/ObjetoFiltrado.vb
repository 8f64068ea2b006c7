''' <summary>
''' Pairs a business item with its filter objects in read-only fields set at construction.
''' </summary>
Public Class ObjetoFiltrado
    Public ReadOnly Objeto As ICommonBusinessItem
    Public ReadOnly Filtros As IEnumerable(Of Object)

    Public Sub New(o As ICommonBusinessItem, f As IEnumerable(Of Object))
        Me.Objeto = o
        Me.Filtros = f
    End Sub
End Class
