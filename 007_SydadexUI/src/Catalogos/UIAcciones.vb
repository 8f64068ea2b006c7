' Connects the collection of business actions to the catalog UI. It offers designer-only commands
' that add a folder or an action, and an administrator window built over the whole collection.
Imports Bingo.UI.ControlesComplejos
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun
Imports Sydadex.BI.Catalogos
Imports System.Windows.Forms
Imports Sydadex.BI


Namespace Catalogos

    <AttMetaClase(TiposBase.Acciones)> _
    Friend Class UIAcciones
        Inherits UIBase

        Function Acciones() As Acciones
            Return CType(Base, Acciones)
        End Function

        Sub New(ByVal miBase As BI.Catalogos.Acciones)
            MyBase.New(miBase)
        End Sub

        <Accion("Nueva carpeta", 1), SoloDisenadores()> Public Sub NuevaCarpeta()
            PreguntaNombreNuevaCarpeta(Acciones.NuevaCarpeta())
        End Sub

        <Accion("Nueva acción de negocio", 2), SoloDisenadores()> Public Sub NuevaAccion()
            Dim accn As BI.Catalogos.Accion = Acciones.NuevaAccion()
            ' The new action is deleted again if AbrirPropiedades returns False.
            If Not accn.UI.AbrirPropiedades Then accn.EliminaElemento()
        End Sub

        Public Overrides Function FormPropiedades() As System.Windows.Forms.UserControl
            Return New FrmAdminAccionesNegocio(Acciones)
        End Function

        Public Sub AdministrarAccionesDeNegocio()
            ' Using disposes the control once AbrirAdministrador returns, so each call builds a
            ' fresh FrmAdminAccionesNegocio.
            Using fp As UserControl = FormPropiedades()
                FrmBasico.AbrirAdministrador(fp, Acciones.Catalogo.Repo)
            End Using
        End Sub

    End Class
End Namespace
