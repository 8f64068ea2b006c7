Imports Sydadex.BI.Core

Namespace Comun
    ''' <summary>
    ''' El arranque del escritorio: los mensajes del modelo se muestran con MensajeBox, los errores no atendidos con
    ''' FrmExcepcion (el que termina el programa, como última opción), y se abre la ventana
    ''' principal con la solución que indica la línea de órdenes (URL de un servidor o archivo .bi) o, si no
    ''' indica ninguna, la última del historial.
    ''' </summary>
    Module Programa
        Sub Main()
            Application.EnableVisualStyles()
            Application.SetCompatibleTextRenderingDefault(False)
            BoxBI.SetMensajeBox(New MensajeBox)
            Dim frm As New frmDesktop
            AddHandler Application.ThreadException, Sub(s, e) FrmExcepcion.Mostrar(frm.Repo, e.Exception)
            AddHandler AppDomain.CurrentDomain.UnhandledException, Sub(s, e) FrmExcepcion.MostrarUltimaOpcion(frm.Repo, e.ExceptionObject)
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
