' Detaches each navigator page's first panel and removes the navigator from its parent panel, so
' one page's content at a time can be shown in that parent without tabs. Setting TabCargado swaps
' the displayed panel, using the page-to-panel map built in the constructor.
Namespace Controles
Friend Class TabsInvisibles
    Private Dic As New Dictionary(Of ComponentFactory.Krypton.Navigator.KryptonPage, ComponentFactory.Krypton.Toolkit.KryptonPanel)
    Private PanelPadre As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Public Sub New(ByVal tc As ComponentFactory.Krypton.Navigator.KryptonNavigator)
        For Each page As ComponentFactory.Krypton.Navigator.KryptonPage In tc.Pages
            ' The cast throws if a page's first control is not a KryptonPanel.
            Dic.Add(page, CType(page.Controls(0), ComponentFactory.Krypton.Toolkit.KryptonPanel))
            page.Controls.Remove(page.Controls(0))
        Next
        PanelPadre = CType(tc.Parent, ComponentFactory.Krypton.Toolkit.KryptonPanel)
        PanelPadre.Controls.Remove(tc)
    End Sub
    Private _TabCargado As ComponentFactory.Krypton.Navigator.KryptonPage
    Public Property TabCargado As ComponentFactory.Krypton.Navigator.KryptonPage
        Set(ByVal value As ComponentFactory.Krypton.Navigator.KryptonPage)
            If value IsNot _TabCargado Then
                ' This runs before _TabCargado changes, so PanelCargado still returns the outgoing
                ' page's panel.
                If PanelCargado() IsNot Nothing Then
                    PanelPadre.Controls.Remove(PanelCargado)
                End If
                _TabCargado = value
                If value IsNot Nothing Then
                    PanelPadre.Controls.Add(PanelCargado)
                    PanelCargado.BringToFront()
                End If
            End If
        End Set
        Get
            Return _TabCargado
        End Get
    End Property
    Private Function PanelCargado() As ComponentFactory.Krypton.Toolkit.KryptonPanel
        If TabCargado IsNot Nothing Then
            ' A page that was not in the navigator at construction throws KeyNotFoundException
            ' here.
            Return Dic(TabCargado)
        Else
            Return Nothing
        End If
    End Function
End Class
End Namespace
