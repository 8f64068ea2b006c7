' Provides the UI actions for one complement: properties, run and delete. Running shows any
' exception in a critical message box instead of letting it propagate. AutoAccionEjecutar prepares
' the run action for display with the complement's name and icon.
Imports System.Text
Imports System.Windows.Forms
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun

Namespace Aplicaciones
<AttMetaClase(TiposBase.Complemento)> Class UIComplemento
    Inherits UIBase

    Public Function Complemento() As Complemento
        Return Base
    End Function

    Public Sub New(ByVal miBase As Complemento)
        MyBase.New(miBase)
    End Sub

    Public Overrides Function FormPropiedades() As UserControl
        Return New FrmComplemento(Me.Complemento)
    End Function

    <Accion("Propiedades", 1)> Public Sub AbrirPropiedades()
        AbrePropiedades()
    End Sub

    <Accion("Ejecutar", 2), AccionBasica(), GrupoComplementos()> Public Sub Ejecutar()
        Try
            Me.Complemento.Ejecutar()
        Catch e As Exception
            Dim sb As New StringBuilder
            sb.AppendLine("Se ha producido un error al ejecutar el complemento.")
            sb.AppendLine()
            sb.AppendLine("Mensaje: " & e.Message)
            Box.MensajeCritico(sb.ToString, e)
        End Try
    End Sub

    <Accion("Eliminar", 3)> Public Sub EliminaElemento()
        Me.Base.EliminaElemento()
    End Sub

    Friend Function AutoAccionEjecutar() As AutoAccion
        Dim ae As Comun.AutoAccion = Me.AutoAcciones("Ejecutar")
        ae.NombreComplemento = Me.Complemento.Nombre
        ' The lookup key matches the name in Ejecutar's Accion attribute; a complement without its
        ' own icon falls back to Complemento.IcoComplemento.
        ae.IconoComplemento = If(Me.Complemento.Icono, Complemento.IcoComplemento)
        Return ae
    End Function

End Class
End Namespace
