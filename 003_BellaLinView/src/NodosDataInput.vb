' Builds tree nodes for a query's columns, one NodoDataInputColumn per column, all sharing the
' properties panel. Each column node finds its column view model and shows its alias and an icon
' for its data-input state. Double-click inserts a ValueOf(alias) expression into the panel. The
' context menu can open column properties or switch the data-input type, and both refresh the node
' afterwards.
Imports BellaLin.Models
Imports ValmeZo
Imports ValmeZo.Language
Imports Sydadex.Sql
Imports DorsaVel
Imports DorsaVel.Media
Imports DorsaVel.Paneles
Imports DorsaVel.Reports

Public Class NodosDataInput
  Inherits Nodo

  Public Sub New(c As SydadexQuery, p As PanelPropiedadesPanel)
    ConstructorNodos = (Function(col As SydadexQueryColumn) New NodoDataInputColumn(col, p))
    ObtenedorHijos = (Function() c.Columns)
  End Sub
End Class

Public Class NodoDataInputColumn
  Inherits Nodo

  Private ReadOnly Panel As PanelPropiedadesPanel
  Private ReadOnly ColumnaViewModel As SydadexQueryColumnViewModel
  ''' <summary>
  ''' Used as the double-click command; it appends TextoDrop to the panel's text.
  ''' </summary>
  Private ReadOnly PasarAFormulaCommand As New Comando(Literals.PassToFormula, AddressOf PasarAFormula, Nothing)

  Public Sub New(col As SydadexQueryColumn, p As PanelPropiedadesPanel)
    ' Picks, from the view models for the column's collection, the one wrapping this exact column
    ' instance.
    ColumnaViewModel = CType(MetodosColumnas.ViewModels(col.Columns).FirstOrDefault(Function(cvm) cvm.Column Is col), SydadexQueryColumnViewModel)
    Panel = p
    ' Wraps the view model's own properties command so the node refreshes after it runs;
    ' CanExecute is passed straight through.
    Dim comandoPropiedades As New Comando(ColumnaViewModel.PropiedadesColumnaCommand.Name, AddressOf AbrirPropiedades, Function(o) ColumnaViewModel.PropiedadesColumnaCommand.CanExecute(o))
    ' The second entry is a submenu holding one command per data-input type.
    Me.Comandos = {comandoPropiedades, New Comando(Literals.DataInputColumn, ComandosDataInput.ToList)}
    ActualizarVista()
    ComandoDobleClick = PasarAFormulaCommand
  End Sub

  Private Sub ActualizarVista()
    Texto = ColumnaViewModel.AliasInterno
    ' For an alias Price this gives "ValueOf(Price)", the text used for dropping and double-click.
    TextoDrop = $"ValueOf({ColumnaViewModel.AliasInterno})"
    ActualizarIcono()
  End Sub

  Private Sub ActualizarIcono()
    ' Data-input columns show a pencil; other columns show their expression's icon.
    If ColumnaViewModel.EsColumnaDataInput Then
      Icono = Recursos.BitmapImage("/Resources/img/16x16/pencil.png")
    Else
      Icono = ColumnaViewModel.Expression.Icon
    End If
  End Sub

  Private Sub AbrirPropiedades(o As Object)
    ColumnaViewModel.PropiedadesColumnaCommand.Execute(o)
    ActualizarVista()
  End Sub

  Private Sub PasarAFormula()
    Panel.AgregarTexto(TextoDrop)
  End Sub

  Sub CambiarTipoDataInput(tipo As ColumnDataInputType)
    ColumnaViewModel.DataInputType = tipo
    ' Only the ResultadoDeOtraConsulta type opens the column properties dialog on its DataInput
    ' view. The change is announced only if the dialog returns True, and the icon is refreshed in
    ' every case.
    If tipo = ColumnDataInputType.ResultadoDeOtraConsulta Then
      If Paneles.VentanaBase.MostrarVentana(New PanelColumnProperties(ColumnaViewModel.Column, ColumnaViewModel.Query, VistasPropiedadesColumna.DataInput)) Then
        ColumnaViewModel.RaiseDataImputPropertiesHaveChanged()
      End If
    End If
    ActualizarIcono()
  End Sub

  Private Iterator Function ComandosDataInput() As IEnumerable(Of Comando)
    ' Enumerates every ColumnDataInputType value, labelled by its DescriptionAttribute. Each
    ' command is bound to the view model's DataInputType property with that value and calls
    ' CambiarTipoDataInput.
    For Each tipo In [Enum].GetValues(GetType(ColumnDataInputType)).Cast(Of ColumnDataInputType).Select(Function(e) New EnumItem(Of ColumnDataInputType)(e, e.DescriptionAttribute))
      Yield New Comando(ColumnaViewModel, NameOf(ColumnaViewModel.DataInputType), tipo.Value, tipo.Display, Sub() CambiarTipoDataInput(tipo.Value))
    Next
  End Function
End Class
