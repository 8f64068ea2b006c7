' Wraps a library for the user interface, opening FrmLibreria as its properties form and offering
' designers properties and deletion actions.
Namespace Catalogos

    <BI.Core.AttMetaClase(BI.Core.TiposBase.Libreria)> _
    Friend Class UILibreria
        Inherits Comun.UIBase

#Region "Constructores"

        Public Sub New(ByVal miBase As BI.Catalogos.Libreria)
            MyBase.New(miBase)
        End Sub

#End Region

#Region "PropFuncDominio"

        Public Function Libreria() As BI.Catalogos.Libreria
            Return Base
        End Function

        Public Overrides Function FormPropiedades() As System.Windows.Forms.UserControl
            Return New FrmLibreria(Libreria)
        End Function


#End Region

#Region "Actions"

        <BI.Core.AccionAttribute("Propiedades", 1), BI.Core.SoloDisenadoresAttribute()> _
        Public Sub AbrirPropiedades()
            AbrePropiedades()
        End Sub

        <BI.Core.AccionAttribute("Eliminar", 3), BI.Core.SoloDisenadoresAttribute()> _
       Public Sub EliminaElemento()
            Base.EliminaElemento()
        End Sub


#End Region

    End Class

End Namespace
