' Wraps a parameter for the user interface, opening FrmParametro as its properties form and
' offering designers properties and deletion actions.
Namespace Catalogos

    <BI.Core.AttMetaClase(BI.Core.TiposBase.Parametro)> _
    Friend Class UIParametro
        Inherits Comun.UIBase

#Region "Constructores"

        Public Sub New(ByVal miBase As BI.Catalogos.Parametro)
            MyBase.New(miBase)
        End Sub

#End Region

#Region "PropFuncDominio"

        Public Function Parametro() As BI.Catalogos.Parametro
            Return Base
        End Function

        Public Overrides Function FormPropiedades() As System.Windows.Forms.UserControl
            Return New FrmParametro(Parametro)
        End Function

#End Region

#Region "Actions"

        <BI.Core.AccionAttribute("Propiedades", 1), BI.Core.SoloDisenadoresAttribute()> _
        Public Sub AbrirPropiedades()
            AbrePropiedades()
        End Sub

        <BI.Core.AccionAttribute("Eliminar", 6), BI.Core.SoloDisenadoresAttribute()> _
  Public Sub EliminaElemento()
            Base.EliminaElemento()
        End Sub

#End Region

    End Class
End Namespace
