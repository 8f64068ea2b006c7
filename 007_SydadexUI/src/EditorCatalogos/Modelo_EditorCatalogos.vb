' Tree nodes and a diagram element present catalogue tables, objects and the relations between
' them, and keep that view in step with the model through its events. NodoTablaRelacionada builds
' itself recursively: setting its table creates one child node per relation that starts at that
' table, and each child repeats the process for the relation's target table. NodoObjetoEnTabla
' does the same for an object's sub-objects, filtered by a table. Both node types listen to their
' elements' delete, name and icon events, and detach and remove themselves in response. ucRelacion
' draws one relation as an arrow between two table controls and keeps its last geometry so that
' later clicks can be hit-tested against it.
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI.Dts
Imports Sydadex.BI.Core
Imports Sydadex.BI
Imports Sydadex.UI.Comun
Imports Sydadex.UI.Catalogos
Imports Sydadex.UI.Repositorio
Namespace EditorCatalogos

    ''' <summary>
    ''' Nodo secundario para nodos con relaciones TablaATabla
    ''' </summary>
    <AttMetaClase(TiposBase.NODO_TABLA_RELACIONADA)>
    Friend Class NodoTablaRelacionada
        Inherits TreeNode
        ''' <summary>
        ''' These WithEvents fields hook the handlers below. Assigning Nothing to them, as Eliminar
        ''' does, unhooks those handlers, so a removed node stops reacting to model events.
        ''' </summary>
        Private WithEvents TablaPadre As Tabla
        Friend WithEvents Relacion As Relacion
        Private WithEvents _Tabla As Tabla
        Dim Acciones As AutoAcciones

        Public Sub New(ByVal t As Tabla)
            Tabla = t
        End Sub

        ''' <summary>
        ''' Walks the whole subtree and compares by reference. Every node holding that same Tabla
        ''' instance turns yellow and every other node is reset to the default colour, so only one
        ''' table's occurrences are highlighted at a time.
        ''' </summary>
        Public Sub ColorearTabla(t As Tabla)
            If t Is Me.Tabla Then
                Me.BackColor = Color.Yellow
            Else
                Me.BackColor = Color.Empty
            End If
            For Each n As NodoTablaRelacionada In Me.Nodes
                n.ColorearTabla(t)
            Next
        End Sub
        Public Sub New(ByVal r As Relacion)
            Relacion = r
            TablaPadre = r.Tabla1
            Tabla = r.Tabla2

        End Sub
        ''' <summary>
        ''' Pre-order, depth-first collection of every table below this node, excluding this node's
        ''' own table. A table reached by two paths appears twice, and children with no table are
        ''' skipped but their subtrees are still visited.
        ''' </summary>
        Public Function Subtablas() As IEnumerable(Of Tabla)
            Dim miLista As New List(Of Tabla)
            For Each n As NodoTablaRelacionada In Me.Nodes
                If Not n.Tabla Is Nothing Then
                    miLista.Add(n.Tabla)
                End If
                miLista.AddRange(n.Subtablas)
            Next
            Return miLista
        End Function


        ''' <summary>
        ''' Tabla representada por el nodo
        ''' </summary>
        Property Tabla As Tabla
            Get
                Return _Tabla
            End Get
            Set(ByVal value As Tabla)
                ' Assigning the table rebuilds the whole subtree. Each new child is constructed
                ' from a relation and sets its own Tabla, so the recursion continues until tables
                ' with no outgoing relations are reached.
                Me._Tabla = value
                If Me._Tabla IsNot Nothing Then
                    Me.Text = Me._Tabla.Nombre
                    Me.ActualizarIcono()
                    Me.EliminarHijos()
                    ' The loop variable shadows the Relacion field, so the field and its event
                    ' hooks are untouched here. A relation whose target can reach back to this
                    ' table would recurse without end, so it gets no child and the caption is
                    ' marked instead.
                    For Each Relacion As Relacion In Me._Tabla.RelacionesConOrigenAqui
                        If Not Relacion.Tabla2 Is Nothing Then
                            If Not Relacion.Tabla2.SePuedeLlegarA(Tabla) Then
                                Me.Nodes.Add(New NodoTablaRelacionada(Relacion))
                            Else
                                Me.Text = "(¡Bucle!)"
                            End If
                        End If
                    Next
                    ' The context menu is rebuilt for each table assigned, so it always acts on
                    ' the current table. Setting Nothing leaves the previous menu in place and
                    ' only shows "?".
                    Acciones = New AutoAcciones(Me, Me._Tabla)
                    Me.ContextMenuStrip = Acciones.ContextMenuStrip
                Else
                    Me.Text = "?"
                End If

            End Set
        End Property
        Private Sub ActualizarIcono()
            Me.ImageIndex = CType(Me.Tabla.Repo.UI, UIRepo).BuscarImageIndex(Me.Tabla)
            Me.SelectedImageIndex = Me.ImageIndex
        End Sub
        ''' <summary>
        ''' Llama a AbrirPropiedades
        ''' </summary>
        <Accion("Propiedades de la tabla", 1)>
        Public Sub PropiedadesTabla()
            If Not Tabla Is Nothing Then
                Tabla.UI.AbrirPropiedades()
            End If
        End Sub
        <Accion("Ver valores", 2)>
        Public Sub VerValores()
            If Me.Tabla IsNot Nothing Then
                CType(Me.Tabla.UI, UITabla).VerValores()
            Else
                Box.MensajeInfo("Tabla no definida")
            End If
        End Sub
        <Accion("Propiedades de la relación", 3)>
        Public Sub PropiedadesRelacion()
            If Not Me.Relacion Is Nothing Then
                Me.Relacion.UI.AbrirPropiedades()
            End If
        End Sub
        ''' <summary>
        ''' Any exception from the model delete is shown to the user and the node is then left in
        ''' the tree. Only a successful delete reaches Me.Eliminar.
        ''' </summary>
        <Accion("Eliminar tabla", 4)>
        Public Sub EliminarTabla()
            If Not Tabla Is Nothing Then
                If Box.Question(String.Format("¿Desea eliminar la tabla {0} del catálgo?", Tabla.Nombre)) Then
                    Try
                        Me.Tabla.EliminaElemento()
                        Me.Eliminar()
                    Catch ex As Exception
                        Box.MensajeInfo(ex.Message)
                    End Try
                Else
                    'No hacer nada
                End If
            End If
        End Sub
        <Accion("Eliminar relación", 5)>
        Public Sub EliminarRelacion()
            ' When either end of the relation is missing there are no two names to show, so the
            ' relation is deleted without asking. This method never removes the node itself; that
            ' is left to the relation's event handlers.
            If Not Me.Relacion Is Nothing Then
                If (Me.Relacion.Tabla1 Is Nothing) Or (Me.Relacion.Tabla2 Is Nothing) Then
                    Me.Relacion.EliminaElemento()
                Else
                    If Box.Question(String.Format("¿Desea eliminar la relación entre la tabla {0} y la tabla {1}?", Me.Relacion.Tabla1.Nombre, Me.Relacion.Tabla2.Nombre)) Then
                        Me.Relacion.EliminaElemento()
                    End If
                End If
            End If
        End Sub
        ''' <summary>
        ''' Clearing the three references first unhooks all model events, so nothing re-enters this
        ''' node while it is being torn down. Setting Tabla to Nothing also changes the caption to
        ''' "?" through the setter.
        ''' </summary>
        Public Sub Eliminar()
            Me.Tabla = Nothing
            Me.Relacion = Nothing
            Me.TablaPadre = Nothing
            EliminarHijos()
            Remove()
        End Sub
        Private Sub _Tabla_AntesDeEliminarElemento(ByVal Elemento As Sydadex.BI.Core.ClaseBase, ByVal args As Sydadex.BI.Core.SydadexAntesEventArgs) Handles _Tabla.AntesDeEliminarElemento
            Eliminar()
        End Sub
        Private Sub _Tabla_ElementoEliminado() Handles _Tabla.ElementoEliminado
            Eliminar()
        End Sub
        Private Sub Relacion_AntesDeEliminarElemento(ByVal Elemento As Sydadex.BI.Core.ClaseBase, ByVal args As Sydadex.BI.Core.SydadexAntesEventArgs) Handles Relacion.AntesDeEliminarElemento
            Eliminar()
        End Sub
        Public Sub EliminarHijos()
            ' The query casts every child, so each child must be a NodoTablaRelacionada or the
            ' cast throws. ToArray takes a snapshot because each Eliminar removes a node from the
            ' Nodes collection being iterated.
            For Each nodo As NodoTablaRelacionada In (From n As NodoTablaRelacionada In Me.Nodes).ToArray
                nodo.Eliminar()
            Next
        End Sub

        Private Sub Relacion_NombreCambiado() Handles Relacion.NombreCambiado
            _Tabla_NombreCambiado()
        End Sub

        ''' <summary>
        ''' A new source table means this node no longer belongs under its parent, so it is removed
        ''' rather than rebuilt.
        ''' </summary>
        Private Sub _Relacion_Tabla1Cambiada() Handles Relacion.Tabla1Cambiada
            Eliminar()
        End Sub

        ''' <summary>
        ''' Only the target changed, so the node stays where it is and rebuilds its subtree for the
        ''' new target table.
        ''' </summary>
        Private Sub Relacion_Tabla2Cambiada() Handles Relacion.Tabla2Cambiada
            EliminarHijos()
            Me.Tabla = Me.Relacion.Tabla2
        End Sub

        Private Sub _Tabla_IconoCambiado() Handles _Tabla.IconoCambiado
            ActualizarIcono()
        End Sub

        ''' <summary>
        ''' Unlike the Tabla setter, this appends the join type whenever it is not "INNER JOIN". For
        ''' example, table Clientes under a LEFT JOIN relation shows "Clientes (LEFT JOIN)".
        ''' </summary>
        Private Sub _Tabla_NombreCambiado() Handles _Tabla.NombreCambiado
            Me.Text = Tabla.Nombre
            Me.ImageIndex = CType(Me.Tabla.Repo.UI, UIRepo).BuscarImageIndex(Me.Tabla)
            Me.SelectedImageIndex = Me.ImageIndex
            If Not Relacion Is Nothing Then
                If Relacion.TipoRelacion <> "INNER JOIN" Then
                    Text &= String.Format(" ({0})", Me.Relacion.TipoRelacion)
                End If
            End If
        End Sub

        ''' <summary>
        ''' Relations added after the tree was built get a child node immediately, and that node
        ''' builds its own subtree.
        ''' </summary>
        Private Sub _Tabla_NuevaRelacionConOrigenAqui(ByVal sender As Object, ByVal e As Sydadex.BI.Core.SydadexRelacionEventArgs) Handles _Tabla.NuevaRelacionConOrigenAqui
            Me.Nodes.Add(New NodoTablaRelacionada(e.Relacion))
        End Sub
    End Class
    ''' <summary>
    ''' Nodo secundario de objetos relacionados desde una tabla
    ''' </summary>
    <AttMetaClase(TiposBase.NODO_OBJETO_EN_TABLA)>
    Friend Class NodoObjetoEnTabla
        Inherits TreeNode


        Private WithEvents Objeto As Objeto
        Dim Acciones As AutoAcciones


        ''' <summary>
        ''' Only sub-objects that include some object memorised by table t get a child node. Because
        ''' the check recurses, the tree shows just the branches that lead to objects the table
        ''' uses.
        ''' </summary>
        Public Sub New(ByVal o As Objeto, t As Tabla)
            Me.Objeto = o
            Me.Text = o.Nombre
            Me.ImageIndex = CType(o.Repo.UI, UIRepo).BuscarImageIndex(o)
            Me.SelectedImageIndex = Me.ImageIndex
            For Each so In Me.Objeto.SubObjetos

                If so.IncluyeAlgunObjetoDe(t.ObjetosMemorizados(False)) Then Me.Nodes.Add(New NodoObjetoEnTabla(so, t))
            Next
            Acciones = New AutoAcciones(Me, Me.Objeto)
            Me.ContextMenuStrip = Acciones.ContextMenuStrip

        End Sub

        Public Sub Eliminar()
            Me.Objeto = Nothing
            ' The query casts every child to NodoObjetoEnTabla. The snapshot is needed because
            ' each child removes itself from Nodes during the loop.
            For Each nodo As NodoObjetoEnTabla In (From ot As NodoObjetoEnTabla In Me.Nodes).ToArray
                nodo.Eliminar()
            Next
            Me.Remove()
        End Sub


        Private Sub Objeto_AntesDeEliminarElemento(ByVal Elemento As Sydadex.BI.Core.ClaseBase, ByVal args As Sydadex.BI.Core.SydadexAntesEventArgs) Handles Objeto.AntesDeEliminarElemento
            Me.Eliminar()
        End Sub

        Private Sub Objeto_IconoCambiado() Handles Objeto.IconoCambiado
            Me.ImageIndex = CType(Me.Objeto.Repo.UI, UIRepo).BuscarImageIndex(Me.Objeto)
            Me.SelectedImageIndex = Me.ImageIndex
        End Sub

        Private Sub Objeto_NombreCambiado() Handles Objeto.NombreCambiado
            Me.Text = Objeto.Nombre
        End Sub

        ''' <summary>
        ''' Llama a AbrirPropiedades
        ''' </summary>
        <Accion("Propiedades", 1)>
        Public Sub Propiedades()
            If Me.Objeto IsNot Nothing Then
                Me.Objeto.UI.AbrirPropiedades()
            End If
        End Sub
        <Accion("Eliminar", 2)>
        Public Sub EliminarObjeto()
            If Not Objeto Is Nothing Then
                If Box.Question(String.Format("¿Desea eliminar el objeto {0} del catálgo?", Me.Objeto.Nombre)) Then
                    ' The node is not removed here. Objeto_AntesDeEliminarElemento removes it if
                    ' the object raises that event.
                    Objeto.EliminaElemento()
                Else
                    'No hacer nada
                End If
            End If
        End Sub


    End Class

    ''' <summary>
    ''' Clase que dibuja una relación en el diagrama de la hoja
    ''' </summary>
    <AttMetaClase(TiposBase.UCRELACION)> Friend Class ucRelacion
        Public Acciones As AutoAcciones

        Friend WithEvents Relacion As Relacion

        ''' <summary>
        ''' Hoja, uc and Diagrama all come from the same ucHojaCatalogo passed to the constructor.
        ''' Hoja supplies the colouring option, uc supplies the table controls, and Diagrama is the
        ''' surface drawn on.
        ''' </summary>
        Private Hoja As Hoja
        Private uc As ucHojaCatalogo
        Private Diagrama As ComponentFactory.Krypton.Toolkit.KryptonGroupPanel
        ''' <summary>
        ''' Starts empty. Rectangle.Contains is false for any point on a zero-size rectangle, so
        ''' EstaCerca returns False until Dibujar has drawn the relation once.
        ''' </summary>
        Public UltimoRectangulo As New Rectangle(0, 0, 0, 0)
        Public Sub New(ByVal miRelacion As Relacion, ByVal ucHojaCatalogo As ucHojaCatalogo)
            Me.Relacion = miRelacion
            Me.Acciones = New AutoAcciones(Me, Me.Relacion)
            Me.Diagrama = ucHojaCatalogo.Diagrama
            Me.Hoja = ucHojaCatalogo.Hoja
            Me.uc = ucHojaCatalogo
        End Sub
        ''' <summary>
        ''' Shared between CalcularPuntos, Dibujar and EstaCerca. They hold the geometry of the last
        ''' successful draw and are not reset when a later Dibujar exits early.
        ''' </summary>
        Dim Punto1, Punto2, Centro As Point
        Private Sub CalcularPuntos(ByVal uct1 As ucTablaEnHoja, ByVal uct2 As ucTablaEnHoja)
            Dim x1, y1, x2, y2 As Integer

            ' Tests whether one control's left edge lies strictly inside the other's horizontal
            ' span, which treats the controls as stacked vertically. Example: uct1.Left=100 and
            ' uct2 at Left=50 with Width=80 gives 100<130 and 100>50, so the line runs vertically.
            ' Two controls with equal Left values fail both strict tests and take the side-by-side
            ' branch.
            If (uct1.Left < uct2.Left + uct2.Width And uct1.Left > uct2.Left) _
                Or (uct2.Left < uct1.Left + uct1.Width And uct2.Left > uct1.Left) Then

                ' The half-width product is a Double and is converted to Integer with banker's
                ' rounding. For example, Left=10 and Width=41 gives 30.5, which becomes 30.
                x1 = uct1.Left + 0.5 * uct1.Width
                x2 = uct2.Left + 0.5 * uct2.Width

                ' The line joins facing edges: if uct1 is lower, it goes from uct1's top to uct2's
                ' bottom, otherwise from uct1's bottom to uct2's top.
                If uct1.Top > uct2.Top Then
                    y1 = uct1.Top
                    y2 = uct2.Top + uct2.Height
                Else
                    y1 = uct1.Top + uct1.Height
                    y2 = uct2.Top
                End If

            Else

                ' In the side-by-side case, each end is anchored at the vertical middle of the
                ' relation's first field row, shifted into diagram coordinates. Example: field row
                ' Y=20 with Height=16, control Top=100 and tvCampos.Top=30 gives y1=28+100+30=158.
                ' A relation with no fields anchors at the control's top instead.
                If Me.Relacion.Campos1.Count <> 0 Then 'Se puede generalizar
                    Dim c1 As Sydadex.BI.Catalogos.Campo = Me.Relacion.Campos1.First
                    Dim r1 As Rectangle = uct1.BordesCampo(c1)
                    y1 = r1.Y + (r1.Height / 2)
                    y1 += uct1.Top + uct1.tvCampos.Top
                Else
                    y1 = uct1.Top
                End If
                If Me.Relacion.Campos2.Count <> 0 Then
                    Dim c2 As Sydadex.BI.Catalogos.Campo = Me.Relacion.Campos2.First
                    Dim r2 As Rectangle = uct2.BordesCampo(c2)
                    y2 = r2.Y + (r2.Height / 2)
                    y2 += uct2.Top + uct2.tvCampos.Top
                Else
                    y2 = uct2.Top
                End If


                ' The line leaves from the edge of uct1 that faces uct2 and enters uct2's facing
                ' edge.
                If uct1.Left < uct2.Left Then
                    x1 = uct1.Left + uct1.Width
                    x2 = uct2.Left
                Else
                    x1 = uct1.Left
                    x2 = uct2.Left + uct2.Width
                End If
            End If

            Punto1 = New Point(x1, y1)
            Punto2 = New Point(x2, y2)

        End Sub

        Public Sub Dibujar()

            Dim ucte1, ucte2 As ucTablaEnHoja
            ucte1 = Nothing
            ucte2 = Nothing

            For Each ucte In Me.uc.Tablas
                Dim te = ucte.TablaEnHoja
                If te.Tabla Is Me.Relacion.Tabla1 Then ucte1 = ucte
                If te.Tabla Is Me.Relacion.Tabla2 Then ucte2 = ucte
            Next

            ' If either table has no control on this sheet, nothing is drawn and the previous
            ' Centro and UltimoRectangulo remain in place.
            If ucte1 Is Nothing Or ucte2 Is Nothing Then Exit Sub

            CalcularPuntos(ucte1, ucte2)
            Dim color_relacion As Color
            If Me.Hoja.ColorearRelaciones Then
                Select Case Me.Relacion.EstadoComprobacion
                    Case EstadosComprobacionRelacion.NoProbado
                        color_relacion = Color.Gray
                    Case EstadosComprobacionRelacion.ConError
                        color_relacion = Color.Red
                    Case EstadosComprobacionRelacion.OK
                        color_relacion = Color.Green
                    Case EstadosComprobacionRelacion.Warning
                        color_relacion = Color.FromArgb(255, 0, 0, 0)
                End Select
            Else
                color_relacion = Color.Black

            End If
            Dim lapiz As New Pen(color_relacion, 1)
            ' The arrow head is drawn at the end of the line, at Punto2, which is the Tabla2 side
            ' of the relation.
            lapiz.CustomEndCap = New System.Drawing.Drawing2D.AdjustableArrowCap(5, 10)

            ' This draws straight onto the panel's surface, and the graphics, pen and brush are
            ' disposed right after use.
            Dim gr As Graphics = Me.Diagrama.CreateGraphics
            gr.DrawLine(lapiz, Punto1, Punto2)
            ' The midpoint gets a 6x6 dot centred on it, and EstaCerca measures distance from this
            ' same point. Example: Punto1=(10,50) and Punto2=(110,20) give Centro=(60,35).
            Centro = New Point((Punto1.X + Punto2.X) / 2, (Punto1.Y + Punto2.Y) / 2)
            Dim pincel As New SolidBrush(color_relacion)
            gr.FillEllipse(pincel, New Rectangle(Me.Centro.X - 3, Me.Centro.Y - 3, 6, 6))
            pincel.Dispose()
            lapiz.Dispose()
            gr.Dispose()
            Dim x1, y1, x2, y2 As Integer
            With Punto1 : x1 = .X : y1 = .Y : End With
            With Punto2 : x2 = .X : y2 = .Y : End With
            ' For the points above, the bounding box is (10,20,100,30). Inflate(5,5) widens it to
            ' (5,15,110,40), so near-horizontal or near-vertical lines still have a usable hit
            ' area.
            UltimoRectangulo = New Rectangle(Math.Min(x1, x2), Math.Min(y1, y2), Math.Abs(x1 - x2), Math.Abs(y1 - y2))
            UltimoRectangulo.Inflate(5, 5)

        End Sub

        ''' <summary>
        ''' This returns True only inside the last drawn bounding box, widened by 5 pixels on each
        ''' side, and strictly within 5 pixels
        ''' of the centre dot. An offset of (3, 4) is exactly 5 and does not count.
        ''' </summary>
        Public Function EstaCerca(ByVal x As Integer, ByVal y As Integer) As Boolean
            Dim ret As Boolean = False
            If UltimoRectangulo.Contains(x, y) Then
                Dim punto As New Point(x, y)
                Dim distancia As Single = Math.Sqrt((punto.X - Me.Centro.X) ^ 2 + (punto.Y - Me.Centro.Y) ^ 2)
                If distancia < 5 Then ret = True
            End If

            Return ret
        End Function

        <Accion("Propiedades de la relación", 1)>
        Public Sub PropiedadesRelacion()
            ' There is no null check here, unlike the tree node's version, so Relacion must be
            ' set.
            Me.Relacion.UI.AbrirPropiedades()
        End Sub
        <Accion("Eliminar relación", 2)>
        Public Sub EliminarRelacion()

            ' This deletes immediately, with no confirmation prompt, unlike
            ' NodoTablaRelacionada.EliminarRelacion.
            Me.Relacion.EliminaElemento()
        End Sub

    End Class

End Namespace
