' Tree node for one enum item: it shows the item's Display text and Image16 icon and keeps its
' Value. The non-generic class is the same node for items typed as Object.
Imports ValmeZo

Public Class NodeEnumItem
    Inherits NodeEnumItem(Of Object)
    Public Sub New(ByVal item As EnumItem(Of Object))
        MyBase.New(item)
    End Sub
End Class

Public Class NodeEnumItem(Of T)
    Inherits Nodo
    Private ReadOnly _Value As T
    Public ReadOnly Property Value As T
        Get
            Return Me._Value
        End Get
    End Property

    Public Sub New(ByVal item As EnumItem(Of T))
        Me.Texto = item.Display
        Me._Value = item.Value
        Me.Icono = item.Image16
    End Sub
End Class
