' Wraps a catalog parameter for the user interface, opening FrmParametroCatalogo for its
' properties. The properties and deletion actions are open to every user here, because they carry
' no designer-only attribute.
Namespace Catalogos

    <BI.Core.AttMetaClase(BI.Core.TiposBase.ParametroCatalogo)> _
    Friend Class UIParametroCatalogo
        Inherits Comun.UIBase

#Region "Constructores"

        Public Sub New(ByVal miBase As BI.Catalogos.ParametroCatalogo)
            MyBase.New(miBase)
        End Sub

        Public Overrides Sub PostConstructor()
            ' Gives the two actions the standard 16-pixel properties and delete icons; no action
            ' is hidden.
            AutoAcciones.EstablecerIcono(AddressOf AbrirPropiedades, BI.Repositorio.Repo.IcoPropiedades16)
            AutoAcciones.EstablecerIcono(AddressOf EliminaElemento, BI.Repositorio.Repo.IcoEliminar16)
        End Sub

#End Region

#Region "PropFuncDominio"

        Public Function ParametroCatalogo() As BI.Catalogos.ParametroCatalogo
            Return Base
        End Function

        Public Overrides Function FormPropiedades() As System.Windows.Forms.UserControl
            Return New FrmParametroCatalogo(ParametroCatalogo)
        End Function

#End Region

#Region "Actions"

        <BI.Core.AccionAttribute("Propiedades", 1)> _
        Public Sub AbrirPropiedades()
            AbrePropiedades()
        End Sub

        <BI.Core.AccionAttribute("Eliminar", 2)> _
        Public Sub EliminaElemento()
            Base.EliminaElemento()
        End Sub

#End Region

    End Class
End Namespace
