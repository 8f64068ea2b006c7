' Hosts the editor for one catalog: a Krypton navigator holding an administration page, an
' optional SQL editor page and one page per catalog sheet, plus a side designer workspace.
' Assigning Catalogo rebuilds every page and the sheet-to-page dictionary. The sheet context menu
' then adds, renames and deletes sheets, and each change ends in a tab rebuild through
' ActualizarTabs. The Vision members report title, icons, server and palette from the current
' catalog and selected page. TituloCambiado and ServidorCambiado are raised whenever those values
' may have changed.
Imports ComponentFactory.Krypton.Navigator
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun
Imports Sydadex.UI.Catalogos
Imports ComponentFactory
Imports Sydadex.BI.Repositorio
Imports Sydadex.BI.Recursos

Namespace EditorCatalogos

    <AttMetaClase(TiposBase.Catalogos)> _
    Public Class ucCatalogo : Inherits UserControl : Implements Vision

        ''' <summary>
        ''' Built in the constructor from this control; Items hands its list to the host only while
        ''' a catalog is loaded.
        ''' </summary>
        Friend Acciones As AutoAcciones

        ''' <summary>
        ''' Side panel returned by PanelLateral; it is disabled while no catalog is set and receives
        ''' the catalog at the end of the setter.
        ''' </summary>
        Private WorkspaceDisenyador As New WorkspaceDisenyador

        ''' <summary>
        ''' These two sheet controls are recreated, with their pages, each time a different catalog
        ''' is assigned.
        ''' </summary>
        Private HojaJerarquia As ucHojaJerarquia
        Private HojaConsultaBIQL As ucHojaEditorSql
        ''' <summary>
        ''' Replaced by fresh pages in the Catalogo setter; ActualizarTabs always puts the
        ''' administration page first.
        ''' </summary>
        Private PaginaAdministrador As New KryptonPage
        Private PaginaBSQL As New KryptonPage

        Public Sub New()

            InitializeComponent()

            Me.AllowDrop = True

            ' mnuHojas is shared by every tab; its Opening handler cancels it unless a catalog
            ' sheet tab is selected.
            Me.KryptonNavigator1.ContextMenuStrip = mnuHojas

            Me.Dock = DockStyle.Fill

            Acciones = New AutoAcciones(Me)
            ' Items are looked up by method delegate, so renaming these action methods must keep
            ' these lines in step.
            Acciones.Item(AddressOf Me.PropiedadesCatalogo).Icono32 = recCatalogos.cube_blue
            Acciones.Item(AddressOf Me.ProbarConsulta).Icono32 = recCatalogos.table_sql_run
            Acciones.Item(AddressOf Me.AdministrarAccionesDeNegocio).Icono32 = recCatalogos.gear

            ' Going through the property clears the navigator and disables the workspace, so the
            ' control starts in the no-catalog state.
            Catalogo = Nothing

        End Sub

        ''' <summary>
        ''' WithEvents makes the Handles clauses below follow whichever catalog is current;
        ''' reassigning the field moves the subscriptions.
        ''' </summary>
        Private WithEvents _Catalogo As Catalogo

        Public Property Catalogo As Catalogo
            Get
                Return Me._Catalogo
            End Get
            Set(value As Catalogo)

                ' Nothing clears everything, the same instance is ignored so pages are not
                ' rebuilt, and only a different catalog triggers the rebuild.
                If value Is Nothing Then
                    _Catalogo = value
                    KryptonNavigator1.Pages.Clear()
                    WorkspaceDisenyador.Enabled = False
                ElseIf value IsNot Me.Catalogo Then

                    WorkspaceDisenyador.Enabled = True

                    _Catalogo = value

                    ' At least one sheet is required because the first sheet's page is selected
                    ' below; an empty catalog gets a sheet named "Hoja 1".
                    If Me.Catalogo.Hojas.Count = 0 Then
                        Me.Catalogo.Hojas.NuevaHoja.Nombre = "Hoja 1"
                    End If

                    HojaJerarquia = New ucHojaJerarquia(Me.Catalogo)
                    HojaConsultaBIQL = New ucHojaEditorSql(Me.Catalogo)


                    PaginaAdministrador = New KryptonPage()
                    PaginaAdministrador.ImageSmall = Me.ImageList1.Images(1)
                    PaginaAdministrador.Text = "Administrador"
                    PaginaAdministrador.Controls.Add(HojaJerarquia)


                    PaginaBSQL = New KryptonPage()
                    PaginaBSQL.ImageSmall = Me.ImageList1.Images(2)
                    PaginaBSQL.Text = "Sydadex SQL"
                    PaginaBSQL.Controls.Add(HojaConsultaBIQL)

                    ' Detaches the previous catalog's sheets before clearing the dictionary;
                    ' otherwise a rename there would look up a missing key and throw
                    ' KeyNotFoundException.
                    For Each h As Hoja In DicKryptonPages.Keys
                        RemoveHandler h.NombreCambiado, AddressOf NombreCambiado
                    Next
                    DicKryptonPages.Clear()
                    ' The dictionary must be filled before ActualizarTabs, which reads a page for
                    ' every sheet.
                    Me.Catalogo.Hojas.ToList.ForEach(Sub(h) CreaPagina(h))
                    ActualizarTabs()

                    ' The first sheet's page is opened, not the administration page.
                    KryptonNavigator1.SelectedPage = DicKryptonPages(Me.Catalogo.Hojas.First)

                    WorkspaceDisenyador.Catalogo = value
                    ActualizarTitulo()
                    ActualizarStatusServidor()

                End If
            End Set
        End Property

        ''' <summary>
        ''' Tab order is administration, then SQL if MostrarEditorBSQL, then sheets in Hojas order;
        ''' for example, with SQL shown and two sheets: Administrador, Sydadex SQL, sheet 1, sheet
        ''' 2. Every sheet must already have a page in DicKryptonPages.
        ''' </summary>
        Private Sub ActualizarTabs()

            KryptonNavigator1.Pages.Clear()
            KryptonNavigator1.Pages.Add(PaginaAdministrador)

            If Me.Catalogo.MostrarEditorBSQL Then
                KryptonNavigator1.Pages.Add(PaginaBSQL)
            End If


            Me.Catalogo.Hojas.ToList.ForEach(Sub(h) KryptonNavigator1.Pages.Add(DicKryptonPages(h)))

        End Sub

        ''' <summary>
        ''' Keeps a tab's text equal to its sheet name; the sender must be a Hoja registered by
        ''' CreaPagina.
        ''' </summary>
        Private Sub NombreCambiado(sender As Object, e As SydadexEmptyEventArgs)
            Me.DicKryptonPages(DirectCast(sender, Hoja)).Text = DirectCast(sender, Hoja).Nombre
        End Sub

        ''' <summary>
        ''' Maps each sheet to its tab page; its keys are also the sheets whose NombreCambiado is
        ''' subscribed.
        ''' </summary>
        Private DicKryptonPages As New Generic.Dictionary(Of Hoja, KryptonPage)
        ''' <summary>
        ''' Builds the page and registers it but does not show it; ActualizarTabs adds it to the
        ''' navigator. Registering the same sheet twice makes Dictionary.Add throw.
        ''' </summary>
        Private Sub CreaPagina(value As Hoja)
            Dim ControlPageC As New KryptonPage()
            ControlPageC.Controls.Add(New ucHojaCatalogo(Me, value))

            ControlPageC.ImageSmall = Me.ImageList1.Images(0)

            'NOTA: Si no se le pone un menú al control creado, 
            'el navigator no lanzará el evento de ContextMenuNeeded
            'e incluso el ContextMenuStrip del navigator no será
            'mostrado
            ControlPageC.KryptonContextMenu = New ComponentFactory.Krypton.Toolkit.KryptonContextMenu

            ControlPageC.AllowDrop = True
            ControlPageC.Text = value.Nombre
            AddHandler value.NombreCambiado, AddressOf NombreCambiado
            DicKryptonPages.Add(value, ControlPageC)
        End Sub

        ''' <summary>
        ''' Titulo and Icono depend on the selected page, so the host is told to refresh.
        ''' </summary>
        Private Sub KryptonNavigator1_SelectedPageChanged(sender As Object, e As System.EventArgs) Handles KryptonNavigator1.SelectedPageChanged
            ActualizarTitulo()
        End Sub

        ''' <summary>
        ''' Skips the rebuild before any catalog has been loaded and once the catalog reports it has
        ''' been deleted.
        ''' </summary>
        Private Sub Catalogo_MostrarEditorBIQLCambiado() Handles _Catalogo.MostrarEditorBIQLCambiado
            If HojaConsultaBIQL IsNot Nothing And Not Catalogo.HaSidoBorrado() Then
                ActualizarTabs()
            End If
        End Sub

        ''' <summary>
        ''' Returns the single control hosted by the selected page, whether a catalog sheet, the
        ''' hierarchy view or the SQL editor; a page with zero or several controls yields Nothing.
        ''' </summary>
        Private Function ucHojaSeleccionada() As ucIHoja
            Dim PageActual = KryptonNavigator1.SelectedPage
            If PageActual IsNot Nothing AndAlso PageActual.Controls.Count = 1 Then
                Return PageActual.Controls(0)
            Else
                Return Nothing
            End If
        End Function

        ''' <summary>
        ''' Returns Nothing on the administration and SQL pages, which makes the sheet menu actions
        ''' do nothing there.
        ''' </summary>
        Private Function HojaSeleccionada() As Hoja
            Dim ucHoja As ucIHoja = ucHojaSeleccionada()
            If TypeOf ucHoja Is ucHojaCatalogo Then
                Return DirectCast(ucHoja, ucHojaCatalogo).Hoja
            Else
                Return Nothing
            End If
        End Function

        Private Sub mnuRenombrarHoja_Click(sender As Object, e As System.EventArgs) Handles mnuRenombrarHoja.Click
            Dim Hoja As Hoja = HojaSeleccionada()

            If Hoja IsNot Nothing Then
                Dim strNombre As String = Box.InputBox("Nombre de la hoja:", Hoja.Nombre)

                ' A Nothing result from the input box leaves the name unchanged; the tab text
                ' follows through the NombreCambiado handler.
                If strNombre IsNot Nothing Then
                    Hoja.Nombre = strNombre
                End If
            End If
        End Sub

        Private Sub mnuNuevaHoja_Click(sender As Object, e As System.EventArgs) Handles mnuNuevaHoja.Click
            Dim hojaSelecc As Hoja = HojaSeleccionada()

            ' The new sheet goes right after the selected one when there is one; CreaPagina must
            ' run before ActualizarTabs so its page exists.
            Dim Hoja As Hoja = Me.Catalogo.Hojas.NuevaHoja
            Hoja.Nombre = "Nueva hoja"
            If hojaSelecc IsNot Nothing Then
                Hoja.MoverDespuesDe(hojaSelecc)
            End If
            CreaPagina(Hoja)
            ActualizarTabs()
            ActualizarTitulo()
        End Sub

        Private Sub mnuPropiedadesHoja_Click(sender As Object, e As EventArgs) Handles mnuPropiedadesHoja.Click
            If HojaSeleccionada() IsNot Nothing Then
                ' A non-Nothing HojaSeleccionada means the selected page's only control is a
                ' ucHojaCatalogo, so this cast cannot fail.
                DirectCast(KryptonNavigator1.SelectedPage.Controls(0), ucHojaCatalogo).PropiedadesHoja()
            End If
        End Sub

        Private Sub mnuEliminarHoja_Click(sender As Object, e As System.EventArgs) Handles mnuEliminarHoja.Click
            Dim Hoja As Hoja = HojaSeleccionada()

            If Hoja IsNot Nothing Then
                ' The last sheet is never removed; instead its tables are deleted and its name
                ' reset to "Hoja 1".
                If Me.Catalogo.Hojas.Count = 1 Then
                    If Question("No se puede eliminar la única hoja del catálogo. ¿Desea eliminar las tablas de esta hoja?") Then
                        ' Iterates over an array copy so removals during the loop do not disturb
                        ' the enumeration.
                        Dim arrTablas As TablaEnHoja() = Hoja.TablasEnHoja().ToArray

                        For Each Tabla As TablaEnHoja In arrTablas
                            Tabla.EliminaElemento()
                        Next

                        Hoja.Nombre = "Hoja 1"

                    End If
                Else
                    If Question("¿Desea eliminar la hoja '" & Hoja.Nombre & "'?") Then
                        ' Tabs are rebuilt from Hojas after the sheet leaves the catalog.
                        Hoja.EliminaElemento()
                        ActualizarTabs()
                    End If
                End If
            End If

            ActualizarTitulo()
        End Sub

        ''' <summary>
        ''' The sheet menu opens only on catalog sheet tabs.
        ''' </summary>
        Private Sub mnuHojas_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles mnuHojas.Opening
            e.Cancel = ucHojaSeleccionada() Is Nothing OrElse
                ucHojaSeleccionada().TipoHoja <> TipoHojaCatalogo.Hoja

        End Sub

        <Accion("Guardar catálogo", 9)> _
        <GrupoArchivoAttribute()> _
        <SoloServidor()> _
        <SoloDesktop> _
        Public Sub GuardarCatalogo()
            ' Saving goes through the repository's UI object, which must be a Repositorio.UIRepo.
            DirectCast(Me.Catalogo.Repo.UI, Repositorio.UIRepo).GuardarCambios(Catalogo)
        End Sub

        <Accion("Administración de acciones de negocio", 17)> _
        <SoloDisenadores> _
        <GrupoAdministracion()> _
        <SoloDesktop> _
        Public Sub AdministrarAccionesDeNegocio()

            DirectCast(Me.Catalogo.Acciones.UI, UIAcciones).AdministrarAccionesDeNegocio()

        End Sub

        <Accion("Administración de librerías", 18)> _
        <SoloDisenadores> _
        <GrupoAdministracion()> _
        <SoloDesktop> _
        Public Sub AdministrarLibrerías()

            DirectCast(Me.Catalogo.Librerias.UI, UILibrerias).AdministrarLibrerias()

        End Sub

        <Accion("Propiedades del catálogo", 1)> _
        <GrupoCatalogoAttribute()> _
        Public Sub PropiedadesCatalogo()
            ' The dialog may rename the catalog, so the title is refreshed afterwards.
            Me.Catalogo.UI.AbrirPropiedades()
            ActualizarTitulo()
        End Sub

        <Accion("Contar registros", 2)> _
        <GrupoCatalogo()> _
        Public Sub ContarRegistros()
            ' Counts every table in turn and shows one message only after all of them finish.
            Me.Catalogo.Tablas.ToList.ForEach(Sub(T) T.ContarRegistros())

            Box.MensajeInfo("Ha finalizado la cuenta de registros de todas las tablas deL catálogo.")
        End Sub

        <Accion("Sincronizar tablas", 3)> _
        <GrupoCatalogoAttribute()> _
        Public Sub SincronizarTablas()
            DirectCast(Me.Catalogo.Tablas.UI, UITablas).SincronizarTablas()
        End Sub

        <Accion("Comprobar relaciones", 4)> _
        <GrupoCatalogoAttribute()> _
        Public Sub ComprobarRelaciones()
            DirectCast(Me.Catalogo.Relaciones.UI, UIRelaciones).AdministrarRelaciones()
        End Sub

        <Accion("Probar consulta", 5)> _
        <GrupoCatalogoAttribute()> _
        Public Sub ProbarConsulta()
            Me.Catalogo.Consultas.NuevaConsulta.UI.AbrirPropiedades()
        End Sub

        <Accion("Nueva tabla derivada", 6)> _
        <GrupoCatalogoAttribute()> _
        Public Sub NuevaTablaDerivada()

            ' The new derived table is deleted again when its properties dialog returns False.
            Dim strTablaDerivada As Tabla = Me.Catalogo.Tablas.NuevaTablaDerivada()

            If Not strTablaDerivada.UI.AbrirPropiedades() Then
                strTablaDerivada.EliminaElemento()
            End If

        End Sub

        Public Event TituloCambiado As EventHandler(Of SydadexEmptyEventArgs) Implements Vision.TituloCambiado

        Public Event ServidorCambiado As EventHandler(Of SydadexEmptyEventArgs) Implements Vision.ServidorCambiado

        ''' <summary>
        ''' Without a catalog a fixed text is returned; otherwise the selected sheet control's
        ''' Titulo is used, or an empty string if none is hosted.
        ''' </summary>
        Public Function Titulo() As String Implements Vision.Titulo
            If Me.Catalogo Is Nothing Then
                Return "Ningún catálogo abierto"
            ElseIf ucHojaSeleccionada() IsNot Nothing Then
                Return ucHojaSeleccionada().Titulo
            Else
                Return String.Empty
            End If
        End Function

        Public Function TituloLateral() As String Implements Vision.TituloLateral
            If Me.Catalogo Is Nothing Then
                Return String.Empty
            Else
                Return Me.Catalogo.Nombre
            End If
        End Function

        ''' <summary>
        ''' Editor maps to the pencil, Jerarquia to the view icon, and a catalog sheet or no sheet
        ''' control to the branch icon.
        ''' </summary>
        Public Function Icono() As System.Drawing.Image Implements Vision.Icono
            Dim Hoja As ucIHoja = ucHojaSeleccionada()

            If Hoja Is Nothing Then
                Return recCatalogos.branch32
            ElseIf Hoja.TipoHoja() = TipoHojaCatalogo.Editor Then
                Return recCatalogos.pencil32
            ElseIf Hoja.TipoHoja() = TipoHojaCatalogo.Jerarquia Then
                Return recCatalogos.view
            Else
                Return recCatalogos.branch32
            End If
        End Function

        ''' <summary>
        ''' The side icon comes from the repository's effective logo, or Nothing without a catalog.
        ''' </summary>
        Public Function IconoLateral() As System.Drawing.Image Implements Vision.IconoLateral
            If Me.Catalogo IsNot Nothing Then
                Return Me.Catalogo.Repo.Logo32Efectivo
            Else
                Return Nothing
            End If
        End Function

        Public Function Servidor() As Servidor Implements Vision.Servidor
            If Me.Catalogo IsNot Nothing Then
                Return Me.Catalogo.Servidor
            Else
                Return Nothing
            End If
        End Function

        Private Sub _Catalogo_ServidorCambiado(sender As Object, e As EventArgs) Handles _Catalogo.ServidorCambiado
            ActualizarStatusServidor()
        End Sub

        Public Function PaletaColores() As TipoPaletasColores Implements Vision.PaletaColores
            If Me.Catalogo Is Nothing Then
                Return TipoPaletasColores.Ninguno
            Else
                Return Me.Catalogo.Repo.PaletaColores
            End If
        End Function

        ''' <summary>
        ''' While this control sits on a form, deleting the loaded catalog is cancelled and a
        ''' critical message is shown.
        ''' </summary>
        Public Sub AntesDeEliminar(a As ClaseBase, e As SydadexAntesEventArgs) Handles _Catalogo.AntesDeEliminarElemento
            If Me.ParentForm IsNot Nothing Then
                e.Cancelado = True
                MensajeCritico("No es posible eliminar el catálogo activo.")
            End If
        End Sub

        ''' <summary>
        ''' Without a catalog an empty list is returned, so the host shows no actions.
        ''' </summary>
        Friend Function Items() As System.Collections.Generic.IEnumerable(Of Comun.AutoAccion) Implements Comun.Vision.Items
            If Me.Catalogo Is Nothing Then
                Return New List(Of AutoAccion)
            Else
                Return Acciones.Items
            End If

        End Function

        ''' <summary>
        ''' Key presses are ignored by this view.
        ''' </summary>
        Public Sub KeyUp(e As System.Windows.Forms.Keys) Implements Comun.Vision.KeyUp

        End Sub

        Public Function PanelLateral() As System.Windows.Forms.Control Implements Comun.Vision.PanelLateral
            Return WorkspaceDisenyador
        End Function

        ''' <summary>
        ''' Lets the host re-read Servidor after a catalog change or a server change in the catalog.
        ''' </summary>
        Private Sub ActualizarStatusServidor()
            RaiseEvent ServidorCambiado(Me, SydadexEmptyEventArgs.Empty)
        End Sub

        ''' <summary>
        ''' Lets the host re-read Titulo and the icons after selection, sheet or property changes.
        ''' </summary>
        Friend Sub ActualizarTitulo()
            RaiseEvent TituloCambiado(Me, SydadexEmptyEventArgs.Empty)
        End Sub

    End Class
End Namespace
