' Wraps the catalog parameter collection for the user interface and offers one action that creates
' a parameter.
Namespace Catalogos

    <BI.Core.AttMetaClase(BI.Core.TiposBase.ParametrosCatalogo)> _
    Friend Class UIParametrosCatalogo
        Inherits Comun.UIBase

#Region "Constructores"

        Public Sub New(ByVal miBase As BI.Catalogos.ParametrosCatalogo)
            MyBase.New(miBase)
        End Sub

#End Region

#Region "PropFuncDominio"

        Public Function ParametrosCatalogo() As BI.Catalogos.ParametrosCatalogo
            Return Base
        End Function

#End Region

#Region "Actions"

        <BI.Core.AccionAttribute("Nuevo parámetro", 1)> _
        Public Sub NuevoParametro()
            ' The parameter is created before its properties dialog opens and is deleted again if
            ' the dialog returns False.
            Dim nuevoParam As BI.Catalogos.ParametroCatalogo = Me.ParametrosCatalogo.NuevoParametro
            If Not nuevoParam.UI.AbrirPropiedades Then
                nuevoParam.EliminaElemento()
            End If
        End Sub

#End Region

    End Class
End Namespace
