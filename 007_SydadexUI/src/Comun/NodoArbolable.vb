' A TreeNode that carries an IArbolable and takes its text and both image indices from it.
' HaLeidoHijos lets Arbol load a node's children only once.
Imports System
Imports System.Drawing
Imports System.Windows.Forms

Namespace Comun
Friend Class NodoArbolable
    Inherits TreeNode

#Region "Propiedades públicas"

    Public Property Item() As IArbolable

    ''' <summary>
    ''' Set to True by Arbol.LeeHijos; while it is False the node may still hold only the "?"
    ''' placeholder.
    ''' </summary>
    Friend HaLeidoHijos As Boolean

#End Region

#Region "Constructores"

    Public Sub New(ByVal miItem As IArbolable)
        MyBase.New()

        If miItem Is Nothing Then
            Throw New ArgumentNullException("miItem")
        End If

        Item = miItem
        Me.Text = Item.Nombre
        Me.ImageIndex = Item.ImageIndex
        Me.SelectedImageIndex = Item.ImageIndex
        Me.HaLeidoHijos = False
    End Sub

#End Region

End Class
End Namespace
