' A grid column whose DataContext is a QueryColumnViewModel. It supplies serializable display
' flags, a lazily built popup menu, and shared commands for opening or calling hyperlinks. On its
' first Loaded event it corrects its visible index, loads the popup items, restores conditional
' formatting and subscribes to the view model's events. When the view model's query changes
' catalog, the items are reloaded. When the view model is disposed, ClearResources removes those
' subscriptions. Selection timestamps let the owning view list selected columns in the order the
' user picked them.
Imports System.Windows
Imports DevExpress.Utils.Serializing
Imports DevExpress.Xpf.Bars
Imports DevExpress.Xpf.Grid
Imports ValmeZo
Imports Sydadex.Sql
Namespace Reports
Public Class SydadexGridColumn
	Inherits GridColumn
	Implements IColumnView

	Public Shared ReadOnly DefaultColumnBackGroundColorBrush As New Media.SolidColorBrush(Media.Color.FromRgb(232, 232, 232))
	Public Shared ReadOnly DisabledColumnBackGroundColorBrush As New Media.SolidColorBrush(Media.Color.FromRgb(200, 200, 200))

	Shared Sub New()
		' Renaming a column's field also renames any table-view format condition that used the old
		' name, so conditions keep following the column.
		FieldNameProperty.OverrideMetadata(GetType(SydadexGridColumn), New FrameworkPropertyMetadata(AddressOf OnFieldNamePropertyChanged))
		' Frozen brushes are read-only and can be shared across threads and elements.
		DefaultColumnBackGroundColorBrush.Freeze()
		DisabledColumnBackGroundColorBrush.Freeze()
	End Sub

	Private Shared Sub OnFieldNamePropertyChanged(col As GridColumn, e As DependencyPropertyChangedEventArgs)
		If TypeOf col.View Is TableView Then
			Dim tableView As TableView = CType(col.View, TableView)
			For Each f As DevExpress.Xpf.Grid.FormatConditionBase In tableView.FormatConditions
				If f.FieldName = e.OldValue Then
					f.FieldName = e.NewValue
				End If
			Next
		End If
	End Sub

	Public Shared ReadOnly DisplayFormatProperty As DependencyProperty = DependencyProperty.Register("DisplayFormat", GetType(String), GetType(SydadexGridColumn))
	<XtraSerializableProperty>
	Public Property DisplayFormat As String
		Get
			Return GetValue(DisplayFormatProperty)
		End Get
		Set(value As String)
			MyBase.SetValue(DisplayFormatProperty, value)
		End Set
	End Property

	Public Shared ReadOnly IsImageProperty As DependencyProperty = DependencyProperty.Register("IsImage", GetType(Boolean), GetType(SydadexGridColumn))
	<XtraSerializableProperty>
	Public Property IsImage As Boolean
		Get
			Return GetValue(IsImageProperty)
		End Get
		Set(value As Boolean)
			MyBase.SetValue(IsImageProperty, value)
		End Set
	End Property

	Public Shared ReadOnly IsHyperLinkProperty As DependencyProperty = DependencyProperty.Register("IsHyperLink", GetType(Boolean), GetType(SydadexGridColumn))
	<XtraSerializableProperty>
	Public Property IsHyperLink As Boolean
		Get
			Return GetValue(IsHyperLinkProperty)
		End Get
		Set(value As Boolean)
			MyBase.SetValue(IsHyperLinkProperty, value)
		End Set
	End Property

	Public PopUpItems As IEnumerable(Of BarItem)
	Private _IsSelected As Boolean
	Public Property IsSelected As Boolean
		Get
			Return _IsSelected
		End Get
		Set(value As Boolean)
			' The time is stamped only on a false-to-true change, so setting an already selected
			' column again keeps its original place in ColumnasSeleccionadas.
			If value And Not _IsSelected Then SelectionTimeSpan = DateTime.Now
			_IsSelected = value
		End Set
	End Property


	''' <summary>
	''' A visible column is positioned among the visible columns only, a hidden one within the full
	''' list. With columns A, hidden B and C, C gets 1 and B also gets 1.
	''' </summary>
	Friend Function VisibleIndexCalculado() As Integer
		If ColumnaViewModel.Visible Then
			Return ColumnaViewModel.Columns.ColumnasVisibles.ToList.IndexOf(ColumnaViewModel.Column)
		Else
			Return ColumnaViewModel.Columns.IndexOf(ColumnaViewModel.Column)
		End If
	End Function

	Private _SelectionTimeSpan As DateTime
	Public Property SelectionTimeSpan As DateTime
		Get
			Return _SelectionTimeSpan
		End Get
		Set(value As DateTime)
			_SelectionTimeSpan = value
		End Set
	End Property

	Private EstaCargado As Boolean
	Private Sub SydadexGridColumn_Loaded(sender As Object, e As RoutedEventArgs) Handles MyClass.Loaded
		' Loaded can fire again when the column re-enters the visual tree, and the flag keeps the
		' handlers below from being attached twice.
		If EstaCargado Then Exit Sub
		If VisibleIndexCalculado() <> VisibleIndex Then VisibleIndex = VisibleIndexCalculado()
		CargarComandos()
		Me.View.DataControl.Cast(Of GridControl).DeserializeFormatConditions(ColumnaViewModel.ConditionalFormatting, Me)
		AddHandler ColumnaViewModel.Query.CatalogoCambiado, AddressOf CargarComandos
		AddHandler ColumnaViewModel.Disposed, AddressOf ClearResources
		EstaCargado = True
	End Sub

	''' <summary>
	''' Sender must be the disposing QueryColumnViewModel, because both handlers are removed from it
	''' and from its query.
	''' </summary>
	Friend Sub ClearResources(sender As Object, e As EventArgs)
		Dim thisColumnViewModel As QueryColumnViewModel = sender
		RemoveHandler thisColumnViewModel.Disposed, AddressOf ClearResources
		RemoveHandler thisColumnViewModel.Query.CatalogoCambiado, AddressOf CargarComandos
	End Sub

	Private Sub CargarComandos(sender As Object, e As EventArgs)
		CargarComandos()
	End Sub


	Private Sub CargarComandos()
		If ColumnaViewModel() IsNot Nothing Then
			' Dropping the cached menu makes the PopUpMenu getter rebuild it from the new items on
			' its next read.
			_PopUpMenu = Nothing
			Dim _PopUpitems = ColumnaViewModel.PopUpItems(Me).ToList

			Me.PopUpItems = _PopUpitems
		End If
	End Sub
	Private _PopUpMenu As PopupMenu
	''' <summary>
	''' Built on first read from the current PopUpItems and cached until CargarComandos clears it.
	''' </summary>
	Public ReadOnly Property PopUpMenu As PopupMenu
		Get
			If _PopUpMenu Is Nothing Then
				_PopUpMenu = CrearPopUpMenu(PopUpItems)
			End If
			Return _PopUpMenu
		End Get
	End Property

	Public Function ColumnaViewModel() As QueryColumnViewModel
		Return DataContext
	End Function

	Private Function ColumnasSeleccionadas() As IEnumerable(Of QueryColumn) Implements IColumnView.ColumnasSeleccionadas
		' Returns the selected columns in the order they were selected. Every visible column must
		' be a SydadexGridColumn, or the DirectCast throws.
		Return Owner.VisibleColumns _
			.Select(Function(c) DirectCast(c, SydadexGridColumn)) _
			.Where(Function(c) c.IsSelected) _
			 .OrderBy(Function(c) c.SelectionTimeSpan) _
			 .Select(Function(c) c.ColumnaViewModel.Column)
	End Function

	''' <summary>
	''' One command instance is shared by all columns, and its parameter is the hyperlink path.
	''' </summary>
	Private Shared _CallHyperlinkPOSTCommand As New Comando(New Action(Of Object)(Async Sub(path) Await CallHyperlinkAPI(path, True)))
	Public Shared ReadOnly Property CallHyperlinkPOSTCommand As Comando
		Get
			Return _CallHyperlinkPOSTCommand
		End Get
	End Property

	Private Shared _CallHyperlinkGETCommand As New Comando(New Action(Of Object)(Async Sub(path) Await CallHyperlinkAPI(path, False)))
	Public Shared ReadOnly Property CallHyperlinkGETCommand As Comando
		Get
			Return _CallHyperlinkGETCommand
		End Get
	End Property

	Private Shared _OpenHyperlinkCommand As New Comando(New Action(Of Object)(AddressOf OpenHyperlink))
	Public Shared ReadOnly Property OpenHyperlinkCommand As Comando
		Get
			Return _OpenHyperlinkCommand
		End Get
	End Property
	Private Shared Sub OpenHyperlink(path As String)
		path.ProcessStart()
	End Sub

	''' <summary>
	''' Errors from parsing the path or from the request are caught and reported in a message that
	''' includes the path. A POST is sent with no content, and any response reaches ShowResult.
	''' </summary>
	Private Shared Async Function CallHyperlinkAPI(path As String, isPost As Boolean) As Task
		Try
			Dim uri = path.ToUri
			If isPost Then
				ExtensionesDeHttpResponseMessage.ShowResult(Await uri.PostAsync(Nothing))
			Else
				ExtensionesDeHttpResponseMessage.ShowResult(Await uri.GetAsync)
			End If
		Catch ex As Exception
			Box(String.Format(Common.Language.Literals.CouldNotAccessToRouteParameterBetweenQuotes, path))
		End Try
	End Function

End Class
End Namespace
