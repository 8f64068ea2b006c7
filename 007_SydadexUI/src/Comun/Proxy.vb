Imports System.Net

Namespace Comun
    ''' <summary>El proxy con que el programa sale a la red (el del sistema, o el que se fija en frmProxy).</summary>
    Friend NotInheritable Class Proxy
        Private Sub New()
        End Sub

        ''' <summary>"Sin proxy", o la dirección del proxy que se usa para llegar al servidor predeterminado.</summary>
        Public Shared Function DescripcionProxyActivo() As String
            Dim destino As New Uri(Framework.General.Helpers.DefaultSydadexServer)
            Dim p As IWebProxy = WebRequest.DefaultWebProxy
            If p Is Nothing OrElse p.IsBypassed(destino) Then Return "Sin proxy"
            Dim via = p.GetProxy(destino)
            If via Is Nothing OrElse via = destino Then Return "Sin proxy"
            Return via.ToString
        End Function
    End Class

    ''' <summary>Pide la dirección del proxy; vacía vuelve al proxy del sistema.</summary>
    Friend NotInheritable Class frmProxy
        Private Sub New()
        End Sub

        Public Shared Sub Mostrar()
            Dim actual As String = Proxy.DescripcionProxyActivo
            If actual = "Sin proxy" Then actual = ""
            Dim direccion As String = Box.InputBox("Dirección del proxy (vacía para usar la del sistema):", actual)
            If direccion Is Nothing Then Return
            If direccion.Trim = String.Empty Then
                WebRequest.DefaultWebProxy = WebRequest.GetSystemWebProxy
            ElseIf Uri.IsWellFormedUriString(direccion, UriKind.Absolute) Then
                WebRequest.DefaultWebProxy = New WebProxy(New Uri(direccion))
            Else
                Box.MensajeExclamativo("La dirección del proxy no es una URL válida.")
            End If
        End Sub
    End Class
End Namespace
