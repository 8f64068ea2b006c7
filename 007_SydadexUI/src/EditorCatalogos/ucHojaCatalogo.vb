' A WinForms user control that shows one catalog sheet as a diagram. Each table placed on the
' sheet becomes a ucTablaEnHoja child of the Diagrama panel. Each relation whose two tables are
' both on the sheet gets one ucRelacion, cached in DicRelaciones. Paint, invalidation and
' mouse-enter events redraw relations through Dibujar, and DibujarRelaciones also drops cached
' relations that were deleted or lost a table. Accion-marked members store sheet settings on Hoja
' and push them to every table control, while drag and drop either moves existing tables or adds
' new ones.
Imports Sydadex.BI.Core
Imports Sydadex.BI.Catalogos
Imports System.Windows.Forms
Imports Sydadex.UI.Comun
Imports Sydadex.BI.Recursos

Namespace EditorCatalogos

<Sydadex.BI.Core.AttMetaClase(Sydadex.BI.Core.TiposBase.Hoja)> Friend Class ucHojaCatalogo
    Implements ucIHoja

    ''' <summary>
    ''' Model for this sheet; its NombreCambiado event keeps the header and the catalog title in
    ''' sync.
    ''' </summary>
    Friend WithEvents Hoja As Hoja
    Dim ucCatalogo As ucCatalogo
    Friend Acciones As AutoAcciones
    ''' <summary>
    ''' Catalog-wide relation collection, not only this sheet's; its change event triggers a redraw.
    ''' </summary>
    Private WithEvents Relaciones As Relaciones
    Friend WithEvents Diagrama As ComponentFactory.Krypton.Toolkit.KryptonGroupPanel
    ''' <summary>
    ''' At most one ucRelacion per relation. Dibujar adds entries lazily and DibujarRelaciones
    ''' prunes them.
    ''' </summary>
    Private DicRelaciones As New Dictionary(Of Relacion, ucRelacion)

    Private Sub Hoja_NombreCambiado() Handles Hoja.NombreCambiado
        KryptonHeader1.Values.Heading = Hoja.Nombre
        Me.ucCatalogo.ActualizarTitulo()
    End Sub

    Function Tablas() As IEnumerable(Of ucTablaEnHoja)
        ' Keeps only the table controls among the panel's children and returns an array snapshot,
        ' so callers can add controls while looping without breaking the enumeration.
        Return Diagrama.Controls.Cast(Of Object)().Select(Function(t) CType(t, Control)).Where(Function(t) TypeOf t Is ucTablaEnHoja).Select(Function(t) CType(t, ucTablaEnHoja)).ToArray
    End Function

    Public Sub RelacionesCambiadas() Handles Relaciones.RelacionesCambiadasEvent
        DibujarRelaciones()
    End Sub

    Sub New(ByVal miControlCatalogo As ucCatalogo, ByVal miHojaCatalogo As Hoja)

        ' llamada necesaria para el Diseñador.
        InitializeComponent()

        Hoja = miHojaCatalogo
        Me.ucCatalogo = miControlCatalogo

        ' All table controls, drag events and mouse events attach to this inner panel rather than
        ' to the user control itself.
        Me.Diagrama = Me.KryptonGroup1.Panel
        Me.Diagrama.AllowDrop = True

        Hoja.EliminaTablasInexistentes()

        Acciones = New AutoAcciones(Me, Hoja)

        ' Must be assigned before drawing, because Dibujar iterates this collection; assigning the
        ' WithEvents field also hooks RelacionesCambiadas.
        Relaciones = Hoja.Catalogo.Relaciones

        'dibujar elementos tablas
        For Each teh As TablaEnHoja In Hoja.TablasEnHoja
            NuevaTablaEnHoja(teh)
        Next

        RelacionesCambiadas()

        DibujarRelaciones()

        ' Going through the property pushes the icon setting to every table control just created;
        ' Hoja is not rewritten because the value is unchanged.
        MostrarIconos = Hoja.MostrarIconos

        KryptonHeader1.Values.Heading = Hoja.Nombre
        btnOpcionesDiagrama.ContextMenuStrip = Acciones.ContextMenuStrip

        ' The header is hidden, but its heading still backs Titulo.
        KryptonHeader1.Visible = False

        Me.Dock = DockStyle.Fill
    End Sub

    ''' <summary>
    ''' Position comes from the saved PosicionTabla; sizing is left to the caller, which calls
    ''' AjustarTamanyo for newly imported tables.
    ''' </summary>
    Friend Function NuevaTablaEnHoja(ByVal TablaEnHoja As TablaEnHoja) As ucTablaEnHoja

        Dim UCtabla As New ucTablaEnHoja(Me, TablaEnHoja)

        Me.Diagrama.Controls.Add(UCtabla)
        UCtabla.Location = TablaEnHoja.PosicionTabla

        Return UCtabla
    End Function

    ''' <summary>
    ''' Repaints the panel, draws the current relations, then prunes the cache. The key list is
    ''' copied first because removing from a dictionary while enumerating its Keys would throw.
    ''' </summary>
    Friend Sub DibujarRelaciones()
        Me.Diagrama.Refresh()
        Me.Dibujar()
        For Each r As Relacion In DicRelaciones.Keys.ToArray
            If r.HaSidoBorrado Then
                DicRelaciones.Remove(r)
            ElseIf Not Me.Hoja.ContieneTabla(r.Tabla1) Or Not Me.Hoja.ContieneTabla(r.Tabla2) Then
                DicRelaciones.Remove(r)
            End If
        Next
    End Sub

    Private Sub KryptonHeaderGroup1_Invalidated(ByVal sender As Object, ByVal e As System.Windows.Forms.InvalidateEventArgs)
        DibujarRelaciones()
    End Sub

    ''' <summary>
    ''' Draws only relations whose two tables are on this sheet, creating the ucRelacion the first
    ''' time a relation qualifies; it never removes entries.
    ''' </summary>
    Sub Dibujar()
        For Each r As Relacion In Me.Relaciones
            If Me.Hoja.ContieneTabla(r.Tabla1) AndAlso Me.Hoja.ContieneTabla(r.Tabla2) Then
                If Not DicRelaciones.ContainsKey(r) Then
                    Dim ucR As New ucRelacion(r, Me)
                    DicRelaciones.Add(r, ucR)
                End If
                DicRelaciones(r).Dibujar()
            End If
        Next

    End Sub

    Private Sub Diagrama_Invalidated(ByVal sender As Object, ByVal e As System.Windows.Forms.InvalidateEventArgs) Handles Diagrama.Invalidated

        ' Any exception while drawing is discarded so it does not escape the Invalidated event.
        Try
            Me.Dibujar()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ucHojaCatalogo_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Me.DibujarRelaciones()
    End Sub

    Private Sub Diagrama_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Diagrama.MouseEnter
        Me.Dibujar()
    End Sub

    ''' <summary>
    ''' Hit-tests the cursor against cached relations; the first one near it turns the cursor into a
    ''' hand and supplies its own context menu, otherwise both are reset.
    ''' </summary>
    Private Sub ucHojaCatalogo_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Diagrama.MouseMove

        Dim r As ucRelacion = DicRelaciones.Values.Where(Function(db) db.EstaCerca(e.X, e.Y)).FirstOrDefault

        If r IsNot Nothing Then
            Me.Cursor = Cursors.Hand
            Me.ContextMenuStrip = r.Acciones.ContextMenuStrip

        Else
            Me.Cursor = Cursors.Default
            Me.ContextMenuStrip = Nothing
        End If

    End Sub

#Region "Acciones"

    ''' <summary>
    ''' After the properties dialog, reapplies font size, icons, colouring and record-count settings
    ''' from Hoja to the controls.
    ''' </summary>
    <Accion("Propiedades de la hoja", 1)> Public Sub PropiedadesHoja()
        Hoja.UI.AbrirPropiedades()
        For Each t As ucTablaEnHoja In Me.Tablas
            t.TamanyoFuente = Me.Hoja.TamanyoFuente
        Next
        MostrarIconos = Hoja.MostrarIconos
        ColorearRelaciones = Hoja.ColorearRelaciones

        VerNumRegistros = Hoja.MostrarNreg

    End Sub

    <Accion("Ajustar tamaño de todas las tablas", 2)> Public Sub AjustarTamanyos()
        For Each t As ucTablaEnHoja In Me.Tablas
            t.AjustarTamanyo()
        Next
        Me.DibujarRelaciones()
    End Sub

    <Accion("Mostrar número de registros", 3)> Property VerNumRegistros As Boolean
        Get
            Return Hoja.MostrarNreg
        End Get
        Set(ByVal value As Boolean)
            ' Stores the setting on the sheet, then applies it to each table control.
            Hoja.MostrarNreg = value
            For Each t As ucTablaEnHoja In Me.Tablas
                t.MostrarNumReg = value
            Next

        End Set
    End Property

    <Accion("Mostrar iconos", 4)> Public Property MostrarIconos As Boolean
        Get
            Return Hoja.MostrarIconos
        End Get
        Set(ByVal value As Boolean)
            ' The model is written only when the value changes, but every control is updated and
            ' relations are redrawn regardless.
            If Hoja.MostrarIconos <> value Then
                Hoja.MostrarIconos = value
            End If

            For Each t As ucTablaEnHoja In Me.Tablas
                t.MostrarIconos = value
            Next

            Me.DibujarRelaciones()
        End Set
    End Property

    <Accion("Contar registros", 5)> Public Sub ContarRegistros()
        Me.ParentForm.Cursor = Cursors.WaitCursor
        For Each teh As TablaEnHoja In Hoja.TablasEnHoja
            ' A sheet entry can have no Tabla; the null-conditional call skips it.
            teh.Tabla?.ContarRegistros()
        Next
        Me.ParentForm.Cursor = Cursors.Default
        Box.MensajeInfo("Ha finalizado la cuenta de registros de todas las tablas de esta hoja.")
    End Sub

    <Accion("Comprobar relaciones de esta hoja", 6)> Public Sub ComprobarRelaciones()
        For Each r As Relacion In Hoja.Relaciones
            r.ComprobarRelacion()
        Next
        ' Turns colouring on so the check results become visible; the setter invalidates the
        ' control, which repaints through Paint.
        Me.ColorearRelaciones = True
        Box.MensajeInfo("Ha finalizado la comprobación de todas las relaciones de esta hoja.")
    End Sub

    <Accion("Nueva tabla derivada", 7)> Sub NuevaTablaDerivada()

        Dim Tabla As Tabla = Me.Hoja.Catalogo.Tablas.NuevaTablaDerivada
        ' If the properties dialog returns False, the freshly created table is deleted and nothing
        ' is added to the sheet.
        If Not Tabla.UI().AbrirPropiedades Then
            Tabla.EliminaElemento()

            Exit Sub
        End If
        Dim teh As TablaEnHoja = Hoja.ImportarTablaEnHoja(Tabla)

        NuevaTablaEnHoja(teh).AjustarTamanyo()

        RelacionesCambiadas()

    End Sub

    <Accion("Colorear relaciones", 8)> Public Property ColorearRelaciones As Boolean

        Get
            Return Hoja.ColorearRelaciones
        End Get
        Set(ByVal value As Boolean)
            Hoja.ColorearRelaciones = value
            ' Invalidate leads to Paint, which calls DibujarRelaciones.
            Me.Invalidate()
        End Set
    End Property

#End Region


    ''' <summary>
    ''' Matches by reference; returns Nothing when the entry has no control on this sheet.
    ''' </summary>
    Private Function BuscarControlTEH(teh As TablaEnHoja) As ucTablaEnHoja

        For Each t As ucTablaEnHoja In Me.Tablas
            If t.TablaEnHoja Is teh Then
                Return t
            End If
        Next

        Return Nothing

    End Function

#Region "DragAndDrop"
    ''' <summary>
    ''' A table already on the sheet follows the pointer during the drag. e.X and e.Y are screen
    ''' coordinates, converted to panel coordinates, and ClickOffset keeps the grab point under the
    ''' pointer. For example, a pointer at panel (300,200) with offset (20,10) puts the control at
    ''' (280,190). PosicionTabla is not changed until the drop.
    ''' </summary>
    Private Sub ucHojaCatalogo_DragOver(sender As Object, e As DragEventArgs) Handles Diagrama.DragOver

        If e.Data.GetDataPresent(GetType(TablaEnHoja)) Then
            Dim teh As TablaEnHoja = CType(e.Data.GetData(GetType(TablaEnHoja)), TablaEnHoja)
            Dim t As ucTablaEnHoja = Me.BuscarControlTEH(teh)
            Dim off As Point = t.ClickOffset
            t.Left = Me.Diagrama.PointToClient(New Point(e.X, e.Y)).X - off.X
            t.Top = Me.Diagrama.PointToClient(New Point(e.X, e.Y)).Y - off.Y
            e.Effect = DragDropEffects.Move
            Exit Sub
        End If

        If e.Data.GetDataPresent(GetType(Tabla)) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent(GetType(TablaReal)) Then
            e.Effect = DragDropEffects.Move
        End If

    End Sub

    Private Sub ucHojaCatalogo_DragDrop(sender As Object, e As DragEventArgs) Handles Diagrama.DragDrop

        If e.Data.GetDataPresent(GetType(TablaEnHoja)) Then
            Dim teh As TablaEnHoja = CType(e.Data.GetData(GetType(TablaEnHoja)), TablaEnHoja)
            Dim t As ucTablaEnHoja = Me.BuscarControlTEH(teh)
            ' Commits the position reached during DragOver to the model.
            teh.PosicionTabla = t.Location

        ElseIf e.Data.GetDataPresent(GetType(Tabla)) Then

            Dim t As Tabla = CType(e.Data.GetData(GetType(Tabla)), Tabla)


            ' A table can appear on a sheet only once.
            If t.Hojas.Contains(Hoja) Then

                Box.MensajeExclamativo("Esta tabla ya aparece en este hoja.")

            Else

                Dim teh As TablaEnHoja = Me.Hoja.ImportarTablaEnHoja(t)
                teh.PosicionTabla = Me.Diagrama.PointToClient(New Point(e.X, e.Y))
                NuevaTablaEnHoja(teh).AjustarTamanyo()

                RelacionesCambiadas()

            End If

        ElseIf e.Data.GetDataPresent(GetType(TablaReal)) Then
            ' A real table is first imported through its UI; Nothing means there is no table to
            ' add.
            Dim t As Tabla = CType(CType(e.Data.GetData(GetType(TablaReal)), TablaReal).UI, Sydadex.UI.Catalogos.UITablaReal).Importar
            If t IsNot Nothing Then

                If t.Hojas.Contains(Hoja) Then

                    Box.MensajeExclamativo("Esta tabla ya aparece en este hoja.")

                Else

                    Dim teh As TablaEnHoja = Me.Hoja.ImportarTablaEnHoja(t)
                    teh.PosicionTabla = Me.Diagrama.PointToClient(New Point(e.X, e.Y))
                    NuevaTablaEnHoja(teh).AjustarTamanyo()

                End If
            End If
        End If

        ' Runs after every drop branch, so relations for newly added tables are drawn even where
        ' RelacionesCambiadas is not called.
        Me.DibujarRelaciones()

    End Sub

    Private Sub ucHojaCatalogo_DragLeave(sender As Object, e As EventArgs) Handles Diagrama.DragLeave

        ' Se ha arrastrado fuera, hay que restaurar la posición de las tablas
        For Each u As ucTablaEnHoja In Me.Tablas
            If u.TablaEnHoja IsNot Nothing Then
                ' Restores controls from the model, which DragOver left untouched.
                u.Location = u.TablaEnHoja.PosicionTabla
            End If
        Next

    End Sub



#End Region

    Private Sub KryptonGroupPanel_MouseDown(sender As Object, e As MouseEventArgs) Handles Diagrama.MouseDown

        ' Right-clicking the panel shows the sheet's action menu; relation menus are set
        ' separately in MouseMove.
        If e.Button = MouseButtons.Right Then
            Acciones.ShowContextMenu(Me.Diagrama)
        End If

    End Sub

    Function Titulo() As String Implements ucIHoja.Titulo
        ' Reads the header heading, which is updated on every rename even while the header is
        ' hidden.
        Return KryptonHeader1.Values.Heading
    End Function

    Friend Function TipoHoja() As TipoHojaCatalogo Implements ucIHoja.TipoHoja
        Return TipoHojaCatalogo.Hoja
    End Function

End Class
End Namespace
