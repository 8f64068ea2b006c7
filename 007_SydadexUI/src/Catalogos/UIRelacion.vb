' Wraps a relation for the user interface: it opens FrmRelacion for properties, deletes the
' relation, and runs a check whose result is reported to the user. The properties and delete
' actions get standard icons in PostConstructor.
Namespace Catalogos

    <BI.Core.AttMetaClase(BI.Core.TiposBase.Relacion)> _
    Friend Class UIRelacion
        Inherits Comun.UIBase

#Region "Constructores"

        Public Sub New(ByVal miBase As BI.Catalogos.Relacion)
            MyBase.New(miBase)
        End Sub

        ''' <summary>
        ''' Only icons are set; all three actions remain visible.
        ''' </summary>
        Public Overrides Sub PostConstructor()
            AutoAcciones.EstablecerIcono(AddressOf AbrirPropiedades, BI.Repositorio.Repo.IcoPropiedades16)
            AutoAcciones.EstablecerIcono(AddressOf EliminaElemento, BI.Repositorio.Repo.IcoEliminar16)
        End Sub

#End Region

#Region "PropFuncDominio"

        Public Function Relacion() As BI.Catalogos.Relacion
            Return Base
        End Function

        Public Overrides Function FormPropiedades() As System.Windows.Forms.UserControl
            Return New FrmRelacion(Relacion)
        End Function

#End Region

#Region "Actions"

        <BI.Core.AccionAttribute("Propiedades", 1)> _
        Public Sub AbrirPropiedades()
            AbrePropiedades()
        End Sub

        ''' <summary>
        ''' Runs the check, then reports the resulting EstadoComprobacion. A warning (a check left off)
        ''' says the relation has no validation rule. Any state not listed shows nothing.
        ''' </summary>
        <BI.Core.AccionAttribute("Comprobar relación", 2)> _
        Public Sub ComprobarRelacion()
            ' The state is read after the check returns, so the message reflects this run and not
            ' an earlier one.
            Relacion.ComprobarRelacion()
            Select Case Relacion.EstadoComprobacion
                Case BI.Catalogos.EstadosComprobacionRelacion.Warning
                    Comun.Box.MensajeInfo("Esta relación no tiene ninguna regla de validación.")
                Case BI.Catalogos.EstadosComprobacionRelacion.OK
                    Comun.Box.MensajeInfo("Ha finalizado correctamente la comprobación de esta relación.")
                Case BI.Catalogos.EstadosComprobacionRelacion.ConError
                    Comun.Box.MensajeInfo("Se ha encontrado algún error durante la comprobación. Revise la definición de esta relación.")
            End Select
        End Sub

        <BI.Core.AccionAttribute("Eliminar", 3)> _
        Public Sub EliminaElemento()
            Base.EliminaElemento()
        End Sub

#End Region

    End Class

End Namespace
