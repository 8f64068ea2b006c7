' Displays a catalog for editing in two tree views, one per page of celdaUnica. The catalog tree
' shows only Objeto elements under the catalog's objects, and the tables tree is rooted at its
' databases. Assigning Catalogo rebuilds both trees, opens the tables page and selects the first
' real table. An alphabetical-sort request from the catalog's table UI re-sorts the tables tree.
Imports Sydadex.BI.Core
Imports Sydadex.BI.Recursos
Imports Sydadex.UI.Controles

Namespace EditorCatalogos
Friend Class WorkspaceDisenyador
    Inherits UserControl

    Private tvCatalogo As BingoTreeView
    Private tvTablas As BingoTreeView
    Private WithEvents uiTablas As Catalogos.UITablas
    'Consideramos que tan solo se mostrará un diseñador de catálogo a la vez
    Private _Catalogo As BI.Catalogos.Catalogo

    ''' <summary>
    ''' Loads the control
    ''' </summary>
    Public Sub New()


        InitializeComponent()
        Me.Dock = DockStyle.Fill
        'Configuración previa
        Me.celdaUnica.SelectedPage = Me.PageCatalogos

    End Sub

    Public Property Catalogo() As BI.Catalogos.Catalogo
        Get
            Return _Catalogo
        End Get
        Set(ByVal value As BI.Catalogos.Catalogo)
            ' Stored before the trees are built, because FormatoTreeView reads the image list
            ' through Me.Catalogo.Repo.
            _Catalogo = value
            PageCatalogos.Controls.Clear()
            PageTablas.Controls.Clear()
            ' With Nothing, both pages stay empty.
            If value Is Nothing Then Return
            tvCatalogo = NuevoTV(value.Objetos, BI.Core.TiposBase.Objeto)
            tvTablas = NuevoTV()
            ' This tree has no type filter; its root is the catalog's databases.
            tvTablas.ElementoPadre = value.Databases
            ' Assigning the WithEvents field moves the OrdenacionAlfabetica handler to this
            ' catalog's table UI.
            uiTablas = CType(value.Tablas.UI, Catalogos.UITablas)
            PageCatalogos.Controls.Add(tvCatalogo)
            PageTablas.Controls.Add(tvTablas)
            SeleccionarPrimeraTablaReal()
        End Set
    End Property

    ''' <summary>
    ''' The tables page is shown even when no database or real table exists; selection then simply
    ''' does not happen.
    ''' </summary>
    Private Sub SeleccionarPrimeraTablaReal()
        Me.celdaUnica.SelectedPage = Me.PageTablas

        Dim lDB = Me.Catalogo.Databases.FirstOrDefault
        If lDB Is Nothing Then Exit Sub

        Dim lTabla = lDB.TablasReales.FirstOrDefault
        If lTabla Is Nothing Then Exit Sub

        Me.tvTablas.ElementoSeleccionado = lTabla
    End Sub

    Private Function NuevoTV(miPadre As ClaseBase, tipoPermitido As BI.Core.TiposBase) As BingoTreeView
        Dim lArbol = New BingoTreeView(tipoPermitido)
        lArbol.MostrarOcultos = True
        lArbol.ElementoPadre = miPadre
        FormatoTreeView(lArbol)
        Return lArbol
    End Function

    Private Function NuevoTV() As BingoTreeView
        Dim lArbol = New BingoTreeView()
        FormatoTreeView(lArbol)
        Return lArbol
    End Function

    Private Sub FormatoTreeView(ByVal NuevoTV As BingoTreeView)
        NuevoTV.ImageList = CType(Me.Catalogo.Repo.UI, Sydadex.UI.Repositorio.UIRepo).ImageList16
        NuevoTV.HideSelection = False
        NuevoTV.AllowDrop = True
        NuevoTV.Dock = DockStyle.Fill
        NuevoTV.StateCommon.Back.Color1 = Sydadex.UI.Comun.UIBase.ColorFondo
    End Sub

    Private Sub uiTablas_OrdenacionAlfabetica(sender As Object, e As BI.Core.SydadexEmptyEventArgs) Handles uiTablas.OrdenacionAlfabetica
        tvTablas.Sort()
    End Sub
End Class
End Namespace
