' A TreeView that fills its container and shows IArbolable items as nodes. It either reads the
' whole hierarchy up front or, when LeerTodosLosNodos is False, gives each node a "?" placeholder
' child that BeforeExpand replaces with the real children on first expansion. AgregarHijos and
' LeeHijos call each other to walk down the tree.
Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports System.DirectoryServices
Imports System.Security.Principal

Namespace Comun
Friend Class Arbol
    Inherits TreeView

    Public Sub New()
        MyBase.New()
        Me.Dock = DockStyle.Fill
    End Sub

#Region "Propiedades públicas"

    Public Property LeerTodosLosNodos As Boolean = True

    Public Property ComprobarSiTieneHijos As Boolean = True

#End Region

#Region "Funciones públicas"

    Public Sub AgregarItem(ByVal item As IArbolable)
        Dim nodo As New NodoArbolable(item)
        Me.Nodes.Add(nodo)
        AgregarHijos(nodo)
    End Sub

#End Region

    Private Sub AgregarHijos(ByVal na As NodoArbolable)
        If LeerTodosLosNodos Then
            LeeHijos(na)
        Else
            ' With ComprobarSiTieneHijos False every node gets the placeholder and shows an expand
            ' arrow without asking the item; otherwise Nodes is queried now, and childless items
            ' get no arrow.
            If Not ComprobarSiTieneHijos OrElse na.Item.Nodes.Count <> 0 Then
                na.Nodes.Add("?")
            End If
        End If
    End Sub

    Private Sub Arbol_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles Me.BeforeExpand
        Dim na As NodoArbolable = CType(e.Node, NodoArbolable)

        If Not na.HaLeidoHijos Then
            LeeHijos(na)
        End If
    End Sub

    Private Sub LeeHijos(ByVal na As NodoArbolable)
        ' Clearing first removes the "?" placeholder so it never sits beside the real children.
        na.Nodes.Clear()
        For Each dato As IArbolable In na.Item.Nodes
            Dim nh As New NodoArbolable(dato)
            na.Nodes.Add(nh)
            AgregarHijos(nh)
        Next
        na.HaLeidoHijos = True
    End Sub

End Class
End Namespace
