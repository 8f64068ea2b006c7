' Supplies the actions for a table placed on a sheet, which refers to a catalog table through its
' Tabla property. Opening properties is passed on to that table's own UI. Deleting calls
' Base.EliminaElemento directly, without the confirmation or the precalculated-table reset that
' UITabla uses.
Imports Sydadex.BI.Core
Imports Sydadex.BI.Repositorio
Imports Sydadex.UI.Comun
Imports Sydadex.BI.Catalogos

Namespace Catalogos

  <AttMetaClase(BI.Core.TiposBase.TablaEnHoja)> Friend Class UITablaEnHoja : Inherits UIBase
    Public Function TablaEnHoja() As BI.Catalogos.TablaEnHoja
      Return Base
    End Function

    Public Sub New(miBase As BI.Catalogos.TablaEnHoja)
      MyBase.New(miBase)
    End Sub

    Public Overrides Sub PostConstructor()
      AutoAcciones.EstablecerIcono(AddressOf AbrirPropiedadesTabla, Repo.IcoPropiedades16)
      AutoAcciones.EstablecerIcono(AddressOf EliminaElemento, Repo.IcoEliminar16)
    End Sub


    <Accion("Propiedades de la tabla", 1)> Public Sub AbrirPropiedadesTabla()
      ' With no table assigned, a warning is shown and nothing is opened.
      If TablaEnHoja.Tabla IsNot Nothing Then
        TablaEnHoja.Tabla.UI.AbrirPropiedades()
      Else
        Box.MensajeExclamativo("Tabla no asignada.")
      End If
    End Sub

    <Accion("Eliminar", 3)> Public Sub EliminaElemento()
      Base.EliminaElemento()
    End Sub
  End Class
End Namespace
