' Edits a dashboard's catalog, parameters, font properties and the ModelProperty-marked settings,
' which are bound through a ViewModelClon built over the dashboard. The constructor builds working
' copies of the parameters and font properties, and the catalog wizard replaces the catalog only
' when the user accepts it. GuardarCambios refuses to save without a catalog definition, copies
' the working data back into the dashboard, and then hands over to the base save.
Imports System.ComponentModel
Imports System.Windows.Controls
Imports BellaLin.Models
Imports ValmeZo
Imports Sydadex.Sql
Imports DorsaVel
Imports DorsaVel.Paneles

Public Class PanelDashboardProperties
    Inherits PanelBase

    Public Property SelectedView As PanelDashboardPropertiesViews
    Public ReadOnly Property Dashboard As Dashboard
    Public ReadOnly Property IsServerCatalog As Boolean
        Get
            ' The null-conditional makes this false when no catalog is chosen yet, as well as when
            ' the catalog has no server endpoints.
            Return Catalogo?.ServerEndpoints IsNot Nothing
        End Get
    End Property

    Public ReadOnly Property CatalogDisplayString As String
        Get
            ' A missing catalog or definition formats as empty text, so with neither set the
            ' result is just " ()".
            Return String.Format("{0} ({1})", Catalogo?.Name, CatalogDefinition?.Localizator)
        End Get
    End Property

    Private _WindowContent As WindowContent
    Public ReadOnly Property WindowContent As WindowContent
        Get
            Return _WindowContent
        End Get
    End Property

    Sub New(i As Dashboard, wc As WindowContent)
        MyBase.New(Common.Language.Literals.DocumentProperties)
        _WindowContent = wc
        _Dashboard = i
        InitializeComponent()
        'Parámetros
        Parameters = New ObjectModel.ObservableCollection(Of Parameter)(_Dashboard.Parameters)

        ' The editor always gets an object to bind to: a fresh one when the dashboard has none,
        ' otherwise a clone so edits stay off the dashboard until saved.
        If i.FontProperties Is Nothing Then
            FontProperties = New Common.FontProperties
        Else
            'Clonamos los Fontproperties
            FontProperties = CType(i.FontProperties.SydadexClone, FontProperties)
        End If

        IsHeightSizable = False
        AcceptIconVisible = False
        CerrarSinPreguntar = True

        ViewModelClon = New ViewModelClon(Of Object)(i, Me)
        DataContext = ViewModelClon

        Modificado = True
    End Sub

#Region "Dashboard"

    <ModelProperty>
    Property CatalogDefinition As CatalogDefinition

    <ModelProperty>
    Property Catalogo As ICommonCatalog

    <ModelProperty>
    Property DefaultChartPalete As ChartPalette

    <ModelProperty>
    Public Property AdmiteDataInput As Boolean

    <ModelProperty>
    Public Property IsReadOnly As Boolean

    <ModelProperty>
    Public Property CatalogGuid As String

    <ModelProperty>
    Public Property ConnectionMode As Common.ConnectionMode

    <ModelProperty>
    Public Property CustomConnection As IDataSource

    Public Property Reports As IEnumerable(Of Report)

#End Region

#Region "Parameters"
    Public Property Parameters As ObjectModel.ObservableCollection(Of Parameter)
#End Region

#Region "FontProperties"
    Public Property FontProperties As FontProperties
#End Region

#Region "Asistente catalogo"

    Public Property AsistenteCatalogoCommand As Comando = New Comando(AddressOf AsistenteCatalogo)

    Private Sub AsistenteCatalogo()
        ' The selector opens on the current definition and GUID, and both catalog properties
        ' change only if the window returns true, so cancelling keeps the previous choice.
        Dim p As New DorsaVel.Reports.PanelSeleccionCatalogo(CatalogDefinition, CatalogGuid)
        If VentanaBase.MostrarVentana(p) Then
            CatalogDefinition = p.CatalogDefinitionSeleccionado
            Catalogo = p.Catalog
        End If
    End Sub

#End Region

    Public Overrides Function GuardarCambios() As Boolean
        ' Without a definition the save is refused and the panel stays open; nothing is written to
        ' the dashboard.
        If CatalogDefinition Is Nothing Then
            UserInteraction.Box(Common.Language.Literals.TheCatalogPathCannotBeLeftBlank)
            Return False
        End If

        'Parámetros
        Dashboard.Parameters = Parameters

        'FontProperties
        If FontProperties.IsEmpty Then
            ' Empty font settings are stored as Nothing, so the dashboard goes back to having no
            ' font properties instead of keeping a blank object.
            Dashboard.FontProperties = Nothing
        Else
            Dashboard.FontProperties = FontProperties
        End If

        ' The base save runs last, after parameters and fonts are already on the dashboard.
        Return MyBase.GuardarCambios()
    End Function

End Class
