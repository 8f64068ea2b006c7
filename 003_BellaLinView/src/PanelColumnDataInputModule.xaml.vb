Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Data
Imports BellaLin.Models
Imports ValmeZo
Imports Sydadex.Sql
Imports DorsaVel
Imports DorsaVel.Reports

''' <summary>
''' Lógica de interacción para PanelColumnDataInputModule.xaml
''' </summary>
Public Class PanelColumnDataInputModule : Inherits PanelColumnModuleBase


#Region "Properties"


	Public Shared ReadOnly SydadexSqlDataInputProperty As _
		DependencyProperty = DependencyProperty.Register(NameOf(SydadexSqlDataInput), GetType(String), GetType(PanelColumnDataInputModule))
	Public Overrides ReadOnly Property LinkedView As VistasPropiedadesColumna = VistasPropiedadesColumna.DataInput
	Public Property SydadexSqlDataInput As String
		Get
			Return GetValue(SydadexSqlDataInputProperty)
		End Get
		Set(value As String)
			SetValue(SydadexSqlDataInputProperty, value)
		End Set
	End Property
	Public Property DataInputType As ColumnDataInputType
		Get
			Return CType(dataInputMode.SelectedValue, ColumnDataInputType)
		End Get
		Set(value As ColumnDataInputType)
			dataInputMode.SelectedValue = value
		End Set
	End Property
	Public Property ValuesSql As ISydadexConsulta
		Get
			Return _ValuesSql
		End Get
		Set(value As ISydadexConsulta)
			_ValuesSql = value
			' Nothing leaves the editor text as it was.
			If value IsNot Nothing Then SydadexSqlDataInput = value.SydadexSql
		End Set
	End Property
	Private _ValuesSql As ISydadexConsulta
	Private ReadOnly Column As SydadexQueryColumn
	Public ReadOnly Property PanelAllowDataInput As Boolean
		Get
			Return Column.Panel IsNot Nothing AndAlso Column.Panel.DashboardAllowDataInput
		End Get
	End Property

#End Region

	Public Sub New(ByVal col As SydadexQueryColumn)

		' La llamada a InitializeComponent() es necesaria para el diseñador.
		InitializeComponent()
		Column = col

		RibbonButton.SetBinding(DevExpress.Xpf.Bars.BarItem.IsVisibleProperty,
														New Binding(NameOf(PanelAllowDataInput)) With {.Source = Me})
		dataInputMode.ItemsSource = [Enum].GetValues(GetType(ColumnDataInputType)) _
		 .Cast(Of Object) _
		 .Select(Function(e) CType(e, ColumnDataInputType)) _
		 .Select(Function(e) New EnumItem(Of ColumnDataInputType)(e, e.DescriptionAttribute))
		DataInputType = col.DataInputType
		ValuesSql = col.ValuesSql

	End Sub

	Public Property VerValoresPersonalizadosDataInputCommand As New Comando(
AddressOf VerValoresPersonalizadosDataInput)
	Private Sub VerValoresPersonalizadosDataInput()

		' The preview opens only after the text parses. A failure has already been reported.
		If ComprobarSqlValoresDataInput() Then _
		 Wpf.Paneles.PanelValores.Mostrar(Column.Query.Catalog.ActiveDataSource, ValuesSql.SQL)

	End Sub
	Private Function ComprobarSqlValoresDataInput() As Boolean
		Try

			' A successful parse replaces ValuesSql, and its setter writes the parsed
			' SydadexSql back into the editor text. On failure ValuesSql keeps its previous
			' query.
			ValuesSql = Column.Catalog.ParseSingleSelect(SydadexSqlDataInput, Nothing)
			Return True

		Catch ex As Exception

			UserInteraction.Box(String.Format(Common.Language.Literals.TheQueryOfDatainputValuesIsNotCorrectParameter,
																				ex.Message))
			Return False

		End Try
	End Function

	Public Overrides Sub SaveChanges()
		Column.DataInputType = DataInputType
		' Saves the last parsed query, not the raw text, or no query when the text is empty.
		' CanSaveChanges re-parses first when there is text and a panel.
		Column.ValuesSql = If(SydadexSqlDataInput.IsNullOrEmpty, Nothing, ValuesSql)
	End Sub

	Public Overrides Function CanSaveChanges() As Boolean
		' Saving is refused only when the text is non-empty, the column has a panel and the
		' parse fails. The failed parse has already shown its message box.
		Return If(Not SydadexSqlDataInput.IsNullOrEmpty AndAlso Column.Panel IsNot Nothing AndAlso Not ComprobarSqlValoresDataInput(), False, True)
	End Function
End Class
