' Displays one table placed on a catalog sheet as a movable, resizable box: a header group shows
' the table name and a record-count caption, holds a flat tree of the table's fields, and has a
' collapse button. The constructor copies display settings from the sheet and from TablaEnHoja.
' Mouse moves over the header record the pointer zone in ultimaPosicion, and that zone decides
' whether a left-button press starts a drag-drop of TablaEnHoja or resizes the control. Size
' changes are written back to TablaEnHoja.Tamanyo, and most layout changes call
' ucHojaCatalogo.DibujarRelaciones so the sheet redraws its relation lines.
Imports System.ComponentModel
Imports Sydadex.BI.Core
Imports Sydadex.BI.Catalogos
Imports Sydadex.UI.Comun
Imports Sydadex.UI.Catalogos
Imports Sydadex.UI.General
Imports Sydadex.UI.Controles

Namespace EditorCatalogos
<AttMetaClase(TiposBase.TablaEnHoja)> _
Partial Friend Class ucTablaEnHoja
    Inherits UserControl

    ''' <summary>
    ''' Built from this control and its TablaEnHoja. Its ContextMenuStrip becomes the header's
    ''' context menu.
    ''' </summary>
    Private Acciones As AutoAcciones
    ''' <summary>
    ''' Owning sheet control, used to redraw relations and to add new table boxes. Only the second
    ''' constructor assigns it.
    ''' </summary>
    Private ucHojaCatalogo As ucHojaCatalogo
    ''' <summary>
    ''' Model for this box. WithEvents lets the control react to renames and deletion. It becomes
    ''' Nothing once deletion starts, so handlers that can run afterwards check for Nothing.
    ''' </summary>
    Public WithEvents TablaEnHoja As TablaEnHoja
    ''' <summary>
    ''' Field list. It is filled only when ElementoPadre is given the table's Campos.
    ''' </summary>
    Public WithEvents tvCampos As New BingoTreeView(TiposBase.Campo)
    Private _TamanyoFuente As Integer
    Private _MostrarIconos As Boolean
    ''' <summary>
    ''' Press point inside the box, captured when a drag starts. It is public and is not read in
    ''' this class.
    ''' </summary>
    Public ClickOffset As Point

    ''' <summary>
    ''' Constructor de la clase
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Constructor auxiliar
    ''' </summary>
    Public Sub New(ByVal miControlHoja As ucHojaCatalogo, ByVal miTablaEnHoja As TablaEnHoja)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.TablaEnHoja = miTablaEnHoja
        ' Both references must be set before AutoAcciones is built and before the property setters
        ' below run, because those setters read TablaEnHoja and call
        ' ucHojaCatalogo.DibujarRelaciones.
        Me.ucHojaCatalogo = miControlHoja
        Acciones = New AutoAcciones(Me, Me.TablaEnHoja)

        ' No scrollbars, lines or expand glyphs, so the tree behaves as a plain one-level list of
        ' fields.
        tvCampos.Cursor = Cursors.Default
        tvCampos.Scrollable = False
        tvCampos.AllowDrop = True
        tvCampos.BackColor = Color.WhiteSmoke
        tvCampos.ShowLines = False
        tvCampos.FullRowSelect = True
        tvCampos.ShowPlusMinus = False
        tvCampos.ShowRootLines = False
        ' If there is no table, ElementoPadre is never set and the tree stays empty.
        If TablaEnHoja.Tabla IsNot Nothing Then tvCampos.ElementoPadre = TablaEnHoja.Tabla.Campos
        ' Establece estilos
        tvCampos.Dock = DockStyle.Fill
        KryptonHeaderGroup1.Panel.Controls.Add(tvCampos)
        Me.MostrarNumReg = TablaEnHoja.Hoja.MostrarNreg
        Me.Width = TablaEnHoja.Tamanyo.Width
        Me.TamanyoFuente = TablaEnHoja.Hoja.TamanyoFuente
        Me.KryptonHeaderGroup1.ContextMenuStrip = Me.Acciones.ContextMenuStrip
        Me.MostrarIconos = TablaEnHoja.Hoja.MostrarIconos

        Me.btnCollapse.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.Generic
        ' Applied after width and font so the setter can choose the collapsed height or the stored
        ' height, and set the collapse image.
        Me.OcultarCampos = TablaEnHoja.OcultarCampos
        Me.KryptonHeaderGroup1.ValuesPrimary.Heading = TablaEnHoja.Nombre
        Me.KryptonHeaderGroup1.ValuesSecondary.Heading = NumRegistros()
        ' Physical tables get the DockInactive header style. Aliases, and boxes without a table,
        ' get Secondary.
        Me.KryptonHeaderGroup1.HeaderStylePrimary = If(EsTablaFisica(), ComponentFactory.Krypton.Toolkit.HeaderStyle.DockInactive, ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary)
        ' Attached only after the initial sizing, so the assignments above do not write back into
        ' TablaEnHoja.Tamanyo.
        AddHandler Me.Resize, AddressOf ucTablaEnHoja_Resize
    End Sub
    ''' <summary>
    ''' A rename may turn a table into an alias or back, so the caption and header style are
    ''' recomputed together with the title.
    ''' </summary>
    Private Sub TablaEnHoja_NombreCambiado() Handles TablaEnHoja.NombreCambiado
        Me.KryptonHeaderGroup1.ValuesPrimary.Heading = TablaEnHoja.Nombre
        Me.KryptonHeaderGroup1.ValuesSecondary.Heading = NumRegistros()
        Me.KryptonHeaderGroup1.HeaderStylePrimary = If(EsTablaFisica(), ComponentFactory.Krypton.Toolkit.HeaderStyle.DockInactive, ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary)
    End Sub
    ''' <summary>
    ''' Devuelve True si la tabla es una tabla fisica
    ''' </summary>
    Private Function EsTablaFisica() As Boolean
        Dim miTabla = TablaEnHoja.Tabla
        ' A table counts as physical when its alias name equals its table name. For example, alias
        ' "CLI2" on table "CLIENTES" is not physical. A missing table gives False.
        Return miTabla IsNot Nothing AndAlso miTabla.NombreAlias = miTabla.NombreTabla
    End Function

    ''' <summary>
    ''' Devuelve un texto que indica el numero de registros de la tabla
    ''' </summary>
    Private Function NumRegistros() As String
        Dim miTabla = TablaEnHoja.Tabla
        If miTabla Is Nothing Then
            Return "Tabla no disponible"
        Else
            ' -1 means the count is unknown. 1 gets the singular form. Every other value,
            ' including 0, uses the plural, e.g. "0 registros".
            Select Case miTabla.NumRegistros
                Case -1
                    Return "Desconocido"
                Case 1
                    Return "1 registro"
                Case Else
                    Return String.Format("{0} registros", miTabla.NumRegistros)
            End Select
        End If
    End Function

    ''' <summary>
    ''' Propiedad: Indica si se debe mostrar el numero de registros o no
    ''' </summary>
    Public Property MostrarNumReg As Boolean
        Get
            ' The getter reads the sheet setting, not the last value set. The setter stores
            ' nothing and only toggles the caption line.
            Return TablaEnHoja.Hoja.MostrarNreg
        End Get
        Set(ByVal value As Boolean)
            ' The record-count line shows only when counts are wanted and the fields are expanded.
            KryptonHeaderGroup1.HeaderVisibleSecondary = value And Not OcultarCampos
        End Set
    End Property

    ''' <summary>
    ''' Propiedad: Indica el tamaño de la fuente de los campos de la tabla
    ''' </summary>
    Public Property TamanyoFuente As Integer
        Get
            Return Me._TamanyoFuente
        End Get
        Set(ByVal Value As Integer)
            Me._TamanyoFuente = Value
            ' Keeps the current font family but always uses Regular style at the new size.
            tvCampos.Font = New Font(tvCampos.Font.FontFamily, Value, Drawing.FontStyle.Regular)
            Dim sf As New StringFormat(StringFormat.GenericTypographic)
            Dim g = Me.CreateGraphics
            g.Dispose()
            sf.Dispose()
            ' A new font size changes row heights, so the relation lines anchored to field rows
            ' must be redrawn.
            Me.ucHojaCatalogo.DibujarRelaciones()
        End Set
    End Property

    ''' <summary>
    ''' Propiedad: indica si la tabla esta con los campos ocultos
    ''' </summary>
    Public Property OcultarCampos As Boolean
        Get
            Return TablaEnHoja.OcultarCampos
        End Get
        Set(ByVal value As Boolean)
            ' Actualizar propiedad
            If (TablaEnHoja.OcultarCampos <> value) Then TablaEnHoja.OcultarCampos = value

            KryptonHeaderGroup1.HeaderVisibleSecondary = Not value And MostrarNumReg
            If value Then
                ' Collapsed height is just the header's preferred height. The stored height
                ' survives because the Resize handler keeps it while collapsed.
                Me.Height = KryptonHeaderGroup1.PreferredSize.Height
                btnCollapse.Image = ImageList1.Images(0)
            Else
                ' Expanding restores the height remembered in the model.
                Me.Height = TablaEnHoja.Tamanyo.Height
                btnCollapse.Image = ImageList1.Images(1)
            End If
            Me.ucHojaCatalogo.DibujarRelaciones()
        End Set
    End Property

    Public Property MostrarIconos As Boolean
        Get
            Return _MostrarIconos
        End Get
        Set(ByVal value As Boolean)
            _MostrarIconos = value
            If value Then
                ' Icons come from the repository UI's 16-pixel image list, so Repo.UI must be a
                ' UIRepo.
                tvCampos.ImageList = CType(TablaEnHoja.Repo.UI, UI.Repositorio.UIRepo).ImageList16
            Else
                tvCampos.ImageList = Nothing
            End If
        End Set
    End Property

    ''' <summary>
    ''' The Accion attribute carries the menu caption and an ordering number.
    ''' </summary>
    <Accion("Propiedades de la tabla", 1)> _
    Public Sub PropiedadesTabla()
        Dim UIEnHoja = CType(TablaEnHoja.UI, UITablaEnHoja)
        UIEnHoja.EjecutarAccion(AddressOf UIEnHoja.AbrirPropiedadesTabla)
    End Sub
    <Accion("Ver valores", 3)> _
    Public Sub VerValores()
        If TablaEnHoja.Tabla IsNot Nothing Then
            Dim UITabla As UITabla = CType(TablaEnHoja.Tabla.UI, UITabla)
            UITabla.VerValores()
        Else
            Sydadex.UI.Comun.Box.MensajeInfo("Tabla no definida")
        End If
    End Sub

    <Accion("Crear alias", 4)> _
    Public Sub CrearAlias()
        If TablaEnHoja.Tabla Is Nothing Then
            Box.MensajeCritico("No existe una tabla asociada")
            Exit Sub
        End If
        ' Crear la tabla que sera el alias
        Dim tablaAlias = TablaEnHoja.Tabla.Tablas.NuevaTablaAliasDe(TablaEnHoja.Tabla)

        ' The alias is created first. If the properties dialog is accepted, its fields are
        ' synchronised, it is placed on this sheet, and its new box is sized. Otherwise the alias
        ' is deleted so no unused alias remains.
        If tablaAlias.UI.AbrirPropiedades Then
            tablaAlias.SincronizarCampos()
            Dim miTablaEnHoja = TablaEnHoja.Hoja.ImportarTablaEnHoja(tablaAlias)
            Me.ucHojaCatalogo.NuevaTablaEnHoja(miTablaEnHoja).AjustarTamanyo()
        Else
            ' Eliminar desde ventana
            tablaAlias.EliminaElemento()
        End If
    End Sub


    <Accion("Contar registros", 5)> _
    Public Sub ContarRegistros()
        If TablaEnHoja.Tabla Is Nothing Then Exit Sub
        Me.ParentForm.Cursor = Cursors.WaitCursor
        TablaEnHoja.Tabla.ContarRegistros()
        ' Switches the sheet to showing record counts, so the freshly counted value is displayed.
        ucHojaCatalogo.VerNumRegistros = True
        Me.ParentForm.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Establece el tamaño del control  en funcion de el nombre de cada tabla
    ''' o hasta una altura max o el tamaño de la ventana
    ''' </summary>
    <Accion("Ajustar tamaño", 6)> _
    Public Sub AjustarTamanyo()
        tvCampos.Scrollable = False
        Dim sf As New StringFormat(StringFormat.GenericTypographic)
        Dim g = Me.CreateGraphics
        ' Start width is the title width plus 45, measured with the field font and a 500-pixel
        ' layout limit.
        Dim w As Single = 45 + g.MeasureString(KryptonHeaderGroup1.ValuesPrimary.Heading, tvCampos.Font, 500, sf).Width
        Dim h As Single
        If OcultarCampos Then
            Me.Width = w
        Else
            ' Buscamos el campo mas ancho
            For Each camp As BingoTreeNode In tvCampos.Nodes
                ' Each field adds 17 for margin, plus 17 more when icons are shown. For example, a
                ' 150-wide name with icons needs 184, and the final width becomes 189 after the 5
                ' added below.
                Dim w2 As Single = g.MeasureString(camp.Text, tvCampos.Font, 500, sf).Width
                If TablaEnHoja.Hoja.MostrarIconos Then
                    w2 = w2 + 17
                End If
                w = Math.Max(w, w2 + 17)
            Next
            w = w + 5

            ' Altura deseada
            h = 50
            If tvCampos.Nodes.Count <> 0 Then
                Dim alturaCampos As Single = tvCampos.Nodes.Item(0).Bounds.Height
                If TablaEnHoja.Hoja.MostrarIconos Then
                    alturaCampos = Math.Max(17, alturaCampos)
                End If
                ' Height is 50 plus one row per field. A row is at least 17 with icons, e.g. 10
                ' fields at 16px give 50 + 10×17 = 220.
                h += tvCampos.Nodes.Count * alturaCampos
                ' If the box would pass the parent's bottom edge, it is clipped to the remaining
                ' space (minimum 50) and widened by 20.
                If Me.Top + h > Me.Parent.Height Then
                    h = Math.Max(Me.Parent.Height - Me.Top, 50)
                    w = w + 20
                End If
            End If
            Me.Size = New Size(CInt(w), CInt(h))

        End If
        g.Dispose()
        sf.Dispose()
        Me.ucHojaCatalogo.DibujarRelaciones()
    End Sub

    <Accion("Eliminar", 9)> _
    Public Sub EliminarTabla()
        If Box.Question("¿Desea eliminar esta tabla de esta hoja?") Then
            ' The table is captured first because deleting the TablaEnHoja triggers the handler
            ' that clears TablaEnHoja.
            Dim tabla As Tabla = TablaEnHoja.Tabla
            If Me.Parent IsNot Nothing Then
                Me.Parent.Controls.Remove(Me)
            End If
            Dim UITablaEnHoja As UITablaEnHoja = CType(TablaEnHoja.UI, UITablaEnHoja)
            UITablaEnHoja.EjecutarAccion(AddressOf UITablaEnHoja.EliminaElemento)
            Me.ucHojaCatalogo.RelacionesCambiadas()

            ' Eliminar table del árbol de la página y las hojas, si Tablaenhoja es el único objeto
            If tabla IsNot Nothing AndAlso tabla.Hojas.Count = 0 And tabla.Objetos.Count = 0 And tabla.Relaciones.Count = 0 And tabla.TablaDetalle Is Nothing Then
                tabla.EliminaElemento()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Guarda en una variable la que se acciono con el botón del mouse
    ''' </summary>
    Private Sub TablEnHoja_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles KryptonHeaderGroup1.MouseDown
        ' Dragging starts only when the pointer was last in the middle zone of the header and the
        ' left button is pressed. Edge zones are handled as resizing in ControlMouseMove.
        If ultimaPosicion = ContentAlignment.MiddleCenter AndAlso e.Button = MouseButtons.Left Then
            Dim control = CType(sender, Control)
            Me.BringToFront()
            ' The header's Top is added so the Y offset is in this control's coordinates, not the
            ' header's.
            ClickOffset = New Point(e.X, e.Y + control.Top)
            DoDragDrop(TablaEnHoja, DragDropEffects.All)
        End If
        MyBase.OnMouseDown(e)
    End Sub

    Sub ControlMouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles KryptonHeaderGroup1.MouseUp
    End Sub

    ''' <summary>
    ''' Mueve el cursor segun sea necesario
    ''' </summary>
    Public Sub ControlMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles KryptonHeaderGroup1.MouseMove
        Dim hdrControl = CType(sender, Control)
        ' Converts the pointer from header coordinates to this control's coordinates, which
        ' PosicionMouse and the resize arithmetic expect.
        Dim pt = Me.PointToClient(hdrControl.PointToScreen(New Point(e.X, e.Y)))
        ' While the button is held, ultimaPosicion is not updated, so the zone found before the
        ' press governs the whole resize.
        If e.Button = MouseButtons.Left Then
            Dim minimo = New Size(50, 50)
            Select Case ultimaPosicion
                Case ContentAlignment.BottomLeft
                    Me.Height = Math.Max(pt.Y, minimo.Height)
                    ' Resizing from the left keeps the right edge still. With Width 200 and pt.X =
                    ' -10, Width becomes 210 and Left moves 10 to the left.
                    Me.Width = Math.Max(Me.Width - pt.X, minimo.Width)
                    Me.Left = Me.Left + pt.X
                Case ContentAlignment.BottomRight
                    Me.Height = Math.Max(pt.Y, minimo.Height)
                    Me.Width = Math.Max(pt.X, minimo.Width)
                Case ContentAlignment.BottomCenter
                    Me.Height = Math.Max(pt.Y, minimo.Height)
                Case ContentAlignment.MiddleLeft
                    Me.Width = Math.Max(Me.Width - pt.X, minimo.Width)
                    Me.Left = Me.Left + pt.X
                Case ContentAlignment.MiddleRight
                    Me.Width = Math.Max(pt.X, minimo.Width)
                Case ContentAlignment.MiddleCenter
                    hdrControl.Cursor = Cursors.Hand
            End Select
        Else
            ' With no button pressed, the zone is recomputed only to choose the cursor and to
            ' prepare for the next press.
            ultimaPosicion = PosicionMouse(pt)
            Select Case ultimaPosicion
                Case ContentAlignment.BottomLeft
                    hdrControl.Cursor = Cursors.SizeNESW
                Case ContentAlignment.BottomRight
                    hdrControl.Cursor = Cursors.SizeNWSE
                Case ContentAlignment.BottomCenter
                    hdrControl.Cursor = Cursors.SizeNS
                Case ContentAlignment.MiddleLeft, ContentAlignment.MiddleRight
                    hdrControl.Cursor = Cursors.SizeWE
                Case ContentAlignment.MiddleCenter
                    hdrControl.Cursor = Cursors.Hand
                Case Else
                    hdrControl.Cursor = Cursors.Default
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Shared between MouseMove and MouseDown. It holds the zone from the last mouse move made
    ''' without a button pressed.
    ''' </summary>
    Dim ultimaPosicion As ContentAlignment

    ''' <summary>
    ''' Devuelve la posicion relativa segun el punto que estemos
    ''' </summary>
    Public Function PosicionMouse(ByVal p As Point) As ContentAlignment
        ' Si al estar pulsadas sobre los bordes redimensiona el control
        Dim borde = 8
        ' The bottom resize band, 8 pixels high, exists only while fields are shown, so a
        ' collapsed box can only be resized horizontally.
        If p.Y > Me.Height - borde And Not OcultarCampos Then
            If p.X < borde Then
                Return ContentAlignment.BottomLeft
            ElseIf p.X > Me.Width - borde Then
                Return ContentAlignment.BottomRight
            Else
                Return ContentAlignment.BottomCenter
            End If
        Else
            If p.X < borde Then
                Return ContentAlignment.MiddleLeft
            ElseIf p.X > Me.Width - borde Then
                Return ContentAlignment.MiddleRight
            ElseIf p.X < Me.Width - 25 Then
                Return ContentAlignment.MiddleCenter
            Else
                Return ContentAlignment.TopRight
            End If

        End If
    End Function


    ''' <summary>
    ''' Devuelve las dimensiones de un campo de la tabla
    ''' </summary>
    Public Function BordesCampo(ByVal c As Campo) As Rectangle
        If Not OcultarCampos Then
            For Each nodo As BingoTreeNode In tvCampos.Nodes
                ' Only a visible node for the field gives a field rectangle, converted through
                ' screen coordinates into this control's space.
                If nodo.Elemento Is c AndAlso nodo.IsVisible Then
                    ' Obtenemos las dimensiones del nodo dentro del arbol
                    Dim punto = nodo.Bounds.Location
                    ' Convertimos a coordenadas de control principal
                    punto = Me.PointToClient(tvCampos.PointToScreen(punto))
                    Return New Rectangle(punto, nodo.Bounds.Size)
                End If
            Next
        End If
        ' When fields are hidden, or the field has no visible node, the whole box is returned at
        ' origin (0,0) in its own coordinates.
        Return New Rectangle(New Point(0, 0), Me.Size)
    End Function

    Private Sub TablaEnHoja_AntesDeEliminarElemento(ByVal Elemento As ClaseBase, ByVal e As SydadexAntesEventArgs) Handles TablaEnHoja.AntesDeEliminarElemento
        ' Removes the box from the sheet and drops the model reference before the element is
        ' deleted. The Resize handler checks for that Nothing.
        Me.Parent = Nothing
        TablaEnHoja = Nothing
        Me.ucHojaCatalogo.DibujarRelaciones()
    End Sub

    Private Sub btnCollapse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCollapse.Click
        OcultarCampos = Not OcultarCampos
    End Sub

    ''' <summary>
    ''' Keeps the model size in step with the box. While collapsed, only the width is stored, so the
    ''' expanded height is preserved.
    ''' </summary>
    Private Sub ucTablaEnHoja_Resize(ByVal sender As Object, ByVal e As System.EventArgs)
        If TablaEnHoja IsNot Nothing Then
            If OcultarCampos Then
                TablaEnHoja.Tamanyo = New Size(Me.Width, TablaEnHoja.Tamanyo.Height)
            Else
                TablaEnHoja.Tamanyo = Me.Size
            End If
        End If
    End Sub

    Private Sub ucTablaEnHoja_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub
End Class
End Namespace
