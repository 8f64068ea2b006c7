' Shows the children of a ClaseBase parent as a list that can open an element's properties,
' forward drag-and-drop to the parent, reorder items and show a context menu. BingoListAdmin is
' the hosting control. It wraps its Krypton list box in a BingoListBox, shows the parent's name in
' the header and exposes the button, help and reorder settings. BingoListBox fills the list from
' the parent's Hijos when the parent is assigned, then appends an item each time the parent raises
' NuevoHijo. Mouse down records the pressed element, mouse move with the left button moves it in
' both the list and the model, and a right-button release shows a context menu.
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun
Namespace Controles
Friend Class BingoListAdmin

    ''' <summary>
    ''' Raised only by the new-element button; this control creates nothing itself, and a new
    ''' element appears in the list only when the parent raises NuevoHijo.
    ''' </summary>
    Public Event NuevoElemento As EventHandler(Of SydadexEmptyEventArgs)

    Private WithEvents BingoListBox As BingoListBox
    Public Sub New(ByVal padre As ClaseBase)
        InitializeComponent()
        ' Passing the parent to the constructor fills the list with its current children and
        ' subscribes to its NuevoHijo event.
        BingoListBox = New BingoListBox(Me.KryptonListBox1, padre)
        If Not padre Is Nothing Then
            Me.KryptonHeader1.Text = padre.Nombre
        End If
        Me.Dock = DockStyle.Fill
        ' The help group stays hidden until TextoAyuda is assigned.
        Me.KryptonGroup1.Visible = False
    End Sub

    Private Sub btnOpcionesDiagrama_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        RaiseEvent NuevoElemento(Me, SydadexEmptyEventArgs.Empty)
    End Sub

    Private Sub BingoListBox_DoubleClick(ByVal sender As Object, ByVal e As SydadexBaseEventArgs) Handles BingoListBox.DoubleClick
        ' The element here is never Nothing, because BingoListBox raises DoubleClick only when a
        ' selection exists.
        e.Elemento.UI.AbrirPropiedades()
    End Sub

    Public Property TextoBoton() As String
        Get
            Return Me.btnNuevo.Text
        End Get
        Set(value As String)
            Me.btnNuevo.Text = value
        End Set
    End Property

    Public Property TextoAyuda() As String
        Get
            Return Me.helpLabel.Text
        End Get
        Set(value As String)
            Me.helpLabel.Text = value
            ' Assigning any text, even an empty one, reveals the help group, and this property
            ' never hides it again.
            Me.KryptonGroup1.Visible = True
        End Set
    End Property

    ''' <summary>
    ''' Besides enabling drag reordering, reorder mode makes every left press select the item under
    ''' the cursor.
    ''' </summary>
    Public Property PermitirReordenar As Boolean
        Get
            Return BingoListBox.PermitirReordenar
        End Get
        Set(value As Boolean)
            BingoListBox.PermitirReordenar = value
        End Set
    End Property

    Public Property PermitirNuevo As Boolean
        Get
            Return btnNuevo.Visible
        End Get
        Set(value As Boolean)
            ' Hiding the button leaves no way for the user to raise NuevoElemento from this
            ' control.
            btnNuevo.Visible = value
        End Set
    End Property
End Class

Friend Class BingoListBox
    Private KryptonListBox As ComponentFactory.Krypton.Toolkit.KryptonListBox
    Private WithEvents ListBox As ListBox
    ''' <summary>
    ''' Declared WithEvents so items are appended for whichever parent is currently assigned;
    ''' reassigning the field moves the subscription.
    ''' </summary>
    Private WithEvents _ElementoPadre As ClaseBase
    ''' <summary>
    ''' Element under the cursor at the last qualifying press; Nothing means no drag is in progress
    ''' and blocks the right-click menu logic from matching an item.
    ''' </summary>
    Private ElementoClicado As ClaseBase

    Public Sub New(klb As ComponentFactory.Krypton.Toolkit.KryptonListBox)
        KryptonListBox = klb
        ListBox = klb.ListBox
        KryptonListBox.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
    End Sub

    Public Sub New(klb As ComponentFactory.Krypton.Toolkit.KryptonListBox, Padre As ClaseBase)
        Me.New(klb)
        Me.ElementoPadre = Padre
    End Sub

    Public Property ElementoPadre As ClaseBase
        Get
            Return _ElementoPadre
        End Get
        Set(value As ClaseBase)
            ' Rebuilds the list: clears it, then adds one item per child in Hijos order; a Nothing
            ' parent leaves the list empty.
            KryptonListBox.Items.Clear()
            If Not value Is Nothing Then
                For Each elem As ClaseBase In value.Hijos
                    KryptonListBox.Items.Add(New BingoListItem(KryptonListBox, elem))
                Next
            End If
            _ElementoPadre = value
        End Set
    End Property
    Public Property PermitirDrop() As Boolean
        Get
            Return ListBox.AllowDrop
        End Get
        Set(value As Boolean)
            ListBox.AllowDrop = value
        End Set
    End Property

    Public Property ElementoSeleccionado As ClaseBase
        Get
            Dim itembingo = KryptonListBox.SelectedItem

            If Not itembingo Is Nothing AndAlso TypeOf itembingo Is BingoListItem Then
                Return DirectCast(itembingo, BingoListItem).Elemento
            Else
                Return Nothing
            End If
        End Get
        Set(value As ClaseBase)
            ' If the value is not in the list, the loop finds no match and the current selection
            ' is kept.
            If value Is ElementoSeleccionado Then
                Return
            End If
            If value Is Nothing Then
                KryptonListBox.SelectedItem = Nothing
            Else
                For Each item In KryptonListBox.Items
                    If TypeOf item Is BingoListItem AndAlso CType(item, BingoListItem).Elemento Is value Then
                        KryptonListBox.SelectedItem = item
                        Return
                    End If
                Next
            End If
        End Set
    End Property

    Public Event DoubleClick(ByVal sender As Object, ByVal e As SydadexBaseEventArgs)


    Private Sub ListBox_Disposed(sender As Object, e As EventArgs) Handles ListBox.Disposed
        ' Clearing the field drops the NuevoHijo subscription, so a disposed list no longer
        ' receives new items.
        _ElementoPadre = Nothing
    End Sub
    Private Sub ListBox_DoubleClick(sender As Object, e As EventArgs) Handles ListBox.DoubleClick
        If Not ElementoSeleccionado Is Nothing Then
            RaiseEvent DoubleClick(Me, New SydadexBaseEventArgs(ElementoSeleccionado))
        End If
    End Sub

    Private Sub ListBox_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles ListBox.DragDrop
        Dim padre = ElementoPadre
        ' Drop handling belongs to the parent and runs only when it admits drops.
        If Not padre Is Nothing AndAlso padre.AdmiteDrop Then
            padre.Elemento_DragDrop(sender, e)
        End If
    End Sub

    Private Sub ListBox_DragOver(sender As System.Object, e As System.Windows.Forms.DragEventArgs) Handles ListBox.DragOver
        Dim padre = ElementoPadre
        If Not padre Is Nothing AndAlso padre.AdmiteDrop Then
            padre.Elemento_DragOver(sender, e)
        End If
    End Sub

    Private Sub KryptonListBox_MouseDown(sender As Object, e As MouseEventArgs) Handles ListBox.MouseDown
        ElementoClicado = Nothing

        Dim indiceClic = IndexAt(e.X, e.Y)

        ' With the right button or in reorder mode, the item under the cursor is selected (the
        ' selection is cleared on empty space) and remembered for MouseMove and MouseUp.
        If e.Button = MouseButtons.Right Or PermitirReordenar Then
            KryptonListBox.SelectedIndex = indiceClic
            ElementoClicado = ElementoSeleccionado
        Else
            'Borrado de la selección en el grid cuando se pulsa en
            'un elemento libre o se pulse control sobre el seleccionado
            If My.Computer.Keyboard.CtrlKeyDown Then
                ' A Ctrl-click on the selected item deselects it, and a plain click on empty space
                ' clears the selection; other clicks keep the ListBox's default behaviour.
                If KryptonListBox.SelectedIndex = indiceClic Then
                    KryptonListBox.SelectedItem = Nothing
                End If
            Else
                If indiceClic = -1 Then
                    KryptonListBox.SelectedItem = Nothing
                End If
            End If
        End If
    End Sub

    Public Property PermitirReordenar As Boolean = False

    Private Sub ListBox_MouseMove(sender As Object, e As MouseEventArgs) Handles ListBox.MouseMove
        ' A drag needs the left button held, reorder mode on and a press that landed on an item.
        If e.Button = MouseButtons.Left And PermitirReordenar And Not ElementoClicado Is Nothing Then
            Dim elemento = ElementoAt(e.X, e.Y)
            If Not elemento Is Nothing And Not ElementoClicado Is elemento Then
                Dim bingoitem = BingoListItem(ElementoClicado)
                If Not bingoitem Is Nothing Then
                    ' With items A,B,C, pressing on A and moving over C gives index 2. Removing A
                    ' leaves B,C, and inserting at 2 gives B,C,A.
                    Dim index = IndexAt(e.X, e.Y)
                    KryptonListBox.Items.Remove(bingoitem)
                    KryptonListBox.Items.Insert(index, bingoitem)
                    KryptonListBox.SelectedIndex = index

                    Dim anterior As ClaseBase = Nothing
                    ' The new list order is walked to find the element before the moved one, and
                    ' the model is updated to match. In the A,B,C example the predecessor is C, so
                    ' A.MoverDespuesDe(C) runs. A moved element that ends up first is placed
                    ' before the parent's first child instead.
                    For Each item As BingoListItem In ListBox.Items
                        If item.Elemento Is ElementoClicado Then
                            If anterior Is Nothing Then
                                anterior = ElementoClicado.Padre.Hijos.First
                                If Not anterior Is ElementoClicado Then
                                    ElementoClicado.MoverAntesDe(anterior)
                                End If
                            Else
                                If Not anterior Is ElementoClicado Then
                                    ElementoClicado.MoverDespuesDe(anterior)
                                End If
                            End If

                        End If
                        anterior = item.Elemento
                    Next
                End If
            End If
        End If
    End Sub

    Private Sub ListBox_MouseUp(sender As Object, e As MouseEventArgs) Handles ListBox.MouseUp
        If e.Button = MouseButtons.Right Then
            ' The menu appears only if release and press hit the same item, so pressing on one
            ' item and releasing on another shows nothing. On empty space both are Nothing, so the
            ' parent's menu is shown.
            KryptonListBox.SelectedIndex = IndexAt(e.X, e.Y)
            If ElementoSeleccionado Is ElementoClicado Then
                Dim elemento = If(ElementoSeleccionado, ElementoPadre)
                If Not elemento Is Nothing AndAlso Not elemento.UI Is Nothing Then
                    CType(elemento.UI, UIBase).AutoAcciones.ShowContextMenu(KryptonListBox)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Linear search by reference over the list items; a Nothing argument or an element not in the
    ''' list returns Nothing.
    ''' </summary>
    Private Function BingoListItem(ByVal b As ClaseBase) As BingoListItem
        If Not b Is Nothing Then
            For Each item As BingoListItem In KryptonListBox.Items
                If item.Elemento Is b Then
                    Return item
                End If
            Next
        End If
        Return Nothing
    End Function
    Private Function IndexAt(ByVal x As Integer, ByVal y As Integer) As Int32
        Dim indice = Me.KryptonListBox.ListBox.IndexFromPoint(x, y)
        ' IndexFromPoint can return 65535 when nothing is hit (not ListBox.NoMatches, which is
        ' -1), so any index past the last item is treated as no hit (-1).
        If indice >= KryptonListBox.Items.Count Then
            indice = -1
        End If
        ' An index within range is also checked against its item's rectangle, so a point outside
        ' every item's bounds yields -1.
        If indice >= 0 Then
            If Not KryptonListBox.GetItemRectangle(indice).Contains(x, y) Then
                indice = -1
            End If
        End If
        Return indice
    End Function
    Private Function ElementoAt(ByVal x As Integer, ByVal y As Integer) As ClaseBase
        Dim indice = IndexAt(x, y)
        If indice < 0 Then
            Return Nothing
        End If
        ' IndexAt has already limited the index to the item count, so this lookup stays in range.
        Dim bingoitem = KryptonListBox.Items.Item(indice)
        If Not bingoitem Is Nothing AndAlso TypeOf bingoitem Is BingoListItem Then
            Return DirectCast(bingoitem, BingoListItem).Elemento
        Else
            Return Nothing
        End If
    End Function

    Private Sub _ElementoPadre_NuevoHijo(ByVal sender As Object, ByVal e As SydadexNuevoHijoEventArgs) Handles _ElementoPadre.NuevoHijo
        ' The new child is always appended at the end, whatever its position in Hijos.
        KryptonListBox.Items.Add(New BingoListItem(KryptonListBox, e.NuevoHijo))
    End Sub

End Class

End Namespace
