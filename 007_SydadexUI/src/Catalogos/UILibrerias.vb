' Wraps the library collection for the user interface: it creates libraries and opens
' FrmAdminLibrerias as the administration form. A new library is kept only if its properties
' dialog confirms it.
Namespace Catalogos

    <BI.Core.AttMetaClase(BI.Core.TiposBase.Librerias)> _
    Friend Class UILibrerias
        Inherits Comun.UIBase

#Region "Constructores"

        Public Sub New(ByVal miBase As BI.Catalogos.Librerias)
            MyBase.New(miBase)
        End Sub

#End Region

#Region "PropFuncDominio"

        Public Function Librerias() As BI.Catalogos.Librerias
            Return Base
        End Function

        <BI.Core.AccionAttribute("Nueva librería", 1), BI.Core.SoloDisenadoresAttribute()> _
       Public Sub NuevaLibreria()
            ' The library is created before the dialog opens, so a False result from
            ' AbrirPropiedades deletes it again.
            Dim nuevaLibreria As BI.Catalogos.Libreria = Me.Librerias.NuevaLibreria
            If Not nuevaLibreria.UI.AbrirPropiedades Then
                nuevaLibreria.EliminaElemento()
            End If
        End Sub

        Public Overrides Function FormPropiedades() As System.Windows.Forms.UserControl
            Return New FrmAdminLibrerias(Librerias)
        End Function

        Public Sub AdministrarLibrerias()
            ' The administration form is tied to the repository reached through the collection's
            ' catalog, and it is disposed when AbrirAdministrador returns.
            Using fr As System.Windows.Forms.UserControl = FormPropiedades()
                Comun.FrmBasico.AbrirAdministrador(fr, Librerias.Catalogo.Repo)
            End Using
        End Sub

#End Region

    End Class

End Namespace
