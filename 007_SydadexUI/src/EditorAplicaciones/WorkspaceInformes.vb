Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI.Core
Imports ComponentFactory.Krypton.Navigator
Imports Sydadex.UI.Controles

Namespace EditorAplicaciones
''' <summary>
''' Panel lateral del editor de aplicaciones: los informes de la aplicación (elegir uno lo activa), los
''' objetos del catálogo del informe activo (para arrastrarlos a los paneles) y el formato del panel.
''' </summary>
Friend Class WorkspaceInformes
    Inherits KryptonNavigator

    ''' <summary>
    ''' Raised when a report that is not a folder is selected in the tree, or when a report is
    ''' created in the current application.
    ''' </summary>
    Public Event InformeActivoCambiado As EventHandler(Of SydadexInformeEventArgs)

    ''' <summary>
    ''' Declared WithEvents so that tvInformes_AfterSelect follows whichever tree is currently
    ''' assigned; the Aplicacion setter moves the handler by replacing it.
    ''' </summary>
    Friend WithEvents tvInformes As BingoTreeView
    Private tvCatalogo As BingoTreeView
    Private ReadOnly PageInformes As New KryptonPage("Informes")
    Private ReadOnly PageCatalogo As New KryptonPage("Catálogo")
    Public ReadOnly Property PageFormatos As New KryptonPage("Formato")
    Private _Aplicacion As Aplicacion
    ''' <summary>
    ''' Declared WithEvents so that the hidden-objects handler always listens to the current
    ''' catalog.
    ''' </summary>
    Private WithEvents _Catalogo As Catalogo

    Public Sub New()
        Dock = DockStyle.Fill
        Pages.AddRange({PageInformes, PageCatalogo, PageFormatos})
    End Sub

    Public Property Aplicacion As Aplicacion
        Get
            Return _Aplicacion
        End Get
        Set(ByVal value As Aplicacion)
            ' The handler is taken off the previous application's UI before switching. Without
            ' this, reports created in an application no longer shown would still change the
            ' active report here.
            If _Aplicacion IsNot Nothing AndAlso TypeOf _Aplicacion.UI Is Sydadex.UI.Aplicaciones.UIAplicacion Then RemoveHandler CType(_Aplicacion.UI, Sydadex.UI.Aplicaciones.UIAplicacion).NuevoInformeCreadoEvent, AddressOf NuevoInformeCreado
            _Aplicacion = value
            If value IsNot Nothing AndAlso TypeOf value.UI Is Sydadex.UI.Aplicaciones.UIAplicacion Then AddHandler CType(value.UI, Sydadex.UI.Aplicaciones.UIAplicacion).NuevoInformeCreadoEvent, AddressOf NuevoInformeCreado
            ' The old tree is removed before the new one is built; with no application, the page
            ' is left empty.
            PageInformes.Controls.Clear()
            tvInformes = Nothing
            If value IsNot Nothing Then
                ' The roots are the children of the report collection, filtered to reports.
                ' HideSelection False keeps the active report highlighted after focus leaves the
                ' tree.
                tvInformes = New BingoTreeView(value.Informes, TiposBase.Informe) With {.Dock = DockStyle.Fill, .HideSelection = False}
                PageInformes.Controls.Add(tvInformes)
            End If
        End Set
    End Property

    Public Property Catalogo As Catalogo
        Get
            Return _Catalogo
        End Get
        Set(ByVal value As Catalogo)
            ' Assigning the same catalog again does nothing, so the tree keeps its expanded
            ' branches.
            If value Is _Catalogo Then Return
            _Catalogo = value
            PageCatalogo.Controls.Clear()
            If value IsNot Nothing Then
                tvCatalogo = New BingoTreeView(value.Objetos, TiposBase.Objeto) With {.Dock = DockStyle.Fill}
                PageCatalogo.Controls.Add(tvCatalogo)
            End If
        End Set
    End Property

    ''' <summary>Un objeto del catálogo se ha ocultado o vuelto a mostrar: el árbol se vuelve a leer.</summary>
    Private Sub _Catalogo_OcultosCambiadosEvent(ByVal sender As Object, ByVal e As EventArgs) Handles _Catalogo.OcultosCambiadosEvent
        ' Assigning ElementoPadre always reloads the tree, even with the same parent, so the
        ' hidden filter is applied again from scratch.
        If tvCatalogo IsNot Nothing Then tvCatalogo.ElementoPadre = _Catalogo.Objetos
    End Sub

    ''' <summary>Un informe recién creado en la aplicación pasa a ser el activo.</summary>
    Private Sub NuevoInformeCreado(ByVal sender As Object, ByVal e As SydadexBaseEventArgs)
        ' Events whose element is not an Informe are ignored.
        Dim inf = TryCast(e.Elemento, Informe)
        If inf Is Nothing Then Return
        ' Setting ElementoSeleccionado loads the tree's branches down to the new report before it
        ' is announced. Unlike AfterSelect, this path does not check EsCarpeta.
        If tvInformes IsNot Nothing Then tvInformes.ElementoSeleccionado = inf
        RaiseEvent InformeActivoCambiado(Me, New SydadexInformeEventArgs(inf))
    End Sub

    Public Sub MostrarFormato()
        SelectedPage = PageFormatos
    End Sub

    Private Sub tvInformes_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles tvInformes.AfterSelect
        ' Selecting a folder leaves the active report unchanged.
        Dim inf = TryCast(tvInformes.ElementoSeleccionado, Informe)
        If inf IsNot Nothing AndAlso Not inf.EsCarpeta Then RaiseEvent InformeActivoCambiado(Me, New SydadexInformeEventArgs(inf))
    End Sub
End Class
End Namespace
