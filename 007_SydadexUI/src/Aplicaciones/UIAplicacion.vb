' Provides the UI actions for one application: edit properties, save to a local file, make it the
' connected user's default, and delete after confirmation. Export and delete carry
' SoloPropietario, and PostConstructor attaches icons to the properties and delete actions.
' FrmAplicacion is the full properties form, while AbrePropiedadesBasicas shows the lighter
' FrmTabAplicacion. NuevoInformeCreado passes a new report on to anyone subscribed to
' NuevoInformeCreadoEvent.
Imports System.Windows.Forms
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun
Imports Sydadex.BI.Repositorio
Imports Sydadex.UI.Repositorio
Imports Sydadex.BI

Namespace Aplicaciones
<AttMetaClase(TiposBase.Aplicacion)> Class UIAplicacion
    Inherits UIBase

    Public Event NuevoInformeCreadoEvent As EventHandler(Of SydadexBaseEventArgs)
    ''' <summary>
    ''' Wraps the new report in SydadexBaseEventArgs for NuevoInformeCreadoEvent subscribers.
    ''' </summary>
    Public Sub NuevoInformeCreado(ByVal i As Informe)
        RaiseEvent NuevoInformeCreadoEvent(Me, SydadexBaseEventArgs.Create(i))
    End Sub

    Public Function Aplicacion() As Aplicacion
        Return Base
    End Function

    Public Sub New(ByVal miBase As Aplicacion)
        MyBase.New(miBase)
    End Sub

    Public Overrides Sub PostConstructor()
        Me.AutoAcciones.EstablecerIcono(AddressOf AbrirPropiedades, Repo.IcoPropiedades16)
        Me.AutoAcciones.EstablecerIcono(AddressOf EliminaElemento, Repo.IcoEliminar16)
    End Sub

    Public Overrides Function FormPropiedades() As UserControl
        Return New FrmAplicacion(Me.Aplicacion)
    End Function

    <Accion("Propiedades", 1)> Public Sub AbrirPropiedades()
        AbrePropiedades()
    End Sub

    <Accion("Guardar en local", 4), SoloPropietario()> Public Sub Exportar()
        ' Asks first because the export can be slow; the Boolean from GuardarSolucion then picks
        ' the finished or the cancelled message.
        If Not Comun.Box.Question("Esta operación puede tardar bastante tiempo. ¿Quiere continuar?") Then Return
        If UIRepo.GuardarSolucion(Me.Aplicacion.ExportarElemento, Me.Aplicacion.Nombre) Then
            Comun.Box.MensajeInfo("Ha finalizado la exportación de la aplicación.")
        Else
            Comun.Box.MensajeInfo("Se ha cancelado la exportación de la aplicación.")
        End If
    End Sub

    <Accion("Establecer como aplicación predeterminada", 3)> Public Sub EstablecerPredeterminada()
        ' With no connected user there is no one to store the default on; the message treats this
        ' case as a user group.
        If Me.Aplicacion.Repo.UsuarioConectado Is Nothing Then
            Comun.Box.MensajeExclamativo("No es posible establecer una aplicación predeterminada para un grupo de usuarios.")
            Exit Sub
        End If
        If Not Comun.Box.Question("¿Está seguro que quiere que ésta sea su aplicación predeterminada?") Then Return
        Me.Aplicacion.Repo.UsuarioConectado.AplicacionPredeterminada = Me.Aplicacion
    End Sub

    <Accion("Eliminar", 2), SoloPropietario()> Public Sub EliminaElemento()
        ' Confirms by name before removing, which the other delete actions in these files do not
        ' do.
        If Not Comun.Box.Question(String.Format("¿Está seguro que quiere eliminar la aplicación '{0}'?", Me.Base.Nombre)) Then Return
        Me.Base.EliminaElemento()
    End Sub

    Public Function AbrePropiedadesBasicas() As Boolean
        Using f As New FrmTabAplicacion(Me.Aplicacion)
            ' Assigning to the function name returns the dialog's result; Using disposes the form
            ' once it closes.
            AbrePropiedadesBasicas = FrmBasico.Abrir(f)
        End Using
    End Function

End Class
End Namespace
