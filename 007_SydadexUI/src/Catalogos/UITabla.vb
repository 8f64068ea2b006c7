' Provides the actions for a single catalog table: opening its properties form, viewing its
' values, synchronizing its fields and deleting it. Each action carries an Accion attribute with a
' label and a number. PostConstructor attaches icons to the properties and delete actions. Every
' action reaches the wrapped table through Tabla(), which returns Base.
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun

Namespace Catalogos

  <AttMetaClase(TiposBase.Tabla)> Friend Class UITabla : Inherits UIBase
    Public Function Tabla() As BI.Catalogos.Tabla
      Return Base
    End Function

    Public Sub New(miBase As BI.Catalogos.Tabla)
      MyBase.New(miBase)
    End Sub

    Public Overrides Sub PostConstructor()
      AutoAcciones.EstablecerIcono(AddressOf AbrirPropiedades, BI.Repositorio.Repo.IcoPropiedades16)
      AutoAcciones.EstablecerIcono(AddressOf EliminaElemento, BI.Repositorio.Repo.IcoEliminar16)
    End Sub

    Public Overrides Function FormPropiedades() As UserControl
      Return New FrmTabla(Tabla())
    End Function

    <Accion("Propiedades", 1)> Public Sub AbrirPropiedades()
      AbrePropiedades()
    End Sub


    <Accion("Ver valores", 2)> Public Sub VerValores()
      Dim miForm As FrmTabla = CType(FormPropiedades(), FrmTabla)
      miForm.SeleccionarVerValores()
      ' The values view is selected and the sample data computed before FrmBasico.Abrir, so the
      ' form opens already showing them.
      miForm.CalcularDatosMuestra()
      FrmBasico.Abrir(miForm, Tabla())
    End Sub

    <Accion("Sincronizar campos", 3)> Public Sub SincronizarCampos()
      Tabla().SincronizarCampos()
      Box.MensajeInfo("Campos sincronizados")
    End Sub

    <Accion("Eliminar", 4)> Public Sub EliminaElemento()
      If Box.Question(String.Format("¿Desde eliminar la tabla '{0}' del catálogo", Tabla().Nombre)) Then
        ' The catalog's precalculated tables are reset before Base.EliminaElemento runs, while
        ' this table is still in the catalog.
        Tabla().Catalogo.Objetos.ResetTodasTablasPrecalculadas()
        Base.EliminaElemento()
      End If
    End Sub

  End Class
End Namespace
