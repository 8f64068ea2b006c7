' A WPF grid view built on DralaZaGridView that acts as report panel content. It applies a default
' control template, exposes accept/discard commands and edit/insert/delete switches as dependency
' properties, and maps the insert switch to the grid's new-row position. A delete command acts on
' exactly one selected row and is re-evaluated whenever the grid selection changes. Row changes
' and deletions in the bound table are passed to RowStateHelper. Actualizar adds total summaries
' for aggregated columns once the view is loaded, and layouts are saved to and restored from a
' DataPanel.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Data
Imports System.Windows.Threading

Imports DevExpress.Xpf.Docking
Imports DevExpress.Xpf.Grid

Imports Sydadex
Imports ValmeZo
Imports DorsaVel
Imports BellaLin
Imports BellaLin.Models

Public Class DataGridView

    Inherits DorsaVel.Reports.DralaZaGridView

    Implements Wpf.Reports.IPanelContentView

    Shared Sub New()
        Dim diccionario As New ResourceDictionary With {.Source = New Uri("pack://application:,,,/BellaLin;component/View/Themes/DataGridViewTemplate.xaml", UriKind.Absolute)}
        ' Runs once for the type. The template is looked up by type key and becomes the
        ' default for every instance, so the pack URI must resolve inside the BellaLin
        ' assembly.
        TemplateProperty.OverrideMetadata(GetType(DataGridView), New FrameworkPropertyMetadata(diccionario(GetType(DataGridView))))
    End Sub

#Region " IPanelContentView "

    ''' <summary> 
    ''' Actualizar al activar vista
    ''' </summary>
    Private _UpdateOnActivateView As Boolean = False
    ''' <summary>
    ''' Returns the private flag, which starts False and is not assigned anywhere else in this
    ''' class; Overloads hides any same-named base member.
    ''' </summary>
    Public Overloads ReadOnly Property UpdateOnActivateView As Boolean Implements Wpf.Reports.IPanelContentView.UpdateOnActivateView
        Get
            Return _UpdateOnActivateView
        End Get
    End Property

#End Region

#Region " Accept/Discard commands "

    ''' <summary>
    ''' Defaults to Wpf.Comando.ComandoDeshabilitado instead of Nothing, so a binding to this
    ''' property gets that command until a caller sets its own; the discard command below follows
    ''' the same pattern.
    ''' </summary>
    Public Shared ReadOnly AcceptChangesCommandProperty As DependencyProperty =
        DependencyProperty.Register("AcceptChangesCommand", GetType(Windows.Input.ICommand), GetType(DataGridView), New FrameworkPropertyMetadata(Wpf.Comando.ComandoDeshabilitado))

    ''' <summary> Comando para grabar cambios</summary>
    Public Property AcceptChangesCommand() As Windows.Input.ICommand
        Get
            Return GetValue(AcceptChangesCommandProperty)
        End Get
        Set(ByVal value As Windows.Input.ICommand)
            SetValue(AcceptChangesCommandProperty, value)
        End Set
    End Property

    Public Shared ReadOnly DiscardChangesCommandProperty As DependencyProperty =
        DependencyProperty.Register("DiscardChangesCommand", GetType(Windows.Input.ICommand), GetType(DataGridView), New FrameworkPropertyMetadata(Wpf.Comando.ComandoDeshabilitado))

    ''' <summary> Comando para descartar cambios</summary>
    Public Property DiscardChangesCommand() As Windows.Input.ICommand
        Get
            Return GetValue(DiscardChangesCommandProperty)
        End Get
        Set(ByVal value As Windows.Input.ICommand)
            SetValue(DiscardChangesCommandProperty, value)
        End Set
    End Property


#End Region

#Region " Allow Edit/Insert/Delete "

    '' <summary>Permitimos editar datos a traves de DataGrid</summary>
    Public Shared ReadOnly AllowEditProperty As DependencyProperty =
        DependencyProperty.Register("AllowEdit", GetType(Boolean), GetType(DataGridView))

    Public Property AllowEdit() As Boolean
        Get
            Return GetValue(AllowEditProperty)
        End Get
        Set(ByVal value As Boolean)
            SetValue(AllowEditProperty, value)
        End Set
    End Property

    '' <summary> Posicion nueva fila </summary>
    Private Shared ReadOnly NewRowPositionPropertyKey As DependencyPropertyKey =
         DependencyProperty.RegisterReadOnly("NewRowPosition", GetType(NewItemRowPosition), GetType(DataGridView), New FrameworkPropertyMetadata(NewItemRowPosition.None))

    ''' <summary>
    ''' The key stays private, so outside code can only read this value; only this class, through
    ''' the protected setter, can change it, and it starts as None.
    ''' </summary>
    Public Shared ReadOnly NewRowPositionProperty As DependencyProperty =
        NewRowPositionPropertyKey.DependencyProperty

    Public Property NewRowPosition() As NewItemRowPosition
        Get
            Return GetValue(NewRowPositionProperty)
        End Get
        Protected Set(ByVal value As NewItemRowPosition)
            SetValue(NewRowPositionPropertyKey, value)
        End Set
    End Property

    ''' <summary>
    ''' Registered with a change callback so that NewRowPosition tracks this flag.
    ''' </summary>
    Public Shared ReadOnly AllowInsertRowProperty As DependencyProperty =
        DependencyProperty.Register("AllowInsertRow", GetType(Boolean), GetType(DataGridView), New FrameworkPropertyMetadata(AddressOf AllowInsertRow_Changed))

    '' <summary>Permitimos inserciones a traves de DataGrid</summary>
    Public Property AllowInsertRow() As Boolean
        Get
            Return GetValue(AllowInsertRowProperty)
        End Get
        Set(ByVal value As Boolean)
            SetValue(AllowInsertRowProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' Example: setting AllowInsertRow to True puts the grid's new item row at Top; setting it back
    ''' to False gives None. The callback runs only on a real value change, so the default False
    ''' leaves NewRowPosition at its registered None.
    ''' </summary>
    Private Shared Sub AllowInsertRow_Changed(obj As DependencyObject, e As DependencyPropertyChangedEventArgs)
        Dim v = CType(obj, DataGridView)
        If v.AllowInsertRow Then
            v.NewRowPosition = NewItemRowPosition.Top
        Else
            v.NewRowPosition = NewItemRowPosition.None
        End If
    End Sub

    '' <summary>Permitimos eliminaciones a traves de DataGrid</summary>
    Public Shared ReadOnly AllowDeleteRowProperty As DependencyProperty =
        DependencyProperty.Register("AllowDeleteRow", GetType(Boolean), GetType(DataGridView))

    Public Property AllowDeleteRow() As Boolean
        Get
            Return GetValue(AllowDeleteRowProperty)
        End Get
        Set(ByVal value As Boolean)
            SetValue(AllowDeleteRowProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' The can-execute check requires a grid and exactly one selected row, which is the case
    ''' EliminarFilaSeleccionada depends on. Both lambdas run at call time, so they read the current
    ''' DataGrid and selection.
    ''' </summary>
    Private _DeleteRowCommand As New Wpf.Comando(
                  Sub() EliminarFilaSeleccionada(),
                  Function() DataGrid IsNot Nothing AndAlso FilasSeleccionadas.Count = 1)


    Public ReadOnly Property DeleteRowCommand As Wpf.Comando
        Get
            Return _DeleteRowCommand
        End Get
    End Property

    Private Sub EliminarFilaSeleccionada()
        ' Single() throws on zero or several selected rows; DeleteRowCommand only reports itself
        ' executable when the count is exactly one.
        FilasSeleccionadas.Single().Delete()
    End Sub

#End Region

#Region " ToolbarView "

    Private _Panel As DataPanel
    Public Property Panel As DataPanel
        Get
            Return _Panel
        End Get
        Set(value As DataPanel)
            _Panel = value
        End Set
    End Property

    ''' <summary>
    ''' p must not be Nothing here, unlike RestoreLayout, which passes Nothing to the base method
    ''' when p is Nothing.
    ''' </summary>
    Public Sub SaveLayout(ByVal p As DataPanel)
        p.TablaFormato = CurrentLayout()
    End Sub

    Public Sub RestoreLayout(ByVal p As DataPanel)
        MyBase.RestoreLayout(p?.TablaFormato)
    End Sub

#End Region

    Protected Overrides Sub OnDataGridSelectionChanged(e As DevExpress.Xpf.Grid.GridSelectionChangedEventArgs)
        MyBase.OnDataGridSelectionChanged(e)
        ' The selection count drives DeleteRowCommand's can-execute check, so bound controls are
        ' told to requery after every selection change. Base handling runs first.
        DeleteRowCommand.RaiseCanExecuteChanged()
    End Sub

    Private Sub OnRowChange(sender As Object, e As DataRowChangeEventArgs) Handles _DataTable.RowChanged, _DataTable.RowDeleted
        ' Runs for both changed and deleted rows of the bound table, so each row's data state is
        ' refreshed after either event.
        RowStateHelper.UpdateRowDataState(e.Row)
    End Sub

    Public Sub Actualizar() Implements Wpf.Reports.IPanelContentView.Actualizar

        ' Does nothing until the view is loaded and columns exist. Calling it again adds nothing
        ' for columns that already have a summary, so repeated refreshes do not duplicate totals.
        If IsLoaded AndAlso ColumnsSource IsNot Nothing Then

            For Each c As SydadexQueryColumnViewModel In ColumnsSource

                Dim aggregation = c.ActualAggregationFunction

                ' Columns without an aggregation get no total summary.
                If aggregation = AggregationTypes.None Then
                    Continue For
                End If

                ' Crear grosso modo

                Dim summary As DevExpress.Xpf.Grid.SummaryItemBase =
                    (From s As DevExpress.Xpf.Grid.GridSummaryItem In DataGrid.TotalSummary Where s.FieldName.Equals(c.AliasInterno)).FirstOrDefault

                If summary Is Nothing Then
                    ' The summary's DisplayFormat is bound to the column's StringFormat through
                    ' the converter, so later format changes on the column update the total's text
                    ' without another call to Actualizar.
                    BindingOperations.SetBinding(
                        DataGrid.TotalSummary.Add(aggregation.DevExpressSummaryItemType, c.AliasInterno),
                                                   DevExpress.Xpf.Grid.SummaryItemBase.DisplayFormatProperty,
                                                   New Binding With {.Source = c,
                                                                     .Path = New PropertyPath("StringFormat"),
                                                                     .Converter = Wpf.Converters.ConverterHandlerExtension.GetValueConverter(Of Wpf.Converters.DisplayFormatToFormatPatternConverter)()})
                End If


            Next

        End If

    End Sub

End Class
