' Provides the actions for a catalog's collection of tables: creating plain or derived tables,
' synchronizing the fields of all tables, counting records and requesting alphabetical ordering. A
' new table is removed again when its properties dialog is not confirmed. The ordering itself is
' left to whatever handles the OrdenacionAlfabetica event.
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun

Namespace Catalogos

  <AttMetaClase(TiposBase.Tablas)> Friend Class UITablas : Inherits UIBase
    Public Function Tablas() As BI.Catalogos.Tablas
      Return Base
    End Function

    Public Sub New(miBase As BI.Catalogos.Tablas)
      MyBase.New(miBase)
    End Sub

    <Accion("Nueva tabla", 2)> Public Sub NuevaTabla()
      Dim miTabla As BI.Catalogos.Tabla
      miTabla = Tablas.NuevaTabla()
      ' A False result from AbrirPropiedades means the dialog was not accepted, so the new table
      ' is deleted rather than left half set up.
      If Not miTabla.UI.AbrirPropiedades Then
        miTabla.EliminaElemento()
      End If
    End Sub

    <Accion("Nueva tabla derivada", 3)> Public Sub NuevaTablaDerivada()
      Dim miTabla As BI.Catalogos.Tabla
      miTabla = Tablas.NuevaTablaDerivada
      If Not miTabla.UI.AbrirPropiedades Then
        miTabla.EliminaElemento()
      End If
    End Sub

    <Accion("Sincronizar campos de todas las tablas", 4)> Public Sub SincronizarTablas()
      ' The form is disposed once FrmBasico.Abrir returns.
      Using miForm As New FrmSincronizarTablas(Tablas)
        FrmBasico.Abrir(miForm, Tablas)
      End Using
    End Sub

    <Accion("Contar registros de todas las tablas", 5)> Public Sub ContarRegistros()
      For Each miTabla As Tabla In Tablas()
        miTabla.ContarRegistros()
      Next
      Box.MensajeInfo("Ha finalizado la cuenta de registros de todas las tablas importadas en este catálogo.")
    End Sub

    Friend Event OrdenacionAlfabetica As EventHandler(Of SydadexEmptyEventArgs)

    <Accion("Ordenar alfabéticamente", 6)> Public Sub OrdenaralfAbeticamente()
      RaiseEvent OrdenacionAlfabetica(Me, SydadexEmptyEventArgs.Empty)
    End Sub

    Public Overrides Sub Test()
      ' Test runs a full synchronization without showing the form and skips catalogs that are
      ' cubes.
      If Not Tablas.Catalogo.EsCubo Then
        Using miForm As New FrmSincronizarTablas(Tablas)
          miForm.SincronizarTodo()
        End Using
      End If
    End Sub

  End Class

End Namespace
