' Edits a query through a working copy and keeps its SQL text, result grid and modified flag in
' step. The constructor saves the original query as a serialized string. AsignarNuevaConsulta then
' installs a clone and subscribes ActualizarSQL to its update event. ActualizarSQL regenerates the
' product SQL, may append a service URL, parses it into SQL and reloads the grid when the table
' view is shown. The top, order-by and catalog commands open dialogs and refresh the SQL only when
' the dialog is accepted. DataContext is a Clon wrapper, and it must be notified after the query
' or catalog changes.
Imports System.Collections.ObjectModel
Imports System.Data
Imports System.Threading.Tasks
Imports System.Windows
Imports ValmeZo
Imports ValmeZo.WpfClient
Imports Sydadex.Sql
Imports DorsaVel.Paneles

Namespace Reports
Partial Public Class PanelQueryProperties
    Inherits PanelBase
    Implements IExpressionReceiver, IDataGridViewContenedor
    ''' <summary>
    ''' The grid's data source. CargarDatos clears and merges into this same instance rather than
    ''' replacing it.
    ''' </summary>
    Public Property DataTable As New DataTable
    Public Property SydadexProducto As SydadexProducts

    Private _Query As ValmeZo.Query
    ReadOnly Property Query() As ValmeZo.Query
        Get
            Return _Query
        End Get
    End Property

    Public ReadOnly Property ColumnsViewModels As ObservableCollection(Of QueryColumnViewModel)
        Get
            ' Builds view models from the current query's columns, so Query must already be
            ' assigned; the constructor guarantees this through AsignarNuevaConsulta.
            Return MetodosColumnas.ViewModels(Query.Columns)
        End Get
    End Property

    Public ReadOnly Property ConsultaOrdenada As Boolean
        Get
            Return Query.EstaOrdenada
        End Get
    End Property

    Public ReadOnly Property ConsultaIsTop As Boolean
        Get
            Return Query.IsTop
        End Get
    End Property

    Public Property QueryIsSelectAll As Boolean
        Get
            Return Query.IsSelectAll
        End Get
        Set(value As Boolean)
            Query.IsSelectAll = value
        End Set
    End Property

    Public CatalogLocation As IReadableFileLocation
    Private _Catalogo As ICommonCatalog
    Private CatalogGuid As String
    Public Property Catalogo As ICommonCatalog
        Get
            Return _Catalogo
        End Get
        Set
            _Catalogo = Value
        End Set
    End Property

    Private _EditorView As VistaEditor
    <EvitarModificado()>
    Public Property EditorView As VistaEditor
        Get
            Return _EditorView
        End Get
        Set
            _EditorView = Value
            ' Switching to the Table view starts a load. CargarDatos skips the work when the
            ' current text has already been executed.
            If Value = VistaEditor.Table AndAlso _EditorView = VistaEditor.Table Then
                CargarDatos()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Serialized snapshot of the query passed to the constructor. ActualizarSQL compares against
    ''' it to set Modificado, because edits go to the clone.
    ''' </summary>
    Private ReadOnly ConsultaInicial As String
    ''' <summary>
    ''' Text whose results currently fill DataTable. CargarDatos compares against it to avoid
    ''' running the same select twice.
    ''' </summary>
    Private UltimaQueryEjecutada As String = String.Empty

    Public Sub New(consulta As ValmeZo.Query, cat As ICommonCatalog, catalogLocation As IReadableFileLocation, catalogGuid As String)
        MyBase.New(ValmeZo.Language.Literals.QueryEditor)
        InitializeComponent()
        SydadexProducto = EntryAssembly.Product
        DataTable.AssignDataSet
        Me.Catalogo = cat
        Me.CatalogLocation = catalogLocation
        Me.CatalogGuid = catalogGuid
        ' DralaZa closes without prompting and hides the accept and cancel buttons.
        If SydadexProducto = SydadexProducts.DralaZa Then
            CerrarSinPreguntar = True
            MostrarBtnAceptar = False
            MostrarBtnCancelar = False
        End If
        Me.StartSize = New Size(800, 600)
        Me.AcceptIconVisible = False
        Modificado = False
        ' Must come before AsignarNuevaConsulta, which casts DataContext to Clon and notifies it.
        Me.DataContext = New Clon(Me)
        ' Taken before AsignarNuevaConsulta because the ActualizarSQL call inside it already
        ' compares against this snapshot.
        ConsultaInicial = consulta.SydadexSerialize
        AsignarNuevaConsulta(consulta.Clone)
    End Sub

    Public Sub New(consulta As ValmeZo.Query, cat As ICommonCatalog)
        ' No catalog location is given, so the catalog's own Guid is used.
        Me.New(consulta, cat, Nothing, cat.Guid)
    End Sub

    Public Sub New(consulta As ValmeZo.Query)
        Me.New(consulta, consulta.Catalog)
    End Sub

    ''' <summary>
    ''' Detaches the previous query's event handler and column bindings first, so the replaced query
    ''' no longer triggers ActualizarSQL. The new query is refreshed once before subscribing.
    ''' </summary>
    Private Sub AsignarNuevaConsulta(c As ValmeZo.Query)
        c.Catalog = Catalogo
        If Query IsNot Nothing Then
            RemoveHandler Query.SolicitudActualizarEvent, AddressOf ActualizarSQL
            MetodosColumnas.DesVincular(Query.Columns)
        End If
        _Query = c
        ActualizarSQL(Nothing, Nothing)
        AddHandler c.SolicitudActualizarEvent, AddressOf ActualizarSQL
        ' Tells the bindings to re-read the properties derived from Query, such as
        ' ColumnsViewModels and ConsultaOrdenada.
        CType(DataContext, Clon).NotifySomePropertiesMightHaveChanged
    End Sub

    ''' <summary>
    ''' Order matters: SQL is parsed from sydadexSQL.Text after the server URL is appended. Any
    ''' failure puts the message in the SQL box and leaves Modificado unchanged.
    ''' </summary>
    Private Sub ActualizarSQL(sender As Object, e As EventArgs)
        Try
            sydadexSQL.Text = Query.SydadexSqlSinGuids(Nothing, Nothing)
            AdjuntarInformacionSydadexServer()
            SQL.Text = Catalogo.ParseSelect(sydadexSQL.Text)
            If EditorView = VistaEditor.Table Then
                CargarDatos()
            End If
            ' Modificado follows the serialized state rather than the edit history. Editing the
            ' query back to its original form clears it again.
            Modificado = ConsultaInicial <> Query.SydadexSerialize
        Catch ex As Exception
            SQL.Text = ex.Message
        End Try
    End Sub

    Private Sub AdjuntarInformacionSydadexServer()
        ' The URL is appended only when the location is a server location and the catalog uses
        ' server endpoints.
        If Not CatalogLocation.IsNullOrEmpty AndAlso TypeOf (CatalogLocation) Is SydadexServerLocation AndAlso Catalogo.UsesServerEndPoints Then
            ' Adds five carriage returns and then a formatted service URL line. The URL is
            ' computed from the SQL text before anything is appended.
            sydadexSQL.Text &= New String(ControlChars.Cr, 5) & String.Format(ValmeZo.Language.Literals.HyphenHyphenServiceUrlColonParameter, Catalogo.GetDataUrl(sydadexSQL.Text, SchemaMode.Both).ToString())
        End If
    End Sub

    ''' <summary>
    ''' Parses the regenerated text without the URL line and shows the error to the user on failure.
    ''' Both saving and changing the catalog rely on it.
    ''' </summary>
    Private Function VerificarSydadexSql() As Boolean
        Try
            Catalogo.Parse(Query.SydadexSqlSinGuids(Nothing, Nothing), Nothing)
            Return True
        Catch ex As Exception
            UserInteraction.Box(ValmeZo.Language.Literals.ThereIsAnErrorWithTheQuery, ex)
            Return False
        End Try
    End Function

#Region "Barra Superior"
    Public Property CerrarCommand As New Comando(AddressOf Close)
    ''' <summary>
    ''' This command can execute only when the running product is SydadexAdministrator.
    ''' </summary>
    Public Property CambiarCatalogoCommand As Comando = New Comando(AddressOf CambiarCatalogo, AddressOf ElProductoPermiteCambiarCatalogo)


    Private Function ElProductoPermiteCambiarCatalogo() As Boolean
        Return SydadexProducto = SydadexProducts.SydadexAdministrator
    End Function


    Private Sub CambiarCatalogo()
        Dim p As New PanelSeleccionCatalogo(CatalogLocation, CatalogGuid)
        If VentanaBase.MostrarVentana(p) Then
            Me.Catalogo = p.Catalog
            Me.CatalogLocation = p.SelectedCatalogLocation
            ' The query must point at the new catalog before ActualizarSQL parses against it.
            Query.Catalog = Me.Catalogo
            CType(DataContext, Clon).NotifySomePropertiesMightHaveChanged
            ActualizarSQL(Nothing, Nothing)
            ' If the query no longer parses under the new catalog, a clone is installed so that
            ' events and column bindings are rebuilt against it.
            If Not VerificarSydadexSql() Then
                AsignarNuevaConsulta(Query.Clone)
            End If
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Folders are ignored. Filter items become predicates and every other item becomes a column.
    ''' </summary>
    Public Sub RecibirObjeto(o As ICommonBusinessItem) Implements IBusinessItemReceiver.RecibirObjeto
        If Not o.EsCarpeta() Then
            If o.EsFiltro Then
                Query.Predicates.Predicados.AddPredicate(o)
            Else
                Query.Columns.AddColumna(o)
            End If
        End If
    End Sub

    Public Sub RecibirExpresion(exp As IExpression) Implements IExpressionReceiver.RecibirExpresion
        Query.Columns.AddColumna(exp)
    End Sub

    Private Sub ExploradorCatalogo_ObjetoFiltradoDoubleClick(sender As Object, objetoFiltrado As ObjetoFiltrado)
        Query.Predicates.Predicados.AddPredicate(objetoFiltrado)
    End Sub

#Region "OrderBy, Distinct"
    Public Property TopCommand As New Comando(AddressOf ConfigurarTop)

    Private Sub ConfigurarTop()
        Dim p As New PanelSelectTop(Query)
        ' The SQL is regenerated only when the Top dialog is accepted.
        If VentanaBase.MostrarVentana(p) Then
            ActualizarSQL(Nothing, Nothing)
        End If
    End Sub

    Public Property OrderCommand As New Comando(AddressOf ConfigurarOrderBy)

    Private Sub ConfigurarOrderBy()
        Dim p As New PanelOrderBy(Query)
        ' The SQL is regenerated only when the order-by dialog is accepted.
        If VentanaBase.MostrarVentana(p) Then
            ActualizarSQL(Nothing, Nothing)
        End If
    End Sub
#End Region

#Region "ContextMenus"
#Region "Columns"

    Public ReadOnly Property ClearColumnsCommand As New Comando(AddressOf ClearColumns)

    Private Sub ClearColumns()
        Query.ClearColumns()
    End Sub

    Public ReadOnly Property NewCalculatedColumnCommand As New Comando(AddressOf NewCalculatedColumn)

    Private Sub NewCalculatedColumn()
        MetodosColumnas.NuevaColumnaCalculada(Query.Columns)
    End Sub

#End Region

#Region "Predicates"
    Public ReadOnly Property NewMultiPredicateCommand As New Comando(AddressOf NewMultiPredicate)

    Private Sub NewMultiPredicate()
        Query.Predicates.NuevoFiltroCombinado()
    End Sub
    Public ReadOnly Property ClearPredicatesCommand As New Comando(AddressOf ClearPredicates)

    Private Sub ClearPredicates()
        Query.ClearPredicates()
    End Sub
#End Region
#End Region

    ''' <summary>
    ''' Adorners are drawn over the panel itself.
    ''' </summary>
    Public ReadOnly Property AdornerArea As Media.Visual Implements IDataGridViewContenedor.AdornerArea
        Get
            Return Me
        End Get
    End Property

    ''' <summary>
    ''' Drag-over events that the grid leaves unhandled are ignored here.
    ''' </summary>
    Public Sub Grid_PreviewDragOverUnHandled(sender As Object, e As DragEventArgs) Implements IDataGridViewContenedor.Grid_PreviewDragOverUnHandled
    End Sub

    ''' <summary>
    ''' Saving succeeds only if the query parses against the current catalog.
    ''' </summary>
    Public Overrides Function GuardarCambios() As Boolean
        Return VerificarSydadexSql()
    End Function

    ''' <summary>
    ''' Async Sub: every exception is caught inside, so nothing escapes to the caller.
    ''' </summary>
    Private Async Sub CargarDatos()
        If UltimaQueryEjecutada.Equals(sydadexSQL.Text) Then Exit Sub
        Dim t As DataTable
        cargando.DeferedVisibility = True
        t = Nothing
        ' The text is captured before the await so the result can be matched to the text that
        ' produced it.
        Dim texto As String = sydadexSQL.Text
        Try
            ' With no columns no select runs, t stays Nothing and the table is only cleared.
            If Query.Columns.Count > 0 Then
                ' Runs the select on a thread-pool thread so the UI stays responsive.
                Await Task.Run(Sub() t = Catalogo.ExecuteSelect(texto))
            End If
            ' Only the load for the text still shown replaces the table contents.
            If texto.Equals(sydadexSQL.Text) Then
                DataTable.Clear()
                If t IsNot Nothing Then DataTable.Merge(t)
                UltimaQueryEjecutada = texto
            End If
        Catch ex As Exception
            ' On failure UltimaQueryEjecutada stays unchanged, so the same text is tried again on
            ' the next load.
            UserInteraction.Box(ex)
        End Try
        ' The catch does not rethrow, so the loading indicator is hidden after both success and
        ' failure.
        cargando.DeferedVisibility = False
    End Sub

End Class
End Namespace
