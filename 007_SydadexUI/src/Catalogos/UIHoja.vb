' Wraps a sheet for the user interface, giving it a "Propiedades" action that opens
' FrmHojaCatalogo.
Namespace Catalogos

    <BI.Core.AttMetaClase(BI.Core.TiposBase.Hoja)> _
    Friend Class UIHoja
        Inherits Comun.UIBase

#Region "Constructores"

        Public Sub New(ByVal miBase As BI.Catalogos.Hoja)
            MyBase.New(miBase)
        End Sub

        ''' <summary>
        ''' Gives the properties action the standard 16-pixel properties icon; no action is hidden.
        ''' </summary>
        Public Overrides Sub PostConstructor()
            AutoAcciones.EstablecerIcono(AddressOf AbrirPropiedades, BI.Repositorio.Repo.IcoPropiedades16)
        End Sub

#End Region

#Region "PropFuncDominio"

        Public Function Hoja() As BI.Catalogos.Hoja
            Return Base
        End Function

        Public Overrides Function FormPropiedades() As System.Windows.Forms.UserControl
            Return New FrmHojaCatalogo(Hoja)
        End Function

#End Region

#Region "Actions"

        <BI.Core.AccionAttribute("Propiedades", 1)> _
        Public Sub AbrirPropiedades()
            AbrePropiedades()
        End Sub

#End Region

    End Class
End Namespace
