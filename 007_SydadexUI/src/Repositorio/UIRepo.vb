' Builds and drives the user interface layer for a loaded repository (solution). By reflection it
' gathers metadata for each element type and pairs it with a UI class. When the repository or any
' of its elements is initialised, it attaches the matching UI object to that element. It also
' saves solutions through file dialogs, opens catalogs and applications, and hands out icon
' indexes from a shared 16x16 image list. Repositorio and DicInfoTipos are set in PostConstructor,
' and element initialisation reads both of them.
Imports Sydadex.BI
Imports Sydadex.BI.Repositorio
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.UI.Comun
Imports Sydadex.Framework.Exceptions
Imports Sydadex.Framework.Reflection

Namespace Repositorio
    ''' <summary>
    ''' The attribute, with UIRepo being a UIBase subclass, makes CargarInfoTipos register this
    ''' class as the UI type for the Repositorio base type.
    ''' </summary>
    <Global.Sydadex.BI.Core.AttMetaClase(Core.TiposBase.Repositorio)> _
    Class UIRepo : Inherits UIBase

        ''' <summary>
        ''' Declared WithEvents so that the repository's ElementoInicializado event reaches the
        ''' handler below once PostConstructor assigns this field.
        ''' </summary>
        Private WithEvents Repositorio As Repo
        ''' <summary>
        ''' Set to True once LeerUIPendientes has gone through every element of the repository.
        ''' </summary>
        Private LeidosPendientes As Boolean = False
        ''' <summary>
        ''' Maps a key computed from an icon's diagonal pixels to that icon's index in _ImageList16,
        ''' so each distinct key is added to the list once.
        ''' </summary>
        Private DicIconos As New Dictionary(Of Integer, Integer)
        Private _ImageList16 As New ImageList

        ''' <summary>
        ''' Shared by every UIRepo instance, so all repositories use the same task pool.
        ''' </summary>
        Private Shared _TareasPool As New Comun.TareasPoolCollection

        Public Function Repo() As Repo
            Return CType(Me.Base(), Repo)
        End Function

        Sub New(ByVal miBase As Repo)
            MyBase.New(miBase)
        End Sub

        ''' <summary>
        ''' Loads the users' descendants and the type metadata. The Repositorio field is assigned
        ''' first, because the log is taken from it and the event handler only fires once it is set.
        ''' </summary>
        Public Overrides Sub PostConstructor()
            Dim r = CType(Me._Base, Repo)

            r.Usuarios.LeeDescendientes()

            Dim trash = (From ap In r.Aplicaciones Where ap.Permisos.Count = 0 Select ap).ToArray.Count


            Dim trash2 = (From catalogo In r.Catalogos Where catalogo.Permisos.Count = 0 Select catalogo).ToArray.Count
            Me.Repositorio = r

            ' The process log may come back as Nothing, so it is closed only when present.
            Dim log = Me.Repositorio.LogComunicaciones.IniciaProceso("Iniciando UI repositorio")

            CargarInfoTipos()


            If Not log Is Nothing Then log.Fin()

        End Sub

        Public Overrides Function FormPropiedades() As UserControl
            Return New FrmRepositorio(Me.Repositorio)
        End Function

        ''' <summary>
        ''' Creates and attaches the UI only once per repository. A repository that already has a UI
        ''' is accepted only when it is an Excel one; otherwise NotImplementedException is thrown.
        ''' </summary>
        Friend Overloads Shared Sub InicializarUI(ByVal r As Repo)
            If r.UI Is Nothing Then
                Dim uir As New UIRepo(r) 'i por si quiero que la convoque el repo realmente.
                ' The UI is attached to the repository before the pending elements are read, so
                ' the repository already points to this UI while its elements get theirs.
                r.UI = uir
                uir.LeerUIPendientes()
            Else
                If Not r.EsExcel Then
                    Throw New NotImplementedException
                End If
            End If

        End Sub

        '''<Summary>Inicializa los UI pendientes (eg. que se han eliminado y recuperado o acaban de cargarse)</Summary>
        Private Sub LeerUIPendientes()
            Dim cuenta As Integer = 0
            ' ToArray takes a snapshot, so elements added to or removed from the list while UIs
            ' are being created do not change this loop.
            For Each b As Core.ClaseBase In Me.Repositorio.ListaElementos().ToArray()
                If Not b.HaSidoBorrado() Then
                    Try
                        Me.ElementoInicializado(b)
                    Catch ex As Exception
                        ' cuenta holds how many non-deleted elements were initialised before the
                        ' failure, which helps locate the element that broke.
                        Throw New Framework.General.SydadexException( _
                        String.Format("Error imprevisto al inicializar el UI del repositorio (elementos inicializado: {0})", cuenta) _
                            , ex)
                    End Try
                    cuenta += 1
                End If

            Next
            LeidosPendientes = True
        End Sub

        ''' <summary>
        ''' Handler for the repository's event. It forwards the event's element to the overload that
        ''' picks and builds the UI.
        ''' </summary>
        Friend Sub ElementoInicializado(ByVal sender As Object, ByVal e As Core.SydadexBaseEventArgs) Handles Repositorio.ElementoInicializado
            If e Is Nothing Then Throw New ArgumentNullException("e")
            Me.ElementoInicializado(e.Elemento)
        End Sub

        Private _DicInfoTipos As Dictionary(Of Core.TiposBase, Comun.InfoTipoBase)
        Public Property DicInfoTipos As Dictionary(Of Core.TiposBase, Comun.InfoTipoBase)
            Get
                Return _DicInfoTipos
            End Get
            Set(ByVal value As Dictionary(Of Core.TiposBase, Comun.InfoTipoBase))
                _DicInfoTipos = value
            End Set
        End Property


        ''' <summary>
        ''' Scans the loaded assemblies for types marked with AttMetaClase and sorts them into three
        ''' kinds. Business classes go to DicInfoTipos, UI classes go to dicUIs, and any other
        ''' marked types are kept to contribute actions. It then links parents, UIs and actions for
        ''' each TiposBase value.
        ''' </summary>
        Friend Sub CargarInfoTipos()
            Trace.WriteLine("CargarInfoTipos")
            Me.DicInfoTipos = New Dictionary(Of Core.TiposBase, Comun.InfoTipoBase)
            Dim espejoTipos As New Espejo
            espejoTipos.CargarTodosLosEnsamblados()

            Dim dicUIs As New Dictionary(Of Core.TiposBase, Type)
            Dim otros As New List(Of Type)

            Dim inf As Comun.InfoTipoBase

            For Each a As System.Reflection.Assembly In My.Application.Info.LoadedAssemblies
                ' Only assemblies whose name contains "bingo" or "sydadex", in any case, are
                ' scanned. Types in other assemblies get no metadata or UI.
                If (a.GetName.Name.ToLower.Contains("bingo") Or a.GetName.Name.ToLower.Contains("sydadex")) Then
                    For Each t As Type In espejoTipos.ObtenerTipos(a)
                        ' The attribute is looked up with inheritance, so a subclass of a marked
                        ' type is also collected.
                        If t.IsDefined(GetType(Core.AttMetaClase), True) Then
                            Dim att = CType(espejoTipos.ObtenerAtributo(t, GetType(Core.AttMetaClase)), Core.AttMetaClase)
                            If t.IsSubclassOf(GetType(Core.ClaseBase)) Then
                                ' Add throws if two business classes declare the same TipoBase,
                                ' just as dicUIs does for UI classes.
                                Me.DicInfoTipos.Add(att.TipoBase, New Comun.InfoTipoBase(t))
                            ElseIf t.IsSubclassOf(GetType(Comun.UIBase)) Then
                                dicUIs.Add(att.TipoBase, t)
                            Else
                                otros.Add(t)
                            End If
                        End If
                    Next
                End If
            Next

            ' Distinct avoids handling the same value twice when enum members share a value.
            ' Indexing DicInfoTipos(nt) requires a business class for every TiposBase value; a
            ' missing one raises KeyNotFoundException.
            For Each nt As Core.TiposBase In [Enum].GetValues(GetType(Core.TiposBase)).Cast(Of Core.TiposBase).Distinct()
                inf = Me.DicInfoTipos(nt)
                ' Types whose metaclass reports EsClaseBase are linked both ways to the entry of
                ' their TipoPadre, which must also be in the dictionary.
                If inf.MetaClase.EsClaseBase Then
                    Dim padre = Me.DicInfoTipos(inf.MetaClase.TipoPadre)
                    padre.Hijos.Add(inf)
                    inf.Padre = padre
                End If

                If dicUIs.ContainsKey(nt) Then
                    inf.UI = dicUIs(nt)
                    ' Actions are read from the UI type first. Any other marked type with the same
                    ' TipoBase then adds its own actions to the same entry.
                    inf.LeerAcciones(inf.UI)
                End If

                For Each t As Type In otros
                    If CType(espejoTipos.ObtenerAtributo(t, GetType(Core.AttMetaClase)), Core.AttMetaClase).TipoBase = nt Then
                        inf.LeerAcciones(t)
                    End If
                Next

            Next

            ' The UI check comes first, so if both dictionaries are empty the error names the UI
            ' assembly.
            If dicUIs.Count = 0 Then Throw New Framework.General.SydadexException("No se han cargado los tipos de Bingo.UI")
            If Me.DicInfoTipos.Count = 0 Then Throw New Framework.General.SydadexException("No se han cargado los tipos de Bingo.BI")
        End Sub

        ''' <Summary>Llamado cuando cualquier de elementos hijo del repositorio (incluido el repositorio mismo) necesita inicializar 
        ''' el UI y se ha llamado al _Evento ElementoInicialiado de ClaseBase.</Summary>
        Friend Sub ElementoInicializado(ByVal b As Core.ClaseBase)
            Dim inf As Comun.InfoTipoBase

            If b Is Nothing Then Throw New Framework.General.SydadexArgumentoNulo("b")

            If Not b Is Me.Repositorio Then 'Al crear el repositorio se inicializa el UI desde la propia clase.
                Trace.Assert(Me.DicInfoTipos.ContainsKey(b.Tipo))
                inf = Me.DicInfoTipos(b.Tipo)

                If Not inf.UI Is Nothing Then
                    Dim params(0) As Object
                    params(0) = b

                    Try
                        ' Known types are built with their typed constructors. For any other type,
                        ' Case Else creates an instance of inf.UI by reflection, passing the
                        ' element as the single constructor argument in params.
                        Select Case b.Tipo
                            Case Core.TiposBase.Acciones
                                b.UI = New Catalogos.UIAcciones(CType(b, BI.Catalogos.Acciones))
                            Case Core.TiposBase.Consultas
                                b.UI = New Consultas.UIConsultas(CType(b, BI.Consultas.Consultas))
                            Case Core.TiposBase.ParametrosCatalogo
                                b.UI = New Catalogos.UIParametrosCatalogo(CType(b, BI.Catalogos.ParametrosCatalogo))
                            Case Core.TiposBase.Objetos
                                b.UI = New Catalogos.UIObjetos(CType(b, BI.Catalogos.Objetos))
                            Case Core.TiposBase.Relaciones
                                b.UI = New Catalogos.UIRelaciones(CType(b, BI.Catalogos.Relaciones))
                            Case Core.TiposBase.HojasCatalogo
                                b.UI = New Catalogos.UIHojas(CType(b, BI.Catalogos.Hojas))
                            Case Core.TiposBase.TablasCatalogo
                                b.UI = New Catalogos.UITablas(CType(b, BI.Catalogos.Tablas))
                            Case Core.TiposBase.Databases
                                b.UI = New Catalogos.UIDatabase(CType(b, BI.Recursos.Databases))
                            Case Core.TiposBase.Permisos
                                b.UI = New Aplicaciones.UIPermisos(CType(b, Permisos))
                            Case Core.TiposBase.Catalogo
                                b.UI = New Catalogos.UICatalogo(CType(b, BI.Catalogos.Catalogo))
                            Case Core.TiposBase.Permiso
                                b.UI = New Aplicaciones.UIPermiso(CType(b, Permiso))
                            Case Core.TiposBase.Catalogos
                                b.UI = New Catalogos.UICatalogos(CType(b, BI.Catalogos.Catalogos))
                            Case Core.TiposBase.Plantillas
                                b.UI = New Recursos.UIPlantillas(CType(b, BI.Recursos.Plantillas))
                            Case Core.TiposBase.Informes
                                b.UI = New Aplicaciones.UIInformes(CType(b, BI.Aplicaciones.Informes))
                            Case Core.TiposBase.Aplicacion
                                b.UI = New Aplicaciones.UIAplicacion(CType(b, BI.Aplicaciones.Aplicacion))
                            Case Core.TiposBase.Aplicaciones
                                b.UI = New Aplicaciones.UIAplicaciones(CType(b, BI.Aplicaciones.Aplicaciones))
                            Case Core.TiposBase.Tecnologias
                                b.UI = New Recursos.UITecnologias(CType(b, BI.Recursos.Tecnologias))
                            Case Core.TiposBase.Recursos
                                b.UI = New Recursos.UIRecursos(CType(b, BI.Recursos.Recursos))
                            Case Core.TiposBase.Usuarios
                                b.UI = New UIUsuarios(CType(b, BI.Repositorio.Usuarios))
                            Case Core.TiposBase.Seguridad
                                b.UI = New Repositorio.UISeguridad(CType(b, BI.Repositorio.Seguridad))
                            Case Core.TiposBase.Objeto
                                b.UI = New Catalogos.UIObjeto(CType(b, BI.Catalogos.Objeto))
                            Case Core.TiposBase.Propiedad
                                b.UI = New Recursos.UIPropiedad(CType(b, BI.Recursos.Propiedad))
                            Case Core.TiposBase.Informe
                                b.UI = New Aplicaciones.UIInforme(CType(b, BI.Aplicaciones.Informe))
                            Case Core.TiposBase.Librerias
                                b.UI = New Catalogos.UILibrerias(CType(b, BI.Catalogos.Librerias))
                            Case Core.TiposBase.Libreria_Clase
                                b.UI = New Catalogos.UILibreria(CType(b, BI.Catalogos.Libreria))
                            Case Core.TiposBase.Complementos
                                b.UI = New Aplicaciones.UIComplementos(CType(b, BI.Aplicaciones.Complementos))
                            Case Core.TiposBase.Complemento
                                b.UI = New Aplicaciones.UIComplemento(CType(b, BI.Aplicaciones.Complemento))
                            Case Core.TiposBase.TablaCatalogoReal
                                b.UI = New Catalogos.UITablaReal(CType(b, BI.Recursos.TablaReal))
                            Case Core.TiposBase.CampoReal
                                b.UI = New Catalogos.UICampoReal(CType(b, BI.Recursos.CampoReal))
                            Case Else
                                b.UI = CType(Activator.CreateInstance(inf.UI, params), Core.IUIBase)
                        End Select
                    Catch ex2 As Exception
                        ' The wrapped error names the element's type and the UI type's assembly
                        ' name and location, which helps when a stale or mismatched assembly is
                        ' loaded.
                        Throw New Framework.General.SydadexException( _
                        String.Format("Error inesperado al inicializar el UI de '{0}' (ui: '{1}', ensamblado: {2}, location: {3})",
                                      {b.GetType.ToString, inf.UI.ToString, inf.UI.Assembly.FullName, inf.UI.Assembly.Location}) _
                         , ex2)
                    End Try
                End If
            End If
        End Sub

        '''<Summary>Super grupos del tipo pasado como parámetro.</Summary>
        '''<remarks>No tiene nada que ver con los super grupos del información IT studio ('instancias CMDB')</remarks>
        Public Shared Function SuperGrupos(ByVal t As Core.TiposBase) As Core.TipoSuperGrupo()
            ' Only Catalogo, Repositorio and Aplicacion have super groups. For every other type
            ' the function returns Nothing rather than an empty array, so callers must check for
            ' it.
            Select Case t
                Case Core.TiposBase.Catalogo
                    Return {Core.TipoSuperGrupo.Recursos, Core.TipoSuperGrupo.Datos}
                Case Core.TiposBase.Repositorio
                    Return {Core.TipoSuperGrupo.Repositorio, Core.TipoSuperGrupo.Testing, Core.TipoSuperGrupo.Auditoria}
                Case Core.TiposBase.Aplicacion
                    Return {Core.TipoSuperGrupo.Aplicaciones, Core.TipoSuperGrupo.Datos}
                Case Else
                    Return Nothing
            End Select
        End Function


        ''' <summary>
        ''' Returns each group description once, counting only types in the given super group that
        ''' have at least one action.
        ''' </summary>
        Public Function Grupos(ByVal superGrupo As Core.TipoSuperGrupo) As IEnumerable(Of String)
            Return (From ia As Comun.InfoTipoBase In Me.DicInfoTipos.Values _
                    Where ia.SuperGrupo = superGrupo And ia.InfoAcciones.Count <> 0 Select ia.GrupoDescripcion).Distinct()
        End Function

        ''' <summary>
        ''' The query is deferred, so it reads DicInfoTipos each time it is enumerated.
        ''' </summary>
        Friend Function InfoTiposDelGrupo(ByVal grupo As String) As IEnumerable(Of Comun.InfoTipoBase)
            Return From ia As Comun.InfoTipoBase In Me.DicInfoTipos.Values _
                    Where ia.GrupoDescripcion = grupo And ia.InfoAcciones.Count <> 0
        End Function

        ''' <summary>
        ''' Returns True only when the user confirms the dialog and the dataset is written.
        ''' Cancelling returns False, and so does a failed write, after its message has been shown.
        ''' </summary>
        Public Shared Function GuardarSolucion(ByVal dsNuevo As BI.SydadexService.dsBingo, ByVal nombre As String) As Boolean
            If dsNuevo Is Nothing Then Throw New ArgumentNullException("dsNuevo")
            Using dlg = UIHelpers.SaveFileDialog
                dlg.FileName = nombre
                If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Try
                        BI.Repositorio.Repo.GuardaDataset(dsNuevo, dlg.FileName)
                        Return True
                    Catch ex As Exception
                        Dim sb As New Text.StringBuilder
                        sb.AppendLine("Ha ocurrido un error inesperado al guardar el archivo encriptado.")
                        sb.AppendLine()
                        sb.AppendLine(ex.Message)
                        Box.MensajeCritico(sb.ToString)
                    End Try
                End If
                Return False
            End Using
        End Function

        Public Function GuardarCambios() As Framework.General.SydadexMensaje
            Return Me.Guardar(Me.Repo)
        End Function

        ''' <summary>Guarda la solución entera incluyendo los objetos congelados.</summary>
        ''' <remarks>Indicándole un objeto distinto del repositotio se estaría guardando sólo ese objeto
        ''' (además de los elementos congelados).</remarks>
        Private Function Guardar(ByVal b As Core.ClaseBase) As Framework.General.SydadexMensaje
            ' primera records whether the solution had no name before the dialog. After the save,
            ' that decides whether to register the file as recent.
            Dim primera = Me.Repo.SolucionSinNombre
            If primera Then
                Using dlg = UIHelpers.SaveFileDialog
                    dlg.FileName = Repo.Nombre
                    Try
                        If dlg.ShowDialog() = DialogResult.OK Then
                            Repo.FileNameLocal = dlg.FileName
                            Dim fis As New IO.FileInfo(dlg.FileName)
                            Repo.Nombre = fis.Name
                        End If
                    Catch ex As Exception
                        Return Framework.General.SydadexMensaje.Critico("Error imprevisto al guardar la solución:" & ex.Message)
                    End Try
                End Using
            End If
            ' The flag is read again after the dialog. If the solution is still unnamed, for
            ' example because the dialog was cancelled, nothing is saved and a critical
            ' "cancelled" message is returned.
            If Me.Repo.SolucionSinNombre Then
                Return Framework.General.SydadexMensaje.Critico("Operación cancelada.")
            Else
                Dim msg = Repo.GuardarCambios(b)
                ' Saved for the first time, the solution enters the recent list as an opened file does.
                If primera AndAlso msg.EsInfo Then Comun.dsSolucionesRecientes.Registrar(Repo.FileNameLocal, True)
                Return msg
            End If
        End Function

        '''<summary>Este método guarda todos los cambios incluidos los elementos congelados.</summary>
        Public Sub GuardarCambiosIncluyendoCongelados(ByVal b As Core.ClaseBase)
            Dim msg = Me.Repo.GuardarCambiosIncluyendoCongelados(b)
            If Not msg.EsInfo Then
                Box.Mensaje(msg)
            End If
        End Sub

        Public Sub GuardarCambios(ByVal b As Core.ClaseBase)
            ' Goes through Guardar, so an unnamed solution first asks for a file name.
            Dim msg = Me.Guardar(b)
            If Not msg.EsInfo Then
                Box.Mensaje(msg)
            End If
        End Sub

        Friend Shared Function TareasPool() As Comun.TareasPoolCollection
            Return _TareasPool
        End Function

        ''' <summary>
        ''' The form's result is taken before the Using block disposes the form.
        ''' </summary>
        Public Function AbrirCatalogo() As BI.Catalogos.Catalogo
            Using frm As New FrmAbrir(Me.Repo)
                Return frm.AbrirCatalogo
            End Using
        End Function

        Public Function AbrirAplicacion() As BI.Aplicaciones.Aplicacion
            Using frm As New FrmAbrir(Me.Repo)
                Return frm.AbrirAplicacion()
            End Using
        End Function

        ''' <summary>
        ''' Runs the base test and then opens and cancels the open dialog for this repository.
        ''' </summary>
        Public Overrides Sub Test()
            MyBase.Test()
            Using al = New FrmAbrir(Me.Repo)
                al.Cancelar()
            End Using
        End Sub

        ''' <summary>
        ''' The new solution is returned only if the wizard leaves it with exactly one catalog; any
        ''' other count returns Nothing.
        ''' </summary>
        Public Shared Function AsistenteNuevaSolucion() As Repo
            Dim nueva = BI.Repositorio.Repo.NuevaSolucionEnBlanco()
            nueva.Nombre = ""
            Using frm As New FrmAsistenteNuevaSolucion(nueva)
                UIHelpers.AbrirFormulario(frm)
            End Using
            If nueva.Catalogos.Count = 1 Then
                Return nueva
            Else
                Return Nothing
            End If
        End Function

        '''<Summary>Para solicitar la información general del objeto (eg. logs y otra informacion sobre él)</Summary>
        Public Sub MostrarInfoAuditoria()
            Comun.FrmBasico.Abrir(New FrmAudit(Me.Repo))
        End Sub

        Friend Sub MostrarInfoTareas(ByVal Tareas As Comun.TareasPoolCollection)
            Comun.FrmBasico.Abrir(New frmTareas(Tareas))
        End Sub

        Public Function ImageList16() As ImageList
            Return _ImageList16
        End Function

        ''' <summary>
        ''' Public entry that rejects a null element and looks up its transparent 16x16 icon.
        ''' </summary>
        Public Function BuscarImageIndex(ByVal elemento As Core.ClaseBase) As Integer
            If elemento Is Nothing Then Throw New ArgumentNullException("elemento")
            Return BuscarImageIndex(elemento.Ico16ConFondoTransparente())
        End Function

        ''' <summary>
        ''' A null bitmap is replaced by a blank 16x16 one. Only the 16 diagonal pixels form the
        ''' key, so icons that match along the diagonal share the first stored image.
        ''' </summary>
        Private Function BuscarImageIndex(ByVal bmp As Bitmap) As Integer
            If bmp Is Nothing Then bmp = New Bitmap(16, 16)
            Dim clave As Integer = 0
            For i As Integer = 0 To 15
                ' CLng keeps the multiplication from overflowing before the modulo. At i = 0 the
                ' previous key is multiplied by zero. If every diagonal pixel had ARGB value 1,
                ' the key would go 1, 2, 5, 16, 65 over the first five steps. Negative ARGB values
                ' can give negative keys, because Mod keeps the sign of the dividend.
                clave = CInt((CLng(clave) * i + bmp.GetPixel(i, i).ToArgb()) Mod 100000)
            Next
            ' A new key appends the bitmap and stores its position, which is the last index of the
            ' list.
            If Not DicIconos.ContainsKey(clave) Then
                ImageList16().Images.Add(bmp)
                DicIconos.Add(clave, ImageList16().Images.Count - 1)
            End If
            Return DicIconos(clave)
        End Function
    End Class

    ''' <summary>
    ''' Typed UI wrapper for the security element. The attribute registers it as the UI of the
    ''' Seguridad base type, and ElementoInicializado builds it directly for that type.
    ''' </summary>
    <Global.Sydadex.BI.Core.AttMetaClase(Core.TiposBase.Seguridad)> _
    Class UISeguridad : Inherits UIBase

        Public Function Seguridad() As BI.Repositorio.Seguridad
            Return CType(Me.Base(), BI.Repositorio.Seguridad)
        End Function

        Sub New(ByVal miBase As BI.Repositorio.Seguridad)
            MyBase.New(miBase)
        End Sub


    End Class

End Namespace
