Imports Sydadex.BI.Core

Namespace Comun
    ''' <summary>
    ''' El arranque del escritorio: los mensajes del modelo se muestran con MensajeBox, y se abre la ventana
    ''' principal con la solución que indica la línea de órdenes (URL de un servidor o archivo .bi) o, si no
    ''' indica ninguna, la última del historial.
    ''' </summary>
    Module Programa
        Sub Main()
            Application.EnableVisualStyles()
            Application.SetCompatibleTextRenderingDefault(False)
            BoxBI.SetMensajeBox(New MensajeBox)
            Dim frm As New frmDesktop
            If Deployment.ParametroArranque <> String.Empty OrElse Deployment.AbrirUltima Then
                Dim servidor = Deployment.ServidorDeArranque
                Dim solucion = Deployment.SolucionDeArranque
                If servidor IsNot Nothing Then
                    frm.AbrirSolucion(servidor.AbsoluteUri, False)
                ElseIf solucion IsNot Nothing Then
                    frm.AbrirSolucion(solucion.FullName, True)
                End If
            End If
            Application.Run(frm)
        End Sub
    End Module
End Namespace
