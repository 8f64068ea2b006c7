' Manages the collection of applications: creating one, importing applications from a repository
' file, and opening the administration form, which is also this element's properties form.
Imports System.Windows.Forms
Imports Sydadex.BI.Core
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.UI.Comun
Imports Sydadex.BI.Repositorio
Imports Sydadex.UI.Repositorio

Namespace Aplicaciones
<AttMetaClase(TiposBase.Aplicaciones)> Class UIAplicaciones
    Inherits UIBase

    Public Function Aplicaciones() As BI.Aplicaciones.Aplicaciones
        Return Base
    End Function

    Public Sub New(ByVal miBase As BI.Aplicaciones.Aplicaciones)
        MyBase.New(miBase)
    End Sub

    Public Overrides Function FormPropiedades() As UserControl
        Return New FrmAdminAplicaciones(Me.Aplicaciones)
    End Function

    <Accion("Nueva aplicación", 1)> _
    Public Sub NuevaAplicacion()
        Dim a As Aplicacion = Me.Aplicaciones.NuevaAplicacion
        ' Cancelling the new application's properties deletes it; accepting seeds it with a first
        ' report named "Informe 1".
        If Not a.UI.AbrirPropiedades Then
            a.EliminaElemento()
        Else
            a.Informes.NuevoInforme.Nombre = "Informe 1"
        End If
    End Sub

    <Accion("Importar aplicación", 2), SoloAdministradores()> Public Sub ImportarAplicacion()
        Dim repoArchivo As Repo = FrmRepositorio.AbrirRepositorioArchivo
        ' Nothing means no repository file was opened, so there is nothing to import.
        If repoArchivo Is Nothing Then Return
        If repoArchivo.Aplicaciones.Count = 0 Then
            Comun.Box.MensajeExclamativo("Este archivo no tiene ninguna aplicación")
        Else
            ' Counts accepted imports. With three applications and two accepted it ends at 2 and
            ' the message shows; declining all leaves 0 and no message.
            Dim vimp As Integer = 0
            For Each app As Aplicacion In repoArchivo.Aplicaciones
                If Comun.Box.Question(String.Format("¿Desea importar la aplicación ""{0}""?", app.Nombre)) Then
                    Me.Aplicaciones.ImportarAplicacion(app)
                    vimp += 1
                End If
            Next
            If vimp <> 0 Then Comun.Box.MensajeInfo("Se ha/n importado/s las aplicaciones.")

        End If
    End Sub

    Public Sub AdministrarAplicaciones()
        ' FormPropiedades is typed as UserControl and converted to FrmAdminAplicaciones here;
        ' Using disposes it after the administrator closes.
        Using f As FrmAdminAplicaciones = Me.FormPropiedades()
            FrmBasico.AbrirAdministrador(f, Me.Aplicaciones.Repo)
        End Using
    End Sub
End Class
End Namespace
