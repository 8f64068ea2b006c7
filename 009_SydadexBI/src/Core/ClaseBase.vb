' Models one node of a tree of elements. Each node is either backed by a DataRow of the Repo's
' dataset or is a folder with no row, and the Repo itself sits at the root as the node with no
' parent. The constructor takes the node's type from its AttMetaClase attribute, links the node to
' its parent and registers it with the Repo. Children are loaded lazily: LeeHijos reads child rows
' through the relation to TablaHijos and builds each one with the overridable NewClaseHija, and
' each built child adds itself to its parent. Moving, copying, pasting and importing rewrite
' parent-key and POSICION columns and then re-sort through the Repo's sorter. Freezing and access
' profiles are resolved by walking up the Padre chain, and events report each change.
Imports System.IO
Imports Sydadex.Framework

Namespace Core
    Public Class ClaseBase
        Private _ContadorInstancias As New Sydadex.Framework.General.ContadorInstancias(Me)
        Private _Repo As Repositorio.Repo
        Private _Tipo As TiposBase
        Private _Padre As ClaseBase
        Private _UI As IUIBase
        ''' <summary>
        ''' Set by DefineHijos when the child table is this element's own table. It lets
        ''' BuscaDescendiente keep searching below a row of the searched table whose id did not
        ''' match.
        ''' </summary>
        Private EsElementoAutoRelacion As Boolean
        Private _Hijos As New List(Of ClaseBase)
        ''' <summary>
        ''' True once the children are loaded or one was added. Setting it back to False while
        ''' children are held clears them (see the HaLeidoHijos setter), so the next Hijos() reloads
        ''' them from the dataset.
        ''' </summary>
        Private _HaLeidoHijos As Boolean = False
        Private _TablasPosponiblesLeidas As Boolean
        Private leyendo As Boolean = False
        Private _HaSidoBorrado As Boolean = False
        Private _Nombre As String = ""
        Private _DataRow As DataRow
        Private _OrdenarHijosAlfabeticamente As Boolean
        ''' <summary>
        ''' Position used when the row has no POSICION column. -10 marks a position never assigned,
        ''' and LeeHijos leaves children with that value untouched.
        ''' </summary>
        Private _PosicionValue As Integer = -10
        ''' <summary>
        ''' Table whose rows become this element's children. It is set by DefineHijos and stays
        ''' Nothing for elements that cannot hold child rows.
        ''' </summary>
        Private TablaHijos As DataTable
        ''' <summary>
        ''' Cache for DataRelation(): the relation from the row table of ElementoId to TablaHijos.
        ''' </summary>
        Private _DataRelation As DataRelation
        Private _Ico16 As System.Drawing.Bitmap

        Public Sub New(ByVal miPadre As ClaseBase)
            Me.New(miPadre, Nothing)
        End Sub

        ''' <summary>
        ''' The subclass must carry AttMetaClase, or GetValue(0) throws. With no parent, Me must
        ''' itself be a Repo, or the CType fails. The order matters: SetDataRow runs before the
        ''' parent registers the child, so the count the parent holds at that moment gives the new
        ''' element's slot.
        ''' </summary>
        Public Sub New(ByVal miPadre As ClaseBase, ByVal miDataRow As DataRow)
            Me.OrdenarHijosAlfabeticamente = True

            Dim att As AttMetaClase = CType(Me.GetType.GetCustomAttributes(GetType(AttMetaClase), False).GetValue(0), AttMetaClase)
            _Tipo = att.TipoBase

            _Padre = miPadre
            ' The root element is its own Repo; every other element shares its parent's Repo, so
            ' all nodes of one tree see the same dataset.
            If miPadre Is Nothing Then
                _Repo = CType(Me, Repositorio.Repo)
            Else
                _Repo = miPadre.Repo
                Me.SetDataRow(miDataRow)
            End If

            ' Registration adds the element to the parent's list and marks the parent's children
            ' as read, so a parent that is still loading keeps receiving rows through this call.
            If Not Me.Padre Is Nothing Then Me.Padre.NuevoElementoHijo(Me)
            ' ActualizarCongelacion runs last because it needs Repo and DataRow already set, and
            ' it may update the icon and raise CongelacionCambiado.
            Me.Repo.InicializarElemento(Me)
            Me.ActualizarCongelacion()
        End Sub

        Public Overridable Sub MostrarAyuda()
            ' Descripcion returns "" when there is no row or no DESCRIPCION column, so such
            ' elements show the fallback message.
            If Not String.IsNullOrEmpty(Me.Descripcion.Trim()) Then
                BoxBI.MensajeInfo(Me.Descripcion.Trim)
            Else
                BoxBI.MensajeInfo("No existe ninguna información de ayuda asociada a este elemento.")
            End If
        End Sub


        ''***************************************
        ''* CÓDIGO lógico
        ''***************************************
        Public Function Repo() As Repositorio.Repo
            Return _Repo
        End Function

        ''***************************************
        ''* NUEVO HIJO
        ''***************************************
        Public Event NuevoHijo As EventHandler(Of SydadexNuevoHijoEventArgs)
        ''' <summary>
        ''' A folder child (no DataRow) goes through ListaHijos, which first runs the lazy load so
        ''' that existing rows are not skipped. A row child is added straight to _Hijos, because it
        ''' usually arrives from inside that load. Marking the children as read afterwards stops a
        ''' later Hijos() from loading them again and adding duplicates.
        ''' </summary>
        Private Sub NuevoElementoHijo(ByVal h As ClaseBase)
            If h.DataRow Is Nothing Then
                Me.ListaHijos.Add(h)
            Else
                _Hijos.Add(h)
            End If
            Me.HaLeidoHijos = True

            RaiseEvent NuevoHijo(Me, SydadexNuevoHijoEventArgs.Create(h))
        End Sub

        ''***************************************
        ''* HERMANOS
        ''***************************************
        Public Function Hermanos() As IEnumerable(Of ClaseBase)
            ' The result includes Me, since Me is among its parent's children. Calling this on the
            ' root fails because Padre is Nothing.
            Return Me.Padre.Hijos.Where(Function(b) b.Tipo() = Me.Tipo()).ToList
        End Function


        ''***************************************
        ''* TIPO
        ''***************************************
        Public Function Tipo() As TiposBase
            Return _Tipo
        End Function


        ''***************************************
        ''* BUSCA DESCENDIENTE
        ''***************************************
        Public Function Padre() As ClaseBase
            Return _Padre
        End Function

        ''' <summary>
        ''' True when, per Repo.TablasPadreDe, t has as a parent table either this element's row
        ''' table or its child table, so rows of t can hang below this element. A Databases node
        ''' always answers False, which stops searches from entering it.
        ''' </summary>
        Private Function PuedeSerDescendienteMio(ByVal t As DataTable) As Boolean
            If Me.Tipo = TiposBase.Databases Then
                Return False
            ElseIf Not Me.DataRow Is Nothing AndAlso Me.Repo.TablasPadreDe(t).Contains(Me.DataRow.Table) Then
                Return True
            ElseIf Not Me.TablaHijos Is Nothing AndAlso Me.Repo.TablasPadreDe(t).Contains(Me.TablaHijos) Then
                Return True
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' Depth-first search for the element of table t with the given id. A row of t that does
        ''' not match ends the branch, unless the element is self-related (a tree inside one table),
        ''' in which case its children are searched too. Children are entered when they can hold t,
        ''' or when they are plain folders with neither row nor child table. A deleted match is
        ''' skipped and the search goes on with the next child.
        ''' </summary>
        Protected Function BuscaDescendiente(ByVal id As Integer, ByVal t As DataTable) As ClaseBase
            If Me.Tipo = TiposBase.Databases Then Return Nothing

            '' 1. Comprueba el padre
            If (Not Me.DataRow Is Nothing) AndAlso (Me.DataRow.Table Is t) Then
                If Me.Id() = id Then
                    Return Me
                ElseIf Not Me.EsElementoAutoRelacion Then
                    Return Nothing
                End If
            End If

            '' 2. Comprueba los hijos
            For Each h As ClaseBase In Me.Hijos
                ' Folders with no row and no child table can group any kind of element, so they
                ' are always searched.
                If h.PuedeSerDescendienteMio(t) Or (h.DataRow Is Nothing And h.TablaHijos Is Nothing) Then
                    Dim x As ClaseBase = h.BuscaDescendiente(id, t)
                    If Not x Is Nothing Then
                        If Not x.HaSidoBorrado Then Return x
                    End If
                End If
            Next

            ' 3. Devuelve nothing
            Return Nothing
        End Function

        ''' <summary>
        ''' Searches from the given starting element; with no starting element there is nothing to
        ''' search and the result is Nothing.
        ''' </summary>
        Protected Function BuscarPrimo(ByVal tioAbuelo As ClaseBase, ByVal id As Integer, ByVal t As DataTable) As ClaseBase
            If Not tioAbuelo Is Nothing Then
                Return tioAbuelo.BuscarPrimo(id, t)
            Else
                Return Nothing
            End If
        End Function

        ''' <summary>
        ''' Busca un elemento "primo" en mi árbol genealógico
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks>
        ''' Busco primos en la genealogía inversa primero. Si nadie lo encuentra de esa forma, busco en la genealogía directa.
        ''' De esta forma, en una relación de parentesco M:M entre la misma tabla ID_PADRE activo no supondrá que se busque por
        ''' los hijos de los primos por ID_PADRE, lo que llevaría a resultados poco deseables.
        ''' 21/05/08: Se optimiza la función para no buscar por inverso si el padre es del tipo de la tabla  
        ''' </remarks>
        Protected Function BuscarPrimo(ByVal id As Integer, ByVal t As DataTable) As ClaseBase
            '' 1. Uso el diccionario de elementos
            If Me.Repo.DicElementos.ContainsKey(id) Then
                ' Fast path: a Repo dictionary entry is used only when it is not deleted and
                ' belongs to table t. Any other entry falls through to the tree walk below, which
                ' climbs to a suitable ancestor and searches down from it.
                Dim x As ClaseBase = Me.Repo.DicElementos(id)
                If Not x.HaSidoBorrado AndAlso x.DataRow.Table Is t Then
                    Return x
                End If
            End If

            '' 2. Busco por el lado de la generación paterna
            Dim m As ClaseBase = Me
            ' The walk climbs until it reaches an ancestor whose table, or child table, is t or
            ' a table above it, and which is not itself a row of t. Such an ancestor must exist,
            ' because the root's Padre is Nothing.
            Do While Not m.PuedeSerDescendienteMio(t) Or (Not m.DataRow Is Nothing AndAlso m.DataRow.Table Is t)
                m = m.Padre
            Loop

            ' Searching downward from that ancestor finds t's rows among siblings and cousins, not
            ' only below Me.
            Return m.BuscaDescendiente(id, t)
        End Function

        ''***************************************
        ''* NUEVO HIJO ELEMENTO
        ''***************************************
        <System.ComponentModel.Browsable(False)> _
        Public Property UI() As IUIBase
            Get
                Return Me._UI
            End Get
            Set(ByVal value As IUIBase)
                Me._UI = value
            End Set
        End Property

        ''' <summary>
        ''' Hook that builds the child element for a row; the base returns Nothing. Subclasses
        ''' construct the child with Me as parent, and that constructor adds the child to Me.
        ''' LeeHijos, CopiarElemento and ImportarElemento all rely on this.
        ''' </summary>
        Protected Overridable Function NewClaseHija(ByVal dr As DataRow) As ClaseBase
            Return Nothing
        End Function


        ''***************************************
        ''* HIJOS
        ''***************************************
        Public Event HijosDefinidos As EventHandler
        ''' <summary>
        ''' Resets the read flag, so loaded children are dropped and ResetElement is raised. The
        ''' next Hijos() then reloads from the new table.
        ''' </summary>
        Friend Sub DefineHijos(ByVal miDt As DataTable)
            Me.TablaHijos = miDt

            Me.HaLeidoHijos = False
            ' A row added in this session cannot have rows waiting on the server. If it has no
            ' in-memory child rows in any relation, it is marked as read, and both the load and
            ' the download are skipped.
            If Me.DataRow IsNot Nothing AndAlso Me.DataRow.RowState = DataRowState.Added Then
                Dim tieneHijos As Boolean = False
                For Each cr As Object In Me.DataRow.Table.ChildRelations
                    Dim dr() As DataRow = Me.DataRow.GetChildRows(cr)
                    tieneHijos = tieneHijos Or dr.Count() <> 0
                Next
                If Not tieneHijos Then Me.HaLeidoHijos = True
            End If

            If Not Me.DataRow() Is Nothing AndAlso miDt Is Me.DataRow.Table Then
                Me.EsElementoAutoRelacion = True
            End If

            RaiseEvent HijosDefinidos(Me, EventArgs.Empty)
        End Sub

        ''' <summary>
        ''' Recurses over loaded children only, using _Hijos directly so that no lazy load is
        ''' started. ToArray takes a snapshot before recursing.
        ''' </summary>
        Public Sub VerificarNoExistenHijosBorrados()
            For Each e As ClaseBase In Me._Hijos.ToArray
                e.VerificarNoExistenHijosBorrados()
            Next
        End Sub

        ''' <summary>
        ''' Triggers the lazy load, then drops children flagged as deleted. The live list is
        ''' returned, so callers that delete while iterating take a copy first, as EliminaHijos
        ''' does.
        ''' </summary>
        Public Function Hijos() As IEnumerable(Of ClaseBase)
            If Not Me.HaLeidoHijos Then Me.LeeHijos()
            Me._Hijos.Where(Function(h As ClaseBase) h.HaSidoBorrado).ToList.ForEach(Sub(h As ClaseBase) Me._Hijos.Remove(h))

            Return Me._Hijos
        End Function

        ''' <summary>
        ''' Unlike Hijos(), this leaves deleted children in the list. LeeHijos returns at once when
        ''' the children are already read.
        ''' </summary>
        Private Function ListaHijos() As List(Of ClaseBase)
            Me.LeeHijos()
            Return Me._Hijos
        End Function

        Public Function TieneHijos() As Boolean
            Return Me.Hijos.Count() <> 0
        End Function


        ''***************************************
        ''* GET SIGUIENTE HERMANO
        ''***************************************
        Public Function SiguienteHermano() As ClaseBase
            ' Posicion is 1-based, so used as a 0-based index it points at the next sibling. For
            ' example, the third of five children has Posicion 3, and Hijos(3) is the fourth
            ' child. For the last child, 5 equals the count, so the result is Nothing.
            Dim indice As Integer = Me.Posicion

            If indice = Me.Padre.Hijos.Count() Then
                Return Nothing
            Else
                Return Me.Padre.Hijos(indice)
            End If
        End Function

        ''***************************************
        ''* RESET ELEMENT
        ''***************************************
        Public Event ResetElement As EventHandler
        ''' <summary>
        ''' The reset happens only on a change from read-with-children to unread. ResetElement is
        ''' raised before the clear, so handlers still see the old children. Setting True never
        ''' clears anything.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public Property HaLeidoHijos() As Boolean
            Get
                Return Me._HaLeidoHijos
            End Get
            Set(ByVal value As Boolean)
                Dim hayHijos As Boolean = _HaLeidoHijos AndAlso Me._Hijos.Count <> 0
                Me._HaLeidoHijos = value
                If hayHijos And Not value Then
                    RaiseEvent ResetElement(Me, EventArgs.Empty)
                    Me._Hijos.Clear()
                End If
            End Set
        End Property

        ''' <summary>
        ''' Names of the tables whose rows are downloaded only on demand. Nothing means this element
        ''' defines none, and DownloadRegistrosHijos then asks the element's parent.
        ''' </summary>
        Protected Overridable Function TablasPosponibles() As IEnumerable(Of String)
            Return Nothing
        End Function

        ''' <summary>
        ''' Kept on the element that defines the tables, so the download happens once for that
        ''' element and the whole subtree below it.
        ''' </summary>
        Friend Property TablasPosponiblesLeidas() As Boolean
            Get
                Return _TablasPosponiblesLeidas
            End Get
            Set(ByVal value As Boolean)
                _TablasPosponiblesLeidas = value
            End Set
        End Property

        ''' <summary>
        ''' Climbs from Me to the first element (Me included) whose TablasPosponibles is not
        ''' Nothing. Such an element must exist, or o.Padre becomes Nothing and the walk fails.
        ''' TablaHijos must be set, which LeeHijos ensures before calling this.
        ''' </summary>
        Public Sub DownloadRegistrosHijos()
            '' Busco a alguno de mis ascendientes que tenga parada de vegetación para ver si puede tener definidas las tablas posponibles
            Dim o As ClaseBase = Me
            Dim tablas As IEnumerable(Of String) = o.TablasPosponibles
            Do Until Not tablas Is Nothing
                o = o.Padre
                tablas = o.TablasPosponibles
            Loop

            ' Downloads only when this element's child table is one of the deferred tables and
            ' that element has not downloaded yet. BI_PERMISOS comes along so that access profiles
            ' cover the new rows.
            If Not o.TablasPosponiblesLeidas AndAlso tablas.Contains(Me.TablaHijos.TableName) Then
                '' Añado a las tablas ya conocidas, las de permisos
                tablas = tablas.Union(New String() {Repo.Ds.BI_PERMISOS.TableName})

                Repo.DownloadRegistros(o.RowID, tablas)
                o.TablasPosponiblesLeidas = True
            End If
        End Sub

        ''' <summary>
        ''' The load is skipped for rows added locally and for local Repos. Otherwise deferred rows
        ''' are downloaded first, so GetChildRows sees them. RowID is this element's row, or the
        ''' nearest ancestor's row for a folder. The read flag is set even when there is no child
        ''' table, so childless nodes never retry.
        ''' </summary>
        Protected Overridable Sub LeeHijos()
            If Not Me.HaLeidoHijos Then
                Me.leyendo = True

                If Not Me.TablaHijos Is Nothing Then
                    '' Intento obtener los registros pendientes de cargar en las tablas posponibles
                    If Me.RowID.RowState <> DataRowState.Added AndAlso Not Me.Repo.EsLocal Then Me.DownloadRegistrosHijos()

                    '' Leo los hijos
                    Dim dr() As DataRow = Me.RowID.GetChildRows(Me.DataRelation)
                    For Each r As DataRow In dr
                        ' The return value is not needed: the child's constructor already added it
                        ' to Me._Hijos.
                        Me.NewClaseHija(r)
                    Next
                    '' Ordeno los hijos
                    Me.OrdenarHijos()
                End If

                '' Marco como leído
                Me.HaLeidoHijos = True

                '' devuelvo los hijos
                Me.leyendo = False

                ' The read flag is already set, so Hijos() here only prunes deleted children. Each
                ' child whose value is not -10 is renumbered to its 1-based place after sorting;
                ' for example, a child sorted to the front gets 1. Children with no POSICION
                ' column and no stored position keep -10.
                For Each h As ClaseBase In Me.Hijos
                    If h.PosicionValue <> -10 Then h.PosicionValue = h.Posicion
                Next
            End If
        End Sub

        ''' <summary>
        ''' Uses the relation when one exists; otherwise it counts children, which may start a load.
        ''' </summary>
        Public Overridable Function PuedeTenerHijos() As Boolean
            Return (Not Me.DataRelation Is Nothing) OrElse Me.Hijos.Count <> 0
        End Function

        ''' <summary>
        ''' Returns the nearest element of type t, Me included, or Nothing if there is none up to
        ''' the root.
        ''' </summary>
        Protected Function Ascendiente(ByVal t As TiposBase) As ClaseBase
            Dim o As ClaseBase = Me
            Do While Not o Is Nothing
                If o.Tipo = t Then
                    Return o
                Else
                    o = o.Padre
                End If
            Loop
            Return Nothing
        End Function

        ''' <summary>
        ''' Forces the whole subtree to load, since Hijos() loads each level before recursing.
        ''' </summary>
        Public Overridable Sub LeeDescendientes()
            For Each h As ClaseBase In Me.Hijos()
                h.LeeDescendientes()
            Next
        End Sub

        ''' <summary>
        ''' A copy is iterated because each EliminaElemento removes the child from this list.
        ''' </summary>
        Public Sub EliminaHijos()
            For Each h As ClaseBase In Me.Hijos.ToArray
                h.EliminaElemento()
            Next
        End Sub

        Public Function EsDescendienteMio(ByVal item As ClaseBase) As Boolean
            ' The walk stops at the Repo. The result is True only if Me was passed on
            ' the way.
            Do Until item Is Me Or item.Tipo = TiposBase.Repo
                item = item.Padre
            Loop
            Return item Is Me
        End Function

        ''' <summary>
        ''' Pre-order list of the loaded subtree. Databases children are listed but not expanded.
        ''' </summary>
        Private Function Descendientes() As IEnumerable(Of ClaseBase)
            Dim lista As New List(Of ClaseBase)
            For Each h As ClaseBase In Me.Hijos
                lista.Add(h)
                If Not h.Tipo = TiposBase.Databases Then lista.AddRange(h.Descendientes)
            Next
            Return lista
        End Function

        ''' <summary>
        ''' Follows only chains of type t. A child of another type ends the descent, even if deeper
        ''' elements have type t.
        ''' </summary>
        Protected Function DescendientesTipo(ByVal t As TiposBase) As IEnumerable(Of ClaseBase)
            Dim l As New List(Of ClaseBase)
            For Each h As ClaseBase In Me.Hijos
                If h.Tipo = t Then
                    l.Add(h)
                    l.AddRange(h.DescendientesTipo(t))
                End If
            Next
            Return l
        End Function


        ''***************************************
        ''* ACCIONES SOBRE EL ÁRBOL (drag to ui etc)
        ''***************************************
        Public Overridable Function AdmiteDrag() As Boolean
            ' Only row-backed elements can be dragged; folders cannot.
            Return (Not Me.DataRow Is Nothing)
        End Function


        Public Overridable Function AdmiteDrop() As Boolean
            ' A drop is possible on a positioned row (as a sibling) or on an element with a child
            ' table (as a child). Whether a given element is admitted is decided by AdmiteElDrop.
            Return (Not Me.PosicionColumn Is Nothing Or Not Me.TablaHijos Is Nothing)
        End Function

        Public Overridable Function AdmiteDropCopy() As Boolean
            Return False
        End Function

        ''' <summary>
        ''' A child is admitted only when it is row-backed, the connected user has ControlTotal on
        ''' Me, and its row belongs to TablaHijos.
        ''' </summary>
        Default Public Overridable ReadOnly Property AdmiteElHijo(ByVal h As ClaseBase) As Boolean
            Get
                If h Is Nothing Then Throw New Sydadex.Framework.General.SydadexArgumentoNulo("h")

                If h.DataRow() Is Nothing Or (Not Me.Perfil() = Aplicaciones.PerfilesPredeterminados.ControlTotal) Then
                    Return False
                Else
                    Return Me.TablaHijos Is h.DataRow.Table
                End If
            End Get
        End Property

        Public Overridable ReadOnly Property AdmiteElDrop(ByVal h As ClaseBase) As Boolean
            Get
                If h Is Nothing Then Throw New Sydadex.Framework.General.SydadexArgumentoNulo("h")

                ' The element is accepted either as a child or as a sibling. The root has no
                ' parent, so it only accepts children.
                Return (Me.AdmiteElHijo(h) OrElse (Not Me.Padre Is Nothing AndAlso Me.AdmiteElHermano(h)))
            End Get
        End Property

        Public ReadOnly Property AdmiteElHermano(ByVal h As ClaseBase) As Boolean
            Get
                If h Is Nothing Then Throw New Sydadex.Framework.General.SydadexArgumentoNulo("h")

                ' A sibling is accepted when the parent would accept it as a child and it has the
                ' same Tipo as Me.
                Return (Me.Padre.AdmiteElHijo(h) And h.Tipo = Me.Tipo)
            End Get
        End Property

        ''' <summary>
        ''' Hook called when a drop is accepted; the base does nothing.
        ''' </summary>
        Public Overridable Sub ElementoDrop(ByVal o As ClaseBase)

        End Sub

        ''' <summary>The element a drag carries, whatever its type's format; Nothing when it carries none.</summary>
        Private Shared Function ElementoArrastrado(ByVal e As DragEventArgs) As ClaseBase
            ' Each data format is tried in turn, and the first one holding a ClaseBase wins, so
            ' subclasses are found whatever format name they were stored under.
            Return e.Data.GetFormats.Select(Function(f) TryCast(e.Data.GetData(f), ClaseBase)).FirstOrDefault(Function(b) b IsNot Nothing)
        End Function

        ''' <summary>A list showing this element's children: a drag over it may move what this element admits.</summary>
        Public Sub Elemento_DragOver(ByVal sender As Object, ByVal e As DragEventArgs)
            ' Shows Move only for an element this one admits; anything else shows no drop.
            Dim h = ElementoArrastrado(e)
            e.Effect = If(h IsNot Nothing AndAlso AdmiteElDrop(h), DragDropEffects.Move, DragDropEffects.None)
        End Sub

        ''' <summary>
        ''' The same admission test is applied again before ElementoDrop acts.
        ''' </summary>
        Public Sub Elemento_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs)
            Dim h = ElementoArrastrado(e)
            If h IsNot Nothing AndAlso AdmiteElDrop(h) Then ElementoDrop(h)
        End Sub

        ''***************************************
        ''* ELEMENTO ELIMINADO
        ''***************************************
        Public Event ElementoEliminado As EventHandler(Of SydadexEmptyEventArgs)
        Public Event DescripcionCambiada As EventHandler(Of SydadexEmptyEventArgs)
        Public Event AntesDeEliminarElemento As EventHandler(Of SydadexAntesEventArgs)

        ''' <summary>
        ''' Handlers of AntesDeEliminarElemento can cancel the whole deletion. Databases,
        ''' DatabaseReal and TablaReal nodes do not delete their children. _Padre is cleared before
        ''' the events fire, but the old parent is kept so that HijoEliminado can still reach it.
        ''' The Repo check runs even when the deletion is cancelled.
        ''' </summary>
        Public Sub EliminaElemento()
            Dim myEvent As New SydadexAntesEventArgs
            RaiseEvent AntesDeEliminarElemento(Me, myEvent)

            If Not myEvent.Cancelado Then
                If Not Me.Tipo() = TiposBase.Databases And Not Me.Tipo() = TiposBase.DatabaseReal And Not Me.Tipo() = TiposBase.TablaReal Then
                    Me.EliminaHijos()
                End If

                Dim miPadre As ClaseBase = Nothing

                '' Elimino el dataRow
                If Not Me.DataRow Is Nothing Then
                    ' Delete detaches a row that is still Added and marks any other row as Deleted
                    ' until changes are accepted.
                    Me.DataRow.Delete()
                End If

                '' Disparo el evento de la eliminación
                If Not Me.Padre Is Nothing Then
                    ' The parent's list is edited only when already loaded, so deleting a child
                    ' never triggers a load.
                    If Me.Padre.HaLeidoHijos Then Me.Padre.ListaHijos.Remove(Me)
                    miPadre = Me.Padre
                    Me._Padre = Nothing
                End If

                ' The flag makes Hijos(), BuscaDescendiente and BuscarPrimo skip this element from
                ' now on.
                Me._HaSidoBorrado = True
                RaiseEvent ElementoEliminado(Me, SydadexEmptyEventArgs.Empty)

                If Not miPadre Is Nothing Then miPadre.HijoEliminado()
            End If

            Me.Repo.VerificarNoExistenHijosBorrados()

        End Sub

        Public Function HaSidoBorrado() As Boolean
            Return Me._HaSidoBorrado
        End Function

        Public Event HijoEliminadoEvent As EventHandler
        ''' <summary>
        ''' Raised on the former parent after the child's own ElementoEliminado, once the child has
        ''' left the parent's list.
        ''' </summary>
        Public Overridable Sub HijoEliminado()
            RaiseEvent HijoEliminadoEvent(Me, EventArgs.Empty)
        End Sub

        ''***************************************
        ''* COPIAR ELEMENTO
        ''***************************************
        Public Sub CopiarElemento(ByVal destino As ClaseBase, ByVal comoHijo As Boolean)
            ' Copies Me's row into the same table under a new id from Repo.NuevoId. With comoHijo,
            ' destino builds the copy and it is appended as destino's last child. Otherwise
            ' destino's parent builds it and it is placed right after destino. Children are then
            ' copied recursively under the copy. Me must be row-backed, and copying onto itself
            ' does nothing.
            If destino Is Nothing Then Throw New Sydadex.Framework.General.SydadexArgumentoNulo("destino")

            If Not Me Is destino Then
                ' Destino's children are loaded first: creating the copy marks destino's list as
                ' read, which would otherwise stop its existing rows from ever loading.
                destino.LeeHijos()

                '' La copia se aplica sobre la misma tabla, sea subconto,ejercicio, etc
                Dim dt As DataTable = Me.DataRow.Table
                Dim newDr As DataRow = dt.NewRow
                Dim newId As Integer = Me.Repo.NuevoId

                For Each c As DataColumn In dt.Columns
                    ' Only the first key column gets the new id. The other columns, parent keys
                    ' included, are copied as they are, and the following move rewrites the parent
                    ' keys and the position.
                    If c Is Me.ColumnaPK Then
                        newDr(c) = newId
                    Else
                        newDr(c) = Me.DataRow(c)
                    End If
                Next

                dt.Rows.Add(newDr)

                Dim newElem As ClaseBase
                If comoHijo Then
                    '' Meto a mi hermano
                    newElem = destino.NewClaseHija(newDr)
                    newElem.MoverComoHijoDe(destino)
                Else
                    newElem = destino.Padre.NewClaseHija(newDr)
                    newElem.MoverDespuesDe(destino)
                End If

                Dim Cont As Integer = 0
                For Each h As ClaseBase In Me.Hijos
                    Cont += 1
                    If h.DataRow Is Nothing Then
                        ' Looping para las tuplas
                        For Each tupla As ClaseBase In h.Hijos
                            ' A folder child has no row, so its own children are copied into the
                            ' copy's folder at the same place. For example, the source's second
                            ' child (Cont 2) maps to newElem.Hijos(1). This relies on the copy
                            ' producing its folder children in the same order.
                            tupla.CopiarElemento(newElem.Hijos(Cont - 1), True)
                        Next
                    Else
                        h.CopiarElemento(newElem, True)
                    End If
                Next
            End If
        End Sub

#Region " Utilidades Copiar y Mover árbol "
        ''' <summary>
        ''' Where MoverElemento places an element: before or after a sibling, at the end of a
        ''' parent's children (Final), or as a child (turned into Final on the new parent).
        ''' </summary>
        Private Enum PosicionImportacion
            Antes
            Despues
            Final
            ComoHijo
        End Enum

        ''***************************************
        ''* MOVER DESPUES DE
        ''***************************************
        Public Sub MoverDespuesDe(ByVal hermano As ClaseBase)
            Me.MoverElemento(hermano, PosicionImportacion.Despues)
        End Sub

        ''***************************************
        ''* MOVER ANTES DE
        ''***************************************
        Public Sub MoverAntesDe(ByVal hermano As ClaseBase)
            Me.MoverElemento(hermano, PosicionImportacion.Antes)
        End Sub

        ''***************************************
        ''* MOVER COMO HIJO
        ''***************************************
        Public Sub MoverComoHijoDe(ByVal padre As ClaseBase)
            Me.MoverElemento(padre, PosicionImportacion.ComoHijo)
        End Sub

        ''***************************************
        ''* MOVER COMO HERMANO
        ''***************************************
        Public Sub MoverComoHermanoDe(ByVal hermano As ClaseBase)
            ' The element is first appended as a child of hermano's parent, which rewrites its
            ' parent key, and then placed right after hermano.
            If hermano Is Nothing Then Throw New Sydadex.Framework.General.SydadexArgumentoNulo("hermano")

            Me.MoverComoHijoDe(hermano.Padre)
            Me.MoverDespuesDe(hermano)
        End Sub
#End Region

        ''***************************************
        ''* MOVER ELEMENTO
        ''***************************************
        Private Sub OrdenarHijos()
            '' Ordena los hijos
            Me._Hijos.Sort(Me.Repo.BingoBaseSorter)
        End Sub
        Public Event ElementoMovido As EventHandler(Of SydadexEmptyEventArgs)

        ''' <summary>
        ''' ComoHijo makes Destino receive Me at the end of its children. The other positions make
        ''' Destino's parent receive Me before or after Destino. ElementoMovido fires only when
        ''' something was moved; moving onto itself only runs the Repo check.
        ''' </summary>
        Private Sub MoverElemento(ByVal Destino As ClaseBase, ByVal pos As PosicionImportacion)
            If Not Me Is Destino Then
                If pos = PosicionImportacion.ComoHijo Then
                    '' Meto como hijo al destino
                    Destino.MoverElemento(Me, Nothing, PosicionImportacion.Final)
                Else
                    '' Meto al hermano
                    Destino.Padre.MoverElemento(Me, Destino, pos)
                End If

                RaiseEvent ElementoMovido(Me, SydadexEmptyEventArgs.Empty)
            End If

            Me.Repo.VerificarNoExistenHijosBorrados()
        End Sub

        ''' <summary>
        ''' Renumbers the row-backed children from 1, skipping e, and gives e the slot before or
        ''' after Destino. Folder children get no number. For example, children A,B,C with C moved
        ''' before B become A=1, C=2, B=3. For Final, e takes the next number after all the others:
        ''' A,B plus a new e gives e=3. Afterwards the list is re-sorted by the Repo's sorter.
        ''' </summary>
        Private Sub MoverElemento(ByVal e As ClaseBase, ByVal Destino As ClaseBase, ByVal pos As PosicionImportacion)
            Dim cont As Integer = 1

            '' Asigno la posición del elemento
            For Each h As ClaseBase In Me.Hijos
                If h.DataRow IsNot Nothing And Not h Is e Then
                    If pos = PosicionImportacion.Antes And Destino Is h Then
                        e.PosicionValue = cont
                        cont += 1
                    End If
                    h.PosicionValue = cont
                    cont += 1
                    If pos = PosicionImportacion.Despues And Destino Is h Then
                        e.PosicionValue = cont
                        cont += 1
                    End If
                End If
            Next

            If pos = PosicionImportacion.Final Then
                e.PosicionValue = cont
            End If

            ' For a folder, this is the nearest ancestor's table. Its id is the one e's parent key
            ' must point at.
            Dim dt As DataTable = If(Me.DataRow, Me.PadreRow).Table

            '' Actualizo el ID_PADRE del elemento
            For Each r As DataRelation In e.DataRow.Table.ParentRelations
                Dim col As DataColumn = r.ChildColumns(0)
                If r.ParentTable Is dt Then
                    e.DataRow(col) = Me.Id
                Else
                    e.DataRow(col) = DBNull.Value
                End If
            Next

            '' MOVER EL ELEMENTO EN el DS      
            If Not e.Padre Is Me Then
                e.Padre._Hijos.Remove(e)
                e._Padre = Me
                Me._Hijos.Add(e)
                RaiseEvent NuevoHijo(Me, SydadexNuevoHijoEventArgs.Create(e))
            End If

            '' Reordeno los hijos
            Me.OrdenarHijos()

            Me.Repo.VerificarNoExistenHijosBorrados()
        End Sub


        ''***************************************
        ''* EXPORTAR ELEMENTO
        ''***************************************
        Public Function ExportarElemento() As SydadexService.dsBingo
            ' Builds a standalone dataset from Me, its descendants and related elements
            ' (Familiares), the ancestors of each up to the Repo, and every Tecnologia of the
            ' Repo. Each row-backed element's row is copied. Only the GUID rows of the exported
            ' ids are kept. AcceptChanges leaves every row Unchanged. GUIDs are refreshed before
            ' anything is read.
            Me.Repo.ActualizaGuids()

            Dim newDs As New SydadexService.dsBingo
            Dim ListFamiliar As New List(Of ClaseBase)
            ListFamiliar.AddRange(Me.Familiares)

            '' Añado a cada hijo los padres que le correspondan
            Dim listaElementos As New List(Of ClaseBase)
            ' Each element's ancestors are added right after it, so the importer receives the
            ' chain each element hangs from. Contains prevents duplicates.
            For Each h As ClaseBase In ListFamiliar
                If Not listaElementos.Contains(h) Then
                    listaElementos.Add(h)
                    For Each p As ClaseBase In h.Ascendientes
                        If Not listaElementos.Contains(p) Then
                            listaElementos.Add(p)
                        End If
                    Next
                End If
            Next

            For Each t As Recursos.Tecnologia In Me.Repo.Tecnologias
                If Not listaElementos.Contains(t) Then listaElementos.Add(t)
            Next

            '' Creo la lista de ID_GUID a importar
            Dim idgs As New List(Of Integer)

            '' Importo los datos sin contraints, porque no es verdad que el padre sea cargado antes que sus hijos
            newDs.EnforceConstraints = False

            For Each c As ClaseBase In listaElementos
                If Not c.DataRow Is Nothing Then
                    newDs.Tables.Item(c.DataRow.Table.TableName).ImportRow(c.DataRow)
                    idgs.Add(c.Id)
                End If
            Next

            ' Max needs at least one row-backed element among those exported.
            Dim maxID As Integer = idgs.Select(Function(i As Integer) i).Max
            newDs.EnforceConstraints = True

            '' 10.09.2014----> porque se estaban machacando los datos de otro elemento al cargar los datos del último elemento
            newDs.BI_ID.AddBI_IDRow(maxID + 1000)

            ' Emptied so that only the GUID rows picked below end up in the export.
            newDs.BI_GUIDS.Clear()

            ' CurrentRows leaves out deleted GUID rows, and only rows whose ID_GUID is an exported
            ' id are kept.
            For Each row As DataRow In (From r As Object In New DataView(Me.Repo.Ds.BI_GUIDS, String.Empty, String.Empty, DataViewRowState.CurrentRows) Select r = CType(r, DataRowView) Where idgs.Contains(CType(r.Row("ID_GUID"), Integer)) Select gr = r.Row).ToArray
                newDs.BI_GUIDS.ImportRow(row)
            Next

            newDs.AcceptChanges()

            Return newDs
        End Function

        ''***************************************
        ''* PEGAR
        ''***************************************
        Public Sub Pegar(ByVal e As ClaseBase)
            ' The table is matched by name, not by object, because e may come from another Repo's
            ' dataset. The copy is built by ImportarElemento, and its name gets " (copiado)". Any
            ' other table raises an exception with both types in the message.
            If e Is Nothing Then Throw New ArgumentNullException("e")

            If Not Me.TablaHijos Is Nothing AndAlso Not e.DataRow Is Nothing AndAlso e.DataRow.Table.TableName = Me.TablaHijos.TableName Then
                Dim b As ClaseBase = Me.ImportarElemento(e)
                b.Nombre = b.Nombre & " (copiado)"
                ' Moving it as a child of its parent puts the pasted copy at the end and gives it a
                ' position.
                If Not b.PosicionColumn() Is Nothing Then b.MoverComoHijoDe(b.Padre)
            Else
                Throw New Sydadex.Framework.General.SydadexException(String.Format("No se puede pegar un '{0}' en '{1}'", e.Tipo.ToString, Me.Tipo.ToString))
            End If
        End Sub

        ''***************************************
        ''* IMPORTAR ELEMENTO
        ''***************************************
        Protected Function ImportarElemento(ByVal b As ClaseBase) As ClaseBase
            ' Pass 1 copies the row tree under new ids and records each old id to new id. Pass 2
            ' rewrites references inside the copied rows, which can only be done once every id of
            ' the subtree is known. A folder uses its nearest ancestor's row as the parent row.
            ' The returned element is built by NewClaseHija.
            If b Is Nothing Then Throw New Sydadex.Framework.General.SydadexArgumentoNulo("b")

            If Not Me.Repo.EsLocal Then Me.Repo.ActualizaGuids()

            ' The children are loaded first. Adding the new element marks the list as read.
            Me.LeeHijos()

            Dim dic As New DicImportacion(b.Repo, Me.Repo, True)
            Dim dr As DataRow = If(Me.DataRow, Me.PadreRow)

            Dim newRow As DataRow = Me.ImportarRowPaso1(dic, b.DataRow, dr)
            Me.ImportarRowPaso2(dic, newRow)

            Return Me.NewClaseHija(newRow)
        End Function

        ''' <summary>
        ''' Translates ids from a source Repo to a destination Repo during an import. Ids copied in
        ''' this import come first. Failing that, an id is matched by GUID to the destination
        ''' element sharing it, so references to elements outside the imported subtree can still
        ''' resolve. Duplicate GUIDs in the destination view, or an id added twice, make
        ''' Dictionary.Add throw.
        ''' </summary>
        Private Class DicImportacion
            Private Dic As New Dictionary(Of Integer, Integer)
            Private DicGuid As Dictionary(Of String, Integer)
            Private Origen As Repositorio.Repo
            Private Destino As Repositorio.Repo

            Public Sub New(ByVal RepoOrigen As Repositorio.Repo, ByVal RepoDestino As Repositorio.Repo, ByVal considerarGUIDS As Boolean)
                Me.Origen = RepoOrigen
                Me.Destino = RepoDestino
                If considerarGUIDS Then
                    Me.DicGuid = New Dictionary(Of String, Integer)
                    For Each rv As DataRowView In Me.Destino.Ds.BI_GUIDS.DefaultView
                        Dim r As SydadexService.dsBingo.BI_GUIDSRow = CType(rv.Row, SydadexService.dsBingo.BI_GUIDSRow)
                        Me.DicGuid.Add(r.GUID, r.ID_GUID)
                    Next
                End If
            End Sub

            ''' <summary>
            ''' Besides the id map, a GUID known in the source but absent in the destination gets a
            ''' new GUID row for the new id, so a later import of the same element finds it by GUID.
            ''' </summary>
            Public Sub Add(ByVal idOrigen As Integer, ByVal idDestino As Integer)
                Me.Dic.Add(idOrigen, idDestino)

                If Not Me.DicGuid Is Nothing Then
                    Dim gr As SydadexService.dsBingo.BI_GUIDSRow = Me.Origen.Ds.BI_GUIDS.FindByID_GUID(idOrigen)
                    If Not gr Is Nothing AndAlso Not Me.DicGuid.ContainsKey(gr.GUID) Then
                        Dim grD As SydadexService.dsBingo.BI_GUIDSRow = Me.Destino.Ds.BI_GUIDS.NewBI_GUIDSRow()
                        grD.ID_GUID = idDestino
                        grD.GUID = gr.GUID
                        grD.BORRADO = False
                        Me.Destino.Ds.BI_GUIDS.Rows.Add(grD)
                    End If
                End If
            End Sub

            ''' <summary>
            ''' Returns Object because an id that cannot be resolved becomes DBNull.Value, which
            ''' clears the reference instead of leaving a source id that means nothing in the
            ''' destination.
            ''' </summary>
            Public Function Traducir(ByVal idOrigen As Integer) As Object
                If Me.Dic.ContainsKey(idOrigen) Then
                    Return Me.Dic(idOrigen)
                ElseIf Not Me.DicGuid Is Nothing Then
                    Dim gr As SydadexService.dsBingo.BI_GUIDSRow = Me.Origen.Ds.BI_GUIDS.FindByID_GUID(idOrigen)
                    If Not gr Is Nothing AndAlso Me.DicGuid.ContainsKey(gr.GUID) Then
                        Return Me.DicGuid(gr.GUID)
                    Else
                        Return DBNull.Value
                    End If
                Else
                    Return DBNull.Value
                End If
            End Function

            ''' <summary>
            ''' Only ids copied in this import are replaced, as "[id]" tokens. For example,
            ''' "[12]+[7]" with 12 mapped to 300 and 7 unmapped becomes "[300]+[7]".
            ''' </summary>
            Public Function TraducirFormula(ByVal fOrigen As String) As String
                Dim fDestino As String = fOrigen
                For Each key As Integer In Dic.Keys
                    fDestino = fDestino.Replace("[" & key & "]", "[" & Dic(key) & "]")
                Next
                Return fDestino
            End Function
        End Class

        ''' <summary>
        ''' Applies to the new row and recursively to its child rows. Non-null columns matched by
        ''' the ID_ test that are neither primary nor foreign keys hold references to other elements
        ''' and are translated. The four formula and clause columns get their "[id]" tokens
        ''' replaced.
        ''' </summary>
        Private Sub ImportarRowPaso2(ByVal DicImport As DicImportacion, ByVal r As DataRow)
            Dim fs() As String = {"FORMULA", "FILTRO_POSTCONSULTA", "CLAUSULA_WHERE", "CLAUSULA_SELECT"}
            For Each c As DataColumn In r.Table.Columns
                If c.ColumnName.EmpiezaPor("ID_") AndAlso Not r.IsNull(c) AndAlso Not Sydadex.Framework.General.DatasetQuery.EsColumnaPK(c) And Not Sydadex.Framework.General.DatasetQuery.EsColumnaFK(c) Then
                    Dim nid As Object = DicImport.Traducir(CType(r(c), Integer))
                    r(c) = nid
                End If
                If fs.Contains(c.ColumnName) AndAlso Not r.IsNull(c) Then
                    r(c) = DicImport.TraducirFormula(CStr(r(c)))
                End If
            Next

            For Each relation In r.Table.ChildRelations
                Dim rows() As DataRow = r.GetChildRows(relation)
                For Each r2 As DataRow In rows
                    ImportarRowPaso2(DicImport, r2)
                Next
            Next
        End Sub

        ''' <summary>
        ''' Creates the row in the destination table of the same name. Its parent-key column is the
        ''' single column of the single relation to RowPadre's table; anything else makes Single
        ''' throw. The primary key gets a new id, which is recorded. Other non-key columns are
        ''' copied by name, because the source row may belong to another dataset. Then each child
        ''' row is copied with the new row as its parent.
        ''' </summary>
        Private Function ImportarRowPaso1(ByVal DicImport As DicImportacion, ByVal RowOrigen As DataRow, ByVal RowPadre As DataRow) As DataRow
            Dim t As DataTable = Me.Repo.Ds.Tables(RowOrigen.Table.TableName)
            Dim newRow As DataRow = t.NewRow()

            '' Asigno el id_padre si tiene
            Dim cp As DataColumn = (From rel As DataRelation In newRow.Table.ParentRelations Where rel.ParentTable Is RowPadre.Table Select rel.ChildColumns.Single).Single
            newRow(cp) = Sydadex.Framework.General.DatasetQuery.ObtenerID(RowPadre)

            '' Copio los datos
            For Each ct As DataColumn In t.Columns
                ' Foreign keys are skipped by the copy, so the parent key set above is kept and
                ' any other foreign key is left unset.
                If Sydadex.Framework.General.DatasetQuery.EsColumnaPK(ct) Then
                    newRow(ct) = Me.Repo.NuevoId()
                    DicImport.Add(CType(RowOrigen(ct.ColumnName), Integer), CType(newRow(ct), Integer))
                ElseIf Not Sydadex.Framework.General.DatasetQuery.EsColumnaFK(ct) Then
                    newRow(ct) = RowOrigen(ct.ColumnName)
                End If
            Next
            t.Rows.Add(newRow)

            '' Paso a los hijos
            For Each relation In RowOrigen.Table.ChildRelations
                Dim rows() As DataRow = RowOrigen.GetChildRows(relation)
                For Each r2 As DataRow In rows
                    Me.ImportarRowPaso1(DicImport, r2, newRow)
                Next
            Next
            Return newRow
        End Function

        ''***************************************
        ''* CONGELAR/DESCONGELAR
        ''***************************************    
        Public Event CongelacionCambiado As EventHandler(Of SydadexEmptyEventArgs)

        ''' <summary>
        ''' Compares the element's frozen state (EstaCongelado, inherited from parents unless
        ''' overridden) with what the Repo records for the row. On a mismatch it updates the Repo
        ''' and the icon and raises CongelacionCambiado. Only loaded children are updated; unloaded
        ''' ones are brought in line when their constructors call this.
        ''' </summary>
        Public Sub ActualizarCongelacion()
            Dim seHaCambiado As Boolean = False

            If Not Me.DataRow Is Nothing Then
                If Me.EstaCongelado() <> Me.Repo.EstaCongelada(Me.DataRow) Then
                    If Me.EstaCongelado Then
                        Me.Repo.Congelar(Me.DataRow)
                    Else
                        Me.Repo.Descongelar(Me.DataRow)
                    End If

                    '' Actualizo el icono
                    Me.ActualizarIcono()

                    seHaCambiado = True
                    RaiseEvent CongelacionCambiado(Me, SydadexEmptyEventArgs.Empty())
                End If
            Else
                ' A folder has no row of its own, but its children may, so the change is always
                ' passed down.
                seHaCambiado = True
            End If

            If Me.HaLeidoHijos And seHaCambiado Then
                Me.Hijos.ToList.ForEach(Sub(h As ClaseBase) h.ActualizarCongelacion())
            End If
        End Sub

        Public Function EsHoja() As Boolean
            ' True when the parent is a Paneles element.
            Return TypeOf Me.Padre() Is Aplicaciones.Paneles
        End Function

        Public Overridable Function EstaCongelado() As Boolean
            ' The base inherits the state from the parent and the root is never frozen, so only
            ' overrides can freeze a subtree.
            If Me.Padre Is Nothing Then
                Return False
            Else
                Return Me.Padre.EstaCongelado()
            End If
        End Function

        ''***************************************
        ''* NOMBRE
        ''***************************************    
        <System.ComponentModel.Browsable(False)> _
        <System.ComponentModel.Category("Descripción")> _
        Public Overridable Property Nombre() As String
            Get
                ' Order of precedence: a name stored in the field (folders), "" for other rows
                ' without a DataRow, the NOMBRE column, "(null)" for a null value, and "(Sin
                ' nombre)" when the table has no such column.
                Dim campo As String = "NOMBRE"

                If _Nombre <> "" Then
                    Return _Nombre
                ElseIf Me.DataRow Is Nothing Then
                    Return ""
                ElseIf Me.TieneCampo(campo) Then
                    If Not Me.DataRow.IsNull(campo) Then
                        Return CType(Me.DataRow.Item(campo, DataRowVersion.Current), String)
                    Else
                        Return "(null)"
                    End If
                Else
                    Return "(Sin nombre)"
                End If
            End Get
            Set(ByVal value As String)
                Dim campo As String = "NOMBRE"
                ' A row-backed element whose table lacks NOMBRE drops the value, but
                ' NombreCambiado is still raised.
                If Me.DataRow Is Nothing Then
                    _Nombre = value
                ElseIf Me.TieneCampo(campo) Then
                    Me.DataRow.Item(campo) = value
                End If

                RaiseEvent NombreCambiado(Me, SydadexEmptyEventArgs.Empty)
            End Set
        End Property

        Public Event NombreCambiado As EventHandler(Of SydadexEmptyEventArgs)
        Friend Sub NombreCambiado_Click()
            ' Deleted elements raise nothing. The sort applies to this element's own children, not
            ' to its siblings.
            If Not Me.HaSidoBorrado Then
                RaiseEvent NombreCambiado(Me, SydadexEmptyEventArgs.Empty)
                Me._Hijos.Sort(Me.Repo.BingoBaseSorter)
            End If
        End Sub

        ''***************************************
        ''* ESCARPETA/ELEMENTO
        ''***************************************
        <System.ComponentModel.Browsable(False)> _
        Public Overridable ReadOnly Property EsCarpeta() As Boolean
            Get
                ' Being a folder means having no row. DocFileName, DirectoryUrl and
                ' IconoPredeterminado all depend on this.
                Return Me.DataRow Is Nothing
            End Get
        End Property

        ''***************************************
        ''* GET DATAROW
        ''***************************************
        Public Function DataRow() As DataRow
            Return _DataRow
        End Function


        ''***************************************
        ''* ORDENADOR HIJOS
        ''***************************************
        <System.ComponentModel.Browsable(False)> _
        Public Property OrdenarHijosAlfabeticamente() As Boolean
            Get
                Return Me._OrdenarHijosAlfabeticamente
            End Get
            Set(ByVal value As Boolean)
                Me._OrdenarHijosAlfabeticamente = value
            End Set
        End Property


        ''***************************************
        ''* POSICION
        ''***************************************      
        Protected Sub SetDataRow(ByVal r As DataRow)
            ' When there is a parent, y is the slot the element will take, because the parent adds
            ' it only after this call. With a POSICION column, only the value -1 is replaced; with
            ' 4 siblings it becomes 5. Without the column, the element gets y only under a parent
            ' that does not sort alphabetically.
            Me._DataRow = r
            If Not Me._Padre Is Nothing Then
                Dim x As DataColumn = Me.PosicionColumn
                Dim y As Integer = Me._Padre._Hijos.Count + 1
                If Not x Is Nothing Then
                    If Not Me._DataRow.IsNull(x) AndAlso Me._DataRow(x) = -1 Then Me.PosicionValue = y
                ElseIf Not Me.Padre.OrdenarHijosAlfabeticamente Then
                    Me.PosicionValue = y
                End If
            End If
        End Sub

        ''' <summary>
        ''' 1-based index in the parent's list; an element that is not in the list gets 0. The root
        ''' has no parent, so this fails there.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public Function Posicion() As Integer
            Return Me._Padre._Hijos.IndexOf(Me) + 1
        End Function

        ''' <summary>
        ''' With a POSICION column, a null value reads as 999. Without the column, the value is kept
        ''' in the field. The setter writes only when the value differs.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public Property PosicionValue() As Integer
            Get
                Dim c As DataColumn = Me.PosicionColumn
                If c Is Nothing Then
                    Return Me._PosicionValue
                ElseIf Me.DataRow.IsNull(c) Then
                    Return 999
                Else
                    Return CType(Me.DataRow(c), Integer)
                End If
            End Get
            Set(ByVal value As Integer)
                Dim c As DataColumn = Me.PosicionColumn
                If Not c Is Nothing Then
                    If Me.DataRow.IsNull(c) OrElse Me.DataRow(c) <> value Then Me.DataRow(c) = value
                Else
                    If Me._PosicionValue <> value Then Me._PosicionValue = value
                End If
            End Set
        End Property

        '' 28.09.2014--> Hemos unificado el uso del Columna de Posición. Por ello se usa la higiene de negocio para saber
        '' qué tipo de objeto usar. En el caso de las vistas catalogo no hay beneficio en usar valores de posición.
        '' Cuando se cree un catálogo desde la interfaz sí que sera necesario. En aquel momento desaparecerá esta función
        Friend Function PosicionColumn() As DataColumn
            ' Folders and tables without POSICION have no position column, so their positions live
            ' in the field.
            If Me.DataRow Is Nothing OrElse Not Me.DataRow.Table.Columns.Contains("POSICION") Then
                Return Nothing
            Else
                Return Me.DataRow.Table.Columns("POSICION")
            End If
        End Function

        Private Function TieneCampo(ByVal campo As String) As Boolean
            Return If(Me.DataRow Is Nothing, False, Me.DataRow.Table.Columns.Contains(campo))
        End Function

        Private Function ColumnaPK() As DataColumn
            ' The table must have a primary key, and only its first column is used.
            Return Me.DataRow.Table.PrimaryKey(0)
        End Function

        ''***************************************
        ''* ID_PADRE
        ''***************************************   
        Public Function PadreRow() As DataRow
            ' Nearest row strictly above Me. It fails if no ancestor up to the root has a row.
            If Me.Padre.DataRow IsNot Nothing Then
                Return Me.Padre.DataRow
            Else
                Return Me.Padre.PadreRow
            End If
        End Function

        ''***************************************
        ''* ID_TUPLA
        ''***************************************
        Public Function ElementoId() As ClaseBase
            ' Me when row-backed; otherwise the nearest ancestor that has a row. It fails if none
            ' exists.
            If (DataRow Is Nothing) Then
                Return (Padre.ElementoId())
            Else
                Return (Me)
            End If
        End Function

        Private Function RowID() As DataRow
            Return Me.ElementoId.DataRow
        End Function

        ''' <summary>
        ''' Column 0 of the row is taken as the integer id; a folder reports its parent's id.
        ''' </summary>
        Public Function Id() As Integer
            If Me.DataRow Is Nothing Then
                Return Me.Padre.Id
            Else
                Return CType(Me.DataRow(0), Integer)
            End If
        End Function

        Public Function TablaHijosNewRow() As DataRow
            ' Loads the children first, for the same reason as in CopiarElemento. The row is
            ' returned detached, and the caller adds it.
            Me.LeeHijos()
            Return Me.TablaHijos.NewRow
        End Function

        Public Function TablaHijosRows() As DataRowCollection
            Return Me.TablaHijos.Rows
        End Function

        ''***************************************
        ''* DATA RELATION
        ''***************************************   
        Private Function DataRelation() As DataRelation
            ' The relation is cached once found. If several parent relations of TablaHijos start
            ' at the row table, the last one wins. If none is found, the lookup runs again on each
            ' call.
            If Me._DataRelation Is Nothing Then
                If Not Me.TablaHijos Is Nothing Then
                    Dim tI As DataTable = Me.RowID.Table
                    For Each rI As DataRelation In Me.TablaHijos.ParentRelations
                        If rI.ParentTable Is tI Then
                            Me._DataRelation = rI
                        End If
                    Next
                End If

                '' Comprobación que en la base de datos estamos relacionando solo el campo primary key
                Dim z = (From xx As DataRelation In Me.RowID.Table.ChildRelations Where xx.ChildTable Is Me.TablaHijos Select xx).FirstOrDefault
            End If
            Return Me._DataRelation
        End Function

        <System.ComponentModel.Browsable(False)> _
        <System.ComponentModel.Category("Descripción")> _
        Public Overridable Property Descripcion() As String
            Get
                ' "" when there is no row, no DESCRIPCION column or a null value.
                If Not Me.DataRow Is Nothing Then
                    Dim x As String = "DESCRIPCION"
                    If Me.DataRow.Table.Columns.Contains(x) AndAlso Not Me.DataRow.IsNull(x) Then Return CType(Me.DataRow(x), String)
                End If
                Return ""
            End Get
            Set(ByVal value As String)
                Dim x As String
                If Not Me.DataRow Is Nothing Then
                    x = "DESCRIPCION"
                    ' The event is raised even when no column was written.
                    If Me.DataRow.Table.Columns.Contains(x) Then Me.DataRow(x) = value
                End If

                RaiseEvent DescripcionCambiada(Me, SydadexEmptyEventArgs.Empty)
            End Set
        End Property

        Public ReadOnly Property DocFileName() As String
            Get
                ' Folders map to an index page; other elements map to their name formatted by
                ' Cadena.FormatoUrl plus .html.
                If Me.EsCarpeta Then
                    Return "index.html"
                Else
                    Return Sydadex.Framework.General.Cadena.FormatoUrl(Me.Nombre) & ".html"
                End If
            End Get
        End Property

        Public ReadOnly Property DirectoryUrl() As String
            Get
                Dim localDir As String

                ' Path segments are joined only while the parent has exactly the same runtime
                ' type. For example, folder "A" inside folder "B" of that type gives "B/A/", and a
                ' plain element inside A gives the same path.
                If Me.EsCarpeta Then
                    localDir = Sydadex.Framework.General.Cadena.FormatoUrl(Me.Nombre) & "/"
                Else
                    localDir = String.Empty
                End If

                If (Not Me.Padre Is Nothing) AndAlso (Me.Padre.GetType Is Me.GetType) Then
                    Return Me.Padre.DirectoryUrl & localDir
                Else
                    Return localDir
                End If
            End Get
        End Property


        ''***************************************
        ''* ICONO
        ''***************************************   
        Public Sub ActualizarIcono()
            ' The Ico16 setter raises IconoCambiado only when a different bitmap object is
            ' assigned.
            Me.Ico16 = Me.IconoElemento()
        End Sub

        Public Overridable Function IconoElemento() As System.Drawing.Bitmap
            Return Me.IconoPredeterminado()
        End Function

        Public Overridable Function IconoPredeterminado() As System.Drawing.Bitmap
            ' Default used by IconoElemento until a subclass overrides it.
            If Me.EsCarpeta Then
                Return Repositorio.Repo.IcoCarpeta16
            Else
                Return Repositorio.Repo.IcoGenerico16
            End If
        End Function

        ''' <summary>
        ''' Notificación de que el icono del elemento ha cambiado
        ''' </summary>
        Public Event IconoCambiado As EventHandler(Of SydadexEmptyEventArgs)
        ''' <summary>
        ''' The getter fills the icon lazily on first read, which may raise IconoCambiado.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public Property Ico16() As System.Drawing.Bitmap
            Get
                ' Si no se ha establecido, asigna el icono por defecto
                If Me._Ico16 Is Nothing Then Me.ActualizarIcono()

                Return Me._Ico16
            End Get
            Set(ByVal value As System.Drawing.Bitmap)
                If Not (Me._Ico16 Is value) Then
                    Me._Ico16 = value
                    RaiseEvent IconoCambiado(Me, SydadexEmptyEventArgs.Empty)
                End If
            End Set
        End Property

        Public ReadOnly Property Ico16Base64() As String
            Get
                ' Encodes the icon as PNG, so the string can be embedded as image data.
                If Me.Ico16 Is Nothing Then
                    Return String.Empty
                Else
                    Dim m As New MemoryStream()
                    Me.Ico16.Save(m, System.Drawing.Imaging.ImageFormat.Png)
                    Return Convert.ToBase64String(m.ToArray())
                End If
            End Get
        End Property

        ''' <summary>
        ''' The walk needs a Repo among Me's ancestors; it fails if the Padre chain ends before one.
        ''' </summary>
        Public Function Ascendientes() As IEnumerable(Of ClaseBase)
            Dim relatedEltos As New List(Of ClaseBase)
            Dim elemento As ClaseBase = Me
            ' The list starts with the parent and ends with the Repo, and it excludes
            ' Me.
            Do Until elemento.Tipo = TiposBase.Repo
                elemento = elemento.Padre
                relatedEltos.Add(elemento)
            Loop

            Return relatedEltos
        End Function

        Public Overridable Function Relacionados() As IEnumerable(Of ClaseBase)
            ' Hook for elements this one depends on outside its subtree; ExportarElemento includes
            ' them through Familiares.
            Return New List(Of ClaseBase)
        End Function

        Public Function Familiares() As IEnumerable(Of ClaseBase)
            '' Obtiene la lista de descendientes
            Dim hs As New List(Of ClaseBase)
            hs.Add(Me)
            ' Starts with Me and its loaded subtree; each related element then brings its own
            ' family, found recursively.
            hs.AddRange(Me.Descendientes)

            '' Obtiene la lista de relacionados
            Dim vr As New List(Of ClaseBase)
            For Each h As ClaseBase In hs
                If Not vr.Contains(h) Then
                    vr.Add(h)
                    For Each r As ClaseBase In h.Relacionados
                        If Not r Is Nothing AndAlso Not vr.Contains(r) Then
                            vr.Add(r)
                            For Each x As ClaseBase In r.Familiares
                                If Not vr.Contains(x) Then vr.Add(x)
                            Next
                        End If
                    Next
                End If
            Next

            Return vr
        End Function

        ''' <summary>
        ''' Devuelve el objeto permisos con los permisos que tiene asignados la clase
        ''' </summary>
        Protected Overridable Function PermisosDefinidos() As Sydadex.BI.Aplicaciones.Permisos
            ' Hook; Nothing means no permissions are set on this element, and PerfilDe then looks
            ' further.
            Return Nothing
        End Function
        ''' <summary>
        ''' Devuelve el permiso aplicable a un usuario
        ''' </summary>
        ''' <returns></returns>
        Private Function PermisoAplicableA(ByVal u As Repositorio.Usuario) As Sydadex.BI.Aplicaciones.Permiso
            If Me.PermisosDefinidos Is Nothing Then
                Return Nothing
            Else
                Return Me.PermisosDefinidos.PermisoDe(u)
            End If
        End Function

        ''' <summary>
        ''' Devuelve el perfil de un usuario cualquiera
        ''' </summary>
        ''' <param name="u"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function PerfilDe(ByVal u As Repositorio.Usuario) As Aplicaciones.PerfilesPredeterminados
            ' Order of precedence: administrators and owners of the nearest Aplicacion or Catalogo
            ' get ControlTotal, then a permission set on this element applies. An Aplicacion or
            ' Catalogo without one is hidden, and inheritance stops there. Anything else inherits
            ' its parent's profile, and the root gives ControlTotal. For example, an element
            ' inside an application with no permission entries, for a user who is not its owner,
            ' ends as Oculto.
            If u Is Nothing Then Throw New ArgumentException("u")

            If u.TipoUsuario = Repositorio.TiposUsuario.Administrador Then
                Return Aplicaciones.PerfilesPredeterminados.ControlTotal
            ElseIf Me.EsPropietario(u) Then
                Return Aplicaciones.PerfilesPredeterminados.ControlTotal
            ElseIf Me.PermisoAplicableA(u) IsNot Nothing Then
                Return Me.PermisoAplicableA(u).PerfilPredeterminado
            ElseIf {TiposBase.Aplicacion, TiposBase.Catalogo}.Contains(Me.Tipo) Then
                ''---> 02.02.15 trae cuento de los catalogos
                '' Error al ver los hijos de los elementos de lectura local (Relación de estados financieros, lockup charts algunos otros) 
                Return Aplicaciones.PerfilesPredeterminados.Oculto
            ElseIf Not Me.Padre Is Nothing Then
                Return Me.Padre.PerfilDe(u)
            Else
                Return Aplicaciones.PerfilesPredeterminados.ControlTotal
            End If
        End Function

        ''' <summary>
        ''' Obtiene el perfil de acceso al elemento del usuario conectado
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks>
        ''' Se chequea el repositorio, porque para usuarios con licencia de tipo de acceso "Consulta único elemento", no se han cargado
        ''' todos los permisos, sino solo los del elemento principal de la aplicación y descendientes, por lo tanto desde aquí no 
        ''' sabemos, si por ejemplo, para un catálogo el usuario conectado tiene acceso o no. Todos los catálogos estarán ocultos.
        ''' Esto solo provocaba problema cuando se comparten evaluables desde catálogos o aplicaciones en las que el usuario no ha
        ''' accedido nunca.
        ''' </remarks>
        Public Function Perfil() As Aplicaciones.PerfilesPredeterminados
            If Me.Repo.OcultarGestionUsuarios Then
                ' El usuario tiene licencia de tipo de acceso "Consulta único elemento" o bien de tipo "Estado financiero", por lo tanto no 
                ' puede acceder a la funcionalidad de gestión de usuarios.
                Return Aplicaciones.PerfilesPredeterminados.ControlTotal
            Else
                Return Me.PerfilDe(Me.Repo.UsuarioConectado)
            End If
        End Function

        Public Overridable Function OcultoPara(ByVal u As Repositorio.Usuario) As Boolean
            ' With no user, nothing is considered hidden.
            If u Is Nothing Then
                Return False
            Else
                Return Me.PerfilDe(u) = Aplicaciones.PerfilesPredeterminados.Oculto
            End If
        End Function

        Public Function Oculto() As Boolean
            Return Me.OcultoPara(Me.Repo.UsuarioConectado)
        End Function

        Public Function AccesoPermitido() As Boolean
            Return Not Me.Oculto
        End Function

        Private Function EsPropietario(ByVal u As Repositorio.Usuario) As Boolean
            ' Only the nearest Aplicacion or Catalogo (Me included) decides: the user must belong
            ' to its owner's group. With neither up to the root, the result is False.
            Dim p As ClaseBase = Me
            Do While Not p Is Nothing
                If p.Tipo = TiposBase.Aplicacion Then
                    Return u.Grupos.Contains(CType(p, Aplicaciones.Aplicacion).Propietario)
                ElseIf p.Tipo = TiposBase.Catalogo Then
                    Return u.Grupos.Contains(CType(p, Catalogos.Catalogo).Propietario)
                End If

                p = p.Padre
            Loop

            Return False
        End Function

        Public Function SoyPropietario() As Boolean
            ' Administrators count as owners without the walk.
            If Me.Repo.SoyAdministrador Then
                Return True
            Else
                Return Me.EsPropietario(Me.Repo.UsuarioConectado)
            End If
        End Function


        Public Function TieneAlgunCambio() As Boolean
            ' True when the row itself has changes or when the Repo reports changed rows related
            ' to it.
            Dim dr As List(Of DataRow) = Repo.RowsConCambios(Me.DataRow())
            Return Repositorio.Repo.TieneCambios(Me.DataRow) Or dr.Count <> 0
        End Function

#Region " Icono base64 "
        Public Function Ico16ConFondoTransparente() As System.Drawing.Bitmap
            ' Works on a copy, so the icon itself is unchanged. The colour of the top-left pixel
            ' becomes transparent. The Repo's default is used only when IconoElemento yielded no
            ' icon.
            If Me.Ico16 Is Nothing Then
                Return Me.Repo.IconoPredeterminado
            Else
                Dim b As New System.Drawing.Bitmap(Me.Ico16)
                b.MakeTransparent(b.GetPixel(0, 0))
                Return b
            End If
        End Function
#End Region
    End Class
End Namespace
