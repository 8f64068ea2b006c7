Imports System
Imports System.Linq
Imports System.Windows.Forms
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI.Repositorio
Imports Sydadex.UI.Comun
Imports Xunit

Namespace SydadexUI

    ' WinForms runs on one thread: the part's test classes share one collection, so they never run in parallel.
    ''' <summary>The command menus that AutoAcciones builds from the presenters' and the desktop's Accion methods.</summary>
    <Collection("Escritorio")>
    Public Class MenusTests

        ''' <summary>
        ''' Creates the blank solution and one ROLAP catalog, hands the catalog back through ByRef,
        ''' and then attaches the presenters. Elements created afterwards still receive theirs, as
        ''' UIRepoTests checks, so tests can create objects after this call and cast their UI.
        ''' </summary>
        Private Shared Function SolucionConCatalogo(ByRef cat As Catalogo) As Repo
            Dim r = Repo.NuevaSolucionEnBlanco()
            cat = r.Catalogos.NuevoCatalogoRolap()
            frmDesktop.InicializarUI(r)
            Return r
        End Function

        ''' <summary>
        ''' Keeps only ToolStripMenuItem entries, in menu order, so separators and other item kinds
        ''' are left out. The order assertions rely on that order being kept.
        ''' </summary>
        Private Shared Function Textos(ByVal menu As ToolStrip) As String()
            Return menu.Items.OfType(Of ToolStripMenuItem).Select(Function(i) i.Text).ToArray
        End Function

        <Fact>
        Public Sub ElMenuDeUnObjetoVaPorPosicionYSinLasAccionesOcultas()
            Dim cat As Catalogo = Nothing
            SolucionConCatalogo(cat)
            Dim objeto = cat.Objetos.NuevoObjeto(TiposObjetos.ObjetoDimension)
            Dim carpeta = cat.Objetos.NuevaCarpeta("Carpeta")

            ' The context menu is read from the presenter's AutoAcciones, which is why each UI is
            ' cast to UIBase.
            Dim menuObjeto = Textos(CType(objeto.UI, UIBase).AutoAcciones.ContextMenuStrip)
            Dim menuCarpeta = Textos(CType(carpeta.UI, UIBase).AutoAcciones.ContextMenuStrip)

            ' UIObjeto hides "Nueva carpeta" and "Pegar" on an object, "Convertir en indicador" and
            ' "Ver valores" on a folder, and the list-of-values refresh on both.
            Assert.DoesNotContain("Nueva carpeta", menuObjeto)
            Assert.Contains("Convertir en indicador", menuObjeto)
            Assert.Contains("Nueva carpeta", menuCarpeta)
            Assert.DoesNotContain("Convertir en indicador", menuCarpeta)
            ' Concat checks both menus in one assertion: the refresh must be absent from each.
            Assert.DoesNotContain("Actualizar lista de valores", menuObjeto.Concat(menuCarpeta))
            ' Position order: Propiedades (1) first, then Nueva carpeta (3), Nuevo objeto (4).
            Assert.Equal("Propiedades", menuCarpeta.First)
            ' "Nueva carpeta" is already known to be present. A missing "Nuevo objeto" gives
            ' IndexOf -1, so the comparison fails in that case too.
            Assert.True(Array.IndexOf(menuCarpeta, "Nueva carpeta") < Array.IndexOf(menuCarpeta, "Nuevo objeto"))
        End Sub

        <Fact>
        Public Sub ElEscritorioSoloOfreceLoQueLaSolucionAbiertaPermite()
            Using frm As New frmDesktop
                ' No solution: only the File actions, in position order.
                Assert.Equal({"Nueva solución", "Abrir solución", "Conectar con servidor"}, Textos(CType(frm.MainMenuStrip.Items(0), ToolStripMenuItem).DropDown))
                ' Searches the drop-downs of every top-level menu, not only File, so Save appears
                ' nowhere before a solution is open.
                Assert.DoesNotContain("Guardar", frm.MainMenuStrip.Items.OfType(Of ToolStripMenuItem).SelectMany(Function(m) Textos(m.DropDown)))

                Dim cat As Catalogo = Nothing
                Dim r = SolucionConCatalogo(cat)
                ' Set before AbrirSolucion, so the menus read below are built with it on.
                r.ActivarBeta = True
                frm.AbrirSolucion(r)
                ' Flattens the entries of all top-level menus into one array for the following
                ' checks.
                Dim todas = frm.MainMenuStrip.Items.OfType(Of ToolStripMenuItem).SelectMany(Function(m) Textos(m.DropDown)).ToArray
                ' A solution is open: Save appears; user administration and the users' schedules need a server.
                Assert.Contains("Guardar", todas)
                Assert.DoesNotContain("Administración de usuarios", todas)
                Assert.DoesNotContain("Planificaciones", todas)
            End Using
        End Sub

        <Fact>
        Public Sub UnObjetoSueltoEnElArbolDeFiltrosDeUnaConsultaCreaSuFiltro()
            Dim cat As Catalogo = Nothing
            SolucionConCatalogo(cat)
            Dim objeto = cat.Objetos.NuevoObjeto(TiposObjetos.ObjetoFiltro)
            Dim consulta = cat.Consultas.NuevaConsulta
            ' The filters tree of the query dialog (FrmConsulta): the drop goes to the element under the pointer, here the tree's parent.
            Using tv As New Sydadex.UI.Controles.BingoTreeView(Sydadex.BI.Core.TiposBase.Filtro_consulta) With {.AllowDrop = True}
                ' ElementoPadre is the element that receives the drop when no node is under the
                ' pointer.
                tv.ElementoPadre = consulta.FiltrosConsulta
                ' The point (-1000, -1000) lies outside the tree, so no node can be hit. The key
                ' state is 0 and the proposed effect is Move.
                Dim soltar As New DragEventArgs(New DataObject(objeto), 0, -1000, -1000, DragDropEffects.All, DragDropEffects.Move)
                ' OnDragDrop is protected, so reflection calls it on the Control base to run the
                ' drop handling without a real mouse drag.
                GetType(Control).GetMethod("OnDragDrop", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(tv, {soltar})
            End Using
            ' The filter outlives the disposed tree. Single requires exactly one filter, named
            ' after the object in brackets.
            Assert.Equal("[" & objeto.Nombre & "]", consulta.FiltrosConsulta.Hijos.Single.Nombre)
        End Sub

        <Fact>
        Public Sub UnObjetoSueltoEnLaListaDeColumnasDeUnaConsultaCreaSuColumna()
            Dim cat As Catalogo = Nothing
            SolucionConCatalogo(cat)
            Dim objeto = cat.Objetos.NuevoObjeto(TiposObjetos.ObjetoDimension)
            Dim consulta = cat.Consultas.NuevaConsulta
            ' The columns list of the query dialog (a BingoListBox) hands the drop to the list's parent.
            Dim soltar As New DragEventArgs(New DataObject(objeto), 0, 0, 0, DragDropEffects.All, DragDropEffects.Move)
            ' DragOver must accept the data by setting Effect, as a real drag asks for it before
            ' dropping.
            consulta.ObjetosConsulta.Elemento_DragOver(Nothing, soltar)
            Assert.Equal(DragDropEffects.Move, soltar.Effect)
            consulta.ObjetosConsulta.Elemento_DragDrop(Nothing, soltar)
            ' Same checks the reference: the new column points at the dropped object itself.
            Assert.Same(objeto, consulta.ObjetosConsulta.Single.Objeto)
        End Sub

        <Fact>
        Public Sub ElMenuVerLlevaAlDisenadorDeCatalogosConSusAccionesDeAdministracion()
            Using frm As New frmDesktop
                Dim cat As Catalogo = Nothing
                Dim r = SolucionConCatalogo(cat)
                r.Aplicaciones.NuevaAplicacion().Catalogo = cat
                frm.AbrirSolucion(r)
                ' Looks up a top-level menu by its text. Single throws if there is none or more
                ' than one.
                Dim menu = Function(texto As String) frm.MainMenuStrip.Items.OfType(Of ToolStripMenuItem).Single(Function(m) m.Text = texto)
                ' The application opens first: the catalog actions of File wait for the catalog view.
                Assert.DoesNotContain("Abrir catálogo", Textos(menu("Archivo").DropDown))

                ' Clicking Ver, Catálogos switches the desktop to the catalog view, after which
                ' File gains the catalog actions.
                menu("Ver").DropDownItems.OfType(Of ToolStripMenuItem).Single(Function(i) i.Text = "Catálogos").PerformClick()
                Assert.Contains("Abrir catálogo", Textos(menu("Archivo").DropDown))
                ' The catalog opened there (as Abrir catálogo does): its designer-only actions are checked against the open solution.
                frm.VisionCatalogo.Catalogo = cat
                Assert.Contains("Administración de librerías", Textos(menu("Administración").DropDown))
            End Using
        End Sub

        <Fact>
        Public Sub ElMenuDeLasPestanyasSeAbreSobreUnaHojaDelCatalogo()
            Dim cat As Catalogo = Nothing
            SolucionConCatalogo(cat)
            Using uc As New Sydadex.UI.EditorCatalogos.ucCatalogo With {.Catalogo = cat}
                ' KryptonNavigator1 is not public, so it is read through reflection.
                Dim nav = CType(uc.GetType.GetProperty("KryptonNavigator1", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(uc), ComponentFactory.Krypton.Navigator.KryptonNavigator)
                ' Selects the page whose first control is a catalog sheet. Single assumes exactly
                ' one such page.
                nav.SelectedPage = nav.Pages.Single(Function(p) TypeOf p.Controls(0) Is Sydadex.UI.EditorCatalogos.ucHojaCatalogo)
                Dim abrir As New ComponentModel.CancelEventArgs
                ' Calls the menu's protected OnOpening directly. An Opening handler that refuses
                ' the menu would set Cancel to True.
                GetType(ToolStripDropDown).GetMethod("OnOpening", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(uc.mnuHojas, {abrir})
                Assert.False(abrir.Cancel)
            End Using
        End Sub
    End Class

    ''' <summary>The desktop's own File commands: a new solution saved as .bi and opened again.</summary>
    <Collection("Escritorio")>
    Public Class EscritorioTests

        <Fact>
        Public Sub UnaSolucionDelServidorAbreLaAplicacionPredeterminadaDelUsuario()
            ' A Guid name keeps this file from clashing with any other in the temp folder.
            Dim fichero = IO.Path.Combine(IO.Path.GetTempPath, Guid.NewGuid.ToString & ".bi")
            ' Port 0 lets the system choose a free port. The listener is stopped again so the
            ' server can bind that port.
            Dim libre As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
            libre.Start()
            Dim servidor As New Global.SydadexServer.ServidorSydadex(CType(libre.LocalEndpoint, Net.IPEndPoint).Port, fichero)
            libre.Stop()
            servidor.Iniciar()
            Try
                ' The solution is downloaded from the running server, which gives it a connected
                ' user whose default application can be set.
                Dim r = New Sydadex.BI.Core.ManagerServicioBingo(servidor.Direccion).DescargarRepo()
                Dim cat = r.Catalogos.NuevoCatalogoRolap()
                r.Aplicaciones.NuevaAplicacion().Catalogo = cat
                Dim segunda = r.Aplicaciones.NuevaAplicacion()
                segunda.Catalogo = cat
                ' The default is the second application, so the assertion can tell it apart from
                ' the first one created.
                r.UsuarioConectado.AplicacionPredeterminada = segunda
                Using frm As New frmDesktop
                    frm.AbrirSolucion(r)
                    Assert.Same(segunda, frm.VisionInformes.Aplicacion)
                End Using
            Finally
                ' The server is stopped before its file is deleted, and both happen even if an
                ' assertion fails.
                servidor.Detener()
                IO.File.Delete(fichero)
            End Try
        End Sub

        <Fact>
        Public Sub UnPanelQueTomaElFormatoDeUnaPlantillaCambiaDeControl()
            Dim r = Repo.NuevaSolucionEnBlanco()
            Dim cat = r.Catalogos.NuevoCatalogoRolap()
            Dim ap = r.Aplicaciones.NuevaAplicacion()
            ap.Catalogo = cat
            ap.Informes.NuevoInforme()
            Using frm As New frmDesktop
                frm.AbrirSolucion(r)
                ' The new report's first panel, a table.
                Dim uc = frm.VisionInformes.ucInforme.WorkSpace.ucPanelesBase.First
                ' Before any template is applied, the new panel is shown as a table.
                Assert.IsType(Of Sydadex.UI.EditorAplicaciones.ucDataGrid)(uc.ControlPanelBase)

                CType(uc.PanelBase.UI, Sydadex.UI.Aplicaciones.UIPanel).CopiarFormatoPlantilla(r.Plantillas.NuevaPlantilla(Sydadex.BI.Aplicaciones.TiposPresentacion.Arbol))
                ' Copying a tree template's format replaces the panel's control.
                Assert.IsType(Of Sydadex.UI.EditorAplicaciones.ucArbol)(uc.ControlPanelBase)

                ' A gauge template, made from the menu of "Plantillas globales" (a right-click on it in the template
                ' choosers), builds the gauge from a new panel's empty settings. Its properties open: the user accepts them.
                frm.Show()
                Dim t As New Timer With {.Interval = 100}
                AddHandler t.Tick, Sub()
                                       t.Stop()
                                       ' The topmost form must be the properties dialog. If it is
                                       ' not, the cast throws inside the tick.
                                       CType(Application.OpenForms.Cast(Of Form).Last, FrmBasico).btnAceptar.PerformClick()
                                   End Sub
                t.Start()
                CType(r.Plantillas.UI, UIBase).AutoAcciones.ContextMenuStrip.Items.OfType(Of ToolStripMenuItem).Single(Function(i) i.Text = "Nueva plantilla de medidor").PerformClick()
                ' Last takes the template just added by the menu item.
                CType(uc.PanelBase.UI, Sydadex.UI.Aplicaciones.UIPanel).CopiarFormatoPlantilla(r.Plantillas.SubPlantillas.Last)
                Assert.IsType(Of Sydadex.UI.EditorAplicaciones.ucMedidor)(uc.ControlPanelBase)
            End Using
        End Sub

        <Fact>
        Public Sub UnaPlantillaDeImagenNuevaDaAlPanelUnFondoBlanco()
            Dim r = Repo.NuevaSolucionEnBlanco()
            Dim ap = r.Aplicaciones.NuevaAplicacion()
            ap.Catalogo = r.Catalogos.NuevoCatalogoRolap()
            ap.Informes.NuevoInforme()
            Using frm As New frmDesktop
                frm.AbrirSolucion(r)
                frm.Show()
                ' A new image template takes its kind's defaults before its properties open (its colours read red when unset).
                ' The properties tell first that they have no sample for this kind: the user closes that, then accepts them.
                Dim t As New Timer With {.Interval = 100}
                ' Unlike the other timers, this one keeps ticking until the properties dialog
                ' appears. Any other form on top except the desktop, such as the no-sample notice,
                ' is closed with OK, and a tick with only the desktop open does nothing.
                AddHandler t.Tick, Sub()
                                       Dim f = Application.OpenForms.Cast(Of Form).Last
                                       If TypeOf f Is FrmBasico Then
                                           t.Stop()
                                           CType(f, FrmBasico).btnAceptar.PerformClick()
                                       ElseIf f IsNot frm Then
                                           f.DialogResult = DialogResult.OK
                                       End If
                                   End Sub
                t.Start()
                CType(r.Plantillas.UI, UIBase).AutoAcciones.ContextMenuStrip.Items.OfType(Of ToolStripMenuItem).Single(Function(i) i.Text = "Nueva plantilla de imagen").PerformClick()
                Dim uc = frm.VisionInformes.ucInforme.WorkSpace.ucPanelesBase.First
                CType(uc.PanelBase.UI, Sydadex.UI.Aplicaciones.UIPanel).CopiarFormatoPlantilla(r.Plantillas.SubPlantillas.Last)
                ' Colours are compared by ARGB value, because a known colour such as Color.White
                ' is not Equal to the same value built from ARGB numbers.
                Assert.Equal(Drawing.Color.White.ToArgb, CType(uc.ControlPanelBase, Sydadex.UI.EditorAplicaciones.ucImagen).ControlVinculable.BackColor.ToArgb)
            End Using
        End Sub

        <Fact>
        Public Sub UnaPlantillaSeEliminaDespuesDeCerrarseUnArbolQueLaMostraba()
            Dim r = Repo.NuevaSolucionEnBlanco()
            Dim carpeta = r.Plantillas.NuevaCarpeta
            ' A chooser's tree, opened on the templates and closed, no longer follows their deletion (it threw ObjectDisposedException).
            Using tv As New Sydadex.UI.Controles.BingoTreeView(Sydadex.BI.Core.TiposBase.Plantilla)
                ' CreateControl gives the tree its handle before nodes are added and expanded.
                tv.CreateControl()
                tv.NuevoHijo(r.Plantillas)
                ' Expanding loads the folder's node, so the tree takes part in the templates'
                ' changes before it is disposed.
                tv.Nodes(0).Expand()
            End Using
            ' The deletion happens after the tree's Using block, so the disposed tree must no
            ' longer react to it.
            carpeta.EliminaElemento()
            Assert.DoesNotContain(carpeta, r.Plantillas.SubPlantillas)
        End Sub

        <Fact>
        Public Sub UnPanelSeInsertaALaDerechaYSeElimina()
            Dim r = Repo.NuevaSolucionEnBlanco()
            Dim ap = r.Aplicaciones.NuevaAplicacion()
            ap.Catalogo = r.Catalogos.NuevoCatalogoRolap()
            Dim inf = ap.Informes.NuevoInforme()
            Using frm As New frmDesktop
                frm.AbrirSolucion(r)
                Dim workspace = frm.VisionInformes.ucInforme.WorkSpace
                Dim primero = workspace.ucPanelesBase.Single.PanelBase
                ' The report's group splits in rows: a new group in columns takes the panel's place and holds both.
                CType(primero.UI, Sydadex.UI.Aplicaciones.UIPanel).InsertarPanelDch()
                ' After the insertion, the original panel's parent is the new group rather than
                ' the report's group.
                Dim grupo = CType(primero.Padre, Sydadex.BI.Aplicaciones.Panel)
                ' DivisionVertical is read straight from the group's data row and matches the "in
                ' columns" group the insertion creates.
                Assert.Equal("DivisionVertical", grupo.DataRow()("TIPO_DIVISION").ToString)
                Assert.Same(primero, grupo.Hijos.OfType(Of Sydadex.BI.Aplicaciones.Panel).First)
                ' Both panels now have a control in the workspace.
                Assert.Equal(2, workspace.ucPanelesBase.Count)

                Dim nuevo = grupo.Hijos.OfType(Of Sydadex.BI.Aplicaciones.Panel).Last
                ' The user confirms the deletion.
                Dim t As New Timer With {.Interval = 100}
                AddHandler t.Tick, Sub()
                                       t.Stop()
                                       ' Yes answers the deletion question shown as the topmost
                                       ' form.
                                       Application.OpenForms.Cast(Of Form).Last.DialogResult = DialogResult.Yes
                                   End Sub
                t.Start()
                CType(nuevo.UI, Sydadex.UI.Aplicaciones.UIPanel).EliminarPanel()
                Assert.Same(primero, workspace.ucPanelesBase.Single.PanelBase)
                ' Counts the base panels in the whole report, so a panel removed from view but
                ' kept in the model would still be caught.
                Assert.Equal(1, inf.Paneles.TodosLosPaneles.Count(Function(p) p.EsBase))
            End Using
        End Sub

        <Fact>
        Public Sub UnFiltroSueltoEnUnPanelSaleEnSuBarraDeFiltros()
            Dim r = Repo.NuevaSolucionEnBlanco()
            Dim ap = r.Aplicaciones.NuevaAplicacion()
            ap.Catalogo = r.Catalogos.NuevoCatalogoRolap()
            ap.Informes.NuevoInforme()
            Dim objeto = ap.Catalogo.Objetos.NuevoObjeto(TiposObjetos.ObjetoFiltro)
            Using frm As New frmDesktop
                frm.AbrirSolucion(r)
                ' A ToolStrip reports Visible as False while its window is not shown, so the
                ' visibility checks below need the desktop on screen.
                frm.Show()
                Dim uc = frm.VisionInformes.ucInforme.WorkSpace.ucPanelesBase.Single
                ' With no filter the panel's filter strip is hidden from the start.
                Assert.False(uc.ToolStripFiltros.Visible)
                ' A catalog filter object dropped on the table becomes a filter of the panel's query: the strip shows its button.
                Dim soltar As New DragEventArgs(New DataObject(objeto), 0, -1000, -1000, DragDropEffects.All, DragDropEffects.Move)
                Dim grid = CType(uc.ControlPanelBase, Sydadex.UI.EditorAplicaciones.ucDataGrid).DataGridView1
                GetType(Control).GetMethod("OnDragDrop", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(grid, {soltar})
                Assert.True(uc.ToolStripFiltros.Visible)
                ' Items(0) is the button for the single dropped filter.
                Assert.True(uc.ToolStripFiltros.Items(0).Visible)
            End Using
        End Sub

        <Fact>
        Public Sub ElAsistenteDeSolucionNuevaSigueAbiertoSiFaltaElNombre()
            ' Set by the second timer: True when the wizard's window was still visible after the
            ' failed accept.
            Dim seguiaAbierto As Boolean
            Dim asistente As Sydadex.UI.Repositorio.FrmAsistenteNuevaSolucion = Nothing
            ' Accept with no name: the wizard tells why in a message box, which the second timer closes; then the wizard is cancelled.
            Dim aceptar As New Timer With {.Interval = 100}
            Dim cerrar As New Timer With {.Interval = 300}
            AddHandler aceptar.Tick, Sub()
                                         aceptar.Stop()
                                         ' The wizard is a control hosted in the topmost form,
                                         ' found by type.
                                         asistente = Application.OpenForms.Cast(Of Form).Last.Controls.OfType(Of Sydadex.UI.Repositorio.FrmAsistenteNuevaSolucion).Single
                                         ' The second timer is started before the click, because
                                         ' the message box that follows is modal and blocks this
                                         ' tick.
                                         cerrar.Start()
                                         asistente.btnAceptar.PerformClick()
                                     End Sub
            AddHandler cerrar.Tick, Sub()
                                        ' While the topmost form holds no wizard it is the message
                                        ' box, and it is closed. Once the wizard's form is on top
                                        ' again, its visibility is recorded and the wizard is
                                        ' cancelled.
                                        If Not seguiaAbierto AndAlso Application.OpenForms.Cast(Of Form).Last.Controls.OfType(Of Sydadex.UI.Repositorio.FrmAsistenteNuevaSolucion).Count = 0 Then
                                            Application.OpenForms.Cast(Of Form).Last.Close()
                                        Else
                                            cerrar.Stop()
                                            seguiaAbierto = asistente.ParentForm IsNot Nothing AndAlso asistente.ParentForm.Visible
                                            asistente.btnCancelar.PerformClick()
                                        End If
                                    End Sub
            aceptar.Start()
            Try
                ' The call blocks while the wizard is shown modally, so both timers do their work
                ' inside it. Cancelling makes the call return Nothing.
                Assert.Null(Sydadex.UI.Repositorio.UIRepo.AsistenteNuevaSolucion())
                Assert.True(seguiaAbierto)
            Finally
                ' Stops the second timer even if the call or the assertions throw, so it cannot
                ' act on a later test's forms.
                cerrar.Stop()
            End Try
        End Sub

        <Fact>
        Public Sub UnObjetoOcultadoSaleDelArbolDelCatalogoDeLaAplicacion()
            Dim r = Repo.NuevaSolucionEnBlanco()
            Dim cat = r.Catalogos.NuevoCatalogoRolap()
            Dim objeto = cat.Objetos.NuevoObjeto(TiposObjetos.ObjetoDimension)
            Dim ap = r.Aplicaciones.NuevaAplicacion()
            ap.Catalogo = cat
            ap.Informes.NuevoInforme()
            Using frm As New frmDesktop
                frm.AbrirSolucion(r)
                Dim lateral = frm.VisionInformes.PanelLateral
                ' tvCatalogo is a private field of the side panel, so it is read through
                ' reflection.
                Dim arbol = CType(lateral.GetType.GetField("tvCatalogo", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(lateral), TreeView)
                ' Before the hiding there is one top-level node.
                Assert.Equal(1, arbol.Nodes.Count)
                ' As the object's dialog does when its visibility changes.
                objeto.Ocultado = True
                ' OcultosCambiados is the notification the tree reacts to. Setting Ocultado alone
                ' is not what this test drives.
                cat.OcultosCambiados()
                Assert.Equal(0, arbol.Nodes.Count)
            End Using
        End Sub

        <Fact>
        Public Sub UnaSolucionNuevaSeGuardaDesdeElMenuYSeVuelveAAbrir()
            Dim fichero = IO.Path.Combine(IO.Path.GetTempPath, Guid.NewGuid.ToString & ".bi")
            Try
                Using frm As New frmDesktop
                    Dim r = Repo.NuevaSolucionEnBlanco()
                    r.Catalogos.NuevoCatalogoRolap().Nombre = "Ventas"
                    ' A local file name gives Guardar its target, so the saved solution lands in
                    ' the temp file that the Finally block deletes.
                    r.FileNameLocal = fichero
                    frm.AbrirSolucion(r)
                    ' Searches every top-level drop-down. Single fails if Save is missing or
                    ' appears twice.
                    Dim guardar = frm.MainMenuStrip.Items.OfType(Of ToolStripMenuItem).SelectMany(Function(m) m.DropDownItems.OfType(Of ToolStripMenuItem)).Single(Function(i) i.Text = "Guardar")
                    guardar.PerformClick()
                    frm.Cerrar()
                    ' After Cerrar the desktop holds no solution, so the reopening below has to
                    ' read the file back.
                    Assert.Null(frm.Repo)

                    frm.AbrirSolucion(fichero, True)
                    ' The catalog's name surviving the save and the reopening shows the file holds
                    ' the solution.
                    Assert.Equal("Ventas", frm.Repo.Catalogos.Hijos.Cast(Of Catalogo).Single.Nombre)
                End Using
            Finally
                IO.File.Delete(fichero)
            End Try
        End Sub
    End Class

    ''' <summary>UIRepo gives every element of a solution the presenter of its model class.</summary>
    <Collection("Escritorio")>
    Public Class UIRepoTests

        <Fact>
        Public Sub CadaElementoRecibeElPresentadorDeSuClase()
            Dim r = Repo.NuevaSolucionEnBlanco()
            ' One catalog is created before InicializarUI and one after, so the test covers both
            ' elements that already exist and elements added later.
            Dim antes = r.Catalogos.NuevoCatalogoRolap()
            frmDesktop.InicializarUI(r)
            Dim despues = r.Catalogos.NuevoCatalogoRolap()

            Assert.IsType(Of Sydadex.UI.Repositorio.UIRepo)(r.UI)
            Assert.IsType(Of Sydadex.UI.Catalogos.UICatalogo)(antes.UI)
            ' Child collections of an element, such as its tables, also receive their own
            ' presenter class.
            Assert.IsType(Of Sydadex.UI.Catalogos.UITablas)(antes.Tablas.UI)
            Assert.IsType(Of Sydadex.UI.Catalogos.UICatalogo)(despues.UI)
            Assert.IsType(Of Sydadex.UI.Catalogos.UICatalogos)(r.Catalogos.UI)
        End Sub

        <Fact>
        Public Sub UnaLibreriaNuevaRecibeElPresentadorDeLibreria()
            Dim r = Repo.NuevaSolucionEnBlanco()
            Dim cat = r.Catalogos.NuevoCatalogoRolap()
            frmDesktop.InicializarUI(r)

            Assert.IsType(Of Sydadex.UI.Catalogos.UILibrerias)(cat.Librerias.UI)
            ' A library created after InicializarUI receives its presenter when it is created.
            Assert.IsType(Of Sydadex.UI.Catalogos.UILibreria)(cat.Librerias.NuevaLibreria().UI)
        End Sub
    End Class
End Namespace
