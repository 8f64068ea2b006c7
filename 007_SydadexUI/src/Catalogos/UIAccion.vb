' Connects a business action (Accion) to the catalog UI. AttMetaClase ties it to TiposBase.Accion,
' and its methods marked Accion (caption, order) and SoloDisenadores are the commands that
' PostConstructor hides or shows through AutoAcciones. A folder keeps the commands that add
' folders and actions, and a plain action keeps the parameter commands. The creation commands add
' the element first and delete it again if its properties dialog returns False.
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI

Namespace Catalogos

    <AttMetaClase(TiposBase.Accion)> _
    Friend Class UIAccion
        Inherits UIBase

        ''' <summary>
        ''' Typed view of Base; the cast holds because the constructor only accepts an Accion.
        ''' </summary>
        Function Accion() As Accion
            Return CType(Base, Accion)
        End Function

        Sub New(ByVal miBase As BI.Catalogos.Accion)
            MyBase.New(miBase)
        End Sub

        Public Overrides Sub PostConstructor()
            ' A plain action hides both child-creation commands, and a folder hides both parameter
            ' commands further down.
            If Not Accion.EsCarpeta Then Me.AutoAcciones.OcultarAccion(AddressOf NuevaCarpeta)
            If Not Accion.EsCarpeta Then Me.AutoAcciones.OcultarAccion(AddressOf NuevoAccion)
            If Accion.EsCarpeta Then Me.AutoAcciones.OcultarAccion(AddressOf NuevoParametro)

            Me.AutoAcciones.EstablecerIcono(AddressOf AbrirPropiedades, BI.Repositorio.Repo.IcoPropiedades16)
            Me.AutoAcciones.EstablecerIcono(AddressOf EliminaElemento, BI.Repositorio.Repo.IcoEliminar16)
            If Accion.EsCarpeta Then Me.AutoAcciones.OcultarAccion(AddressOf NuevoParametroConObjeto)
        End Sub

        Public Overrides Function FormPropiedades() As System.Windows.Forms.UserControl
            ' Folders and plain actions get different property editors.
            If Accion.EsCarpeta Then
                Return New FrmCarpetaAccion(Accion)
            Else
                Return New FrmAccion(Accion)
            End If
        End Function

        <Accion("Propiedades", 1), SoloDisenadores()> Public Sub AbrirPropiedades()
            AbrePropiedades()
        End Sub

        <Accion("Nueva carpeta", 2), SoloDisenadores()> Public Sub NuevaCarpeta()
            PreguntaNombreNuevaCarpeta(Accion.NuevaCarpeta)
        End Sub

        <Accion("Nueva acción de negocio", 3), SoloDisenadores()> Public Sub NuevoAccion()
            Dim accn As BI.Catalogos.Accion = Accion.NuevaAccion()
            ' When AbrirPropiedades returns False, the action just added is deleted, so no
            ' unfinished child is left behind.
            If Not accn.UI.AbrirPropiedades Then accn.EliminaElemento()
        End Sub

        <Accion("Nuevo parámetro", 3), SoloDisenadores()> Public Sub NuevoParametro()
            Dim prm As Parametro = Accion.NuevoParametro()
            If Not prm.UI.AbrirPropiedades Then prm.EliminaElemento()
        End Sub

        <Accion("Nuevo parámetro (con objeto predeterminado)", 4), SoloDisenadores()> Public Sub NuevoParametroConObjeto()
            ' The parameter is created only after an object is picked, so cancelling adds nothing.
            ' Folders and null are refused, so ElementoSeleccionado can be cast to Objeto.
            Dim sel As New Seleccionador(TiposBase.Objeto)
            sel.FijarTitulos("Objetos", "Seleccione el objeto predeterminado de este parámetro.")
            sel.AdmitirCarpetas = False
            sel.AdmitirNulo = False
            If sel.Seleccionar(Accion.Catalogo.Objetos, Nothing) Then
                Dim prm As Parametro = Accion.NuevoParametro()
                prm.Objeto = CType(sel.ElementoSeleccionado, Objeto)
                ' The name and data type are copied from the chosen object, and unlike
                ' NuevoParametro no properties dialog is opened.
                prm.Nombre = prm.Objeto.Nombre
                prm.TipoDato = prm.Objeto.TipoDato
            End If
        End Sub

        <Accion("Eliminar", 6), SoloDisenadores()> Public Sub EliminaElemento()
            Base.EliminaElemento()
        End Sub
    End Class
End Namespace
