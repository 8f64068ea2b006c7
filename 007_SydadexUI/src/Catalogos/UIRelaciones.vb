' Wraps the relation collection for the user interface: it opens FrmAdminRelaciones for
' administration and checks every relation in one action. StringBuilder builds the multi-line
' confirmation text.
Imports System.Text

Namespace Catalogos

    <BI.Core.AttMetaClase(BI.Core.TiposBase.Relaciones)> _
    Friend Class UIRelaciones
        Inherits Comun.UIBase

#Region "Constructores"

        Public Sub New(ByVal miBase As BI.Catalogos.Relaciones)
            MyBase.New(miBase)
        End Sub

#End Region

#Region "PropFuncDominio"

        Public Function Relaciones() As BI.Catalogos.Relaciones
            Return Base
        End Function

        Public Overrides Function FormPropiedades() As System.Windows.Forms.UserControl
            Return New FrmAdminRelaciones(Relaciones)
        End Function

        Public Sub AdministrarRelaciones()
            ' The administration form is tied to the repository reached through the collection's
            ' catalog, and it is disposed afterwards.
            Using fr As System.Windows.Forms.UserControl = FormPropiedades()
                Comun.FrmBasico.AbrirAdministrador(fr, Relaciones.Catalogo.Repo)
            End Using
        End Sub

#End Region

#Region "Actions"

        <BI.Core.AccionAttribute("Comprobar relaciones", 1)> _
        Public Sub ComprobarTodasRelaciones()
            ' Previous results are cleared before the question is asked, so answering "no" still
            ' leaves every relation without a last check.
            Relaciones.ToList.ForEach(Sub(rel) rel.EliminarUltimaComprobacion())
            Dim msg As StringBuilder = New StringBuilder
            msg.AppendLine("¿Desea iniciar la comprobación de todas las relaciones?")
            msg.AppendLine()
            msg.AppendLine("Esta operación puede tardar unos minutos.")
            If Comun.Box.Question(msg.ToString) Then
                ' Relations are checked one after another in collection order, and the closing
                ' message appears only after the last one finishes.
                Relaciones.ToList.ForEach(Sub(rel) rel.ComprobarRelacion())
                Comun.Box.MensajeInfo("Ha finalizado la comprobación de todas las relaciones del catálogo.")
            End If
        End Sub

#End Region

    End Class

End Namespace
