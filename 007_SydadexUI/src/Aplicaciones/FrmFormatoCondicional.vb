' Edits one FormatoCondicional in a dialog that shows one Krypton page per format type. The
' constructor copies each setting of the object into the controls through the form's properties.
' Many settings appear on several pages, so each property setter writes to every copy and each
' getter reads the first copy. Apart from _Indicador, the controls are the only place the edited
' values live until Aceptar checks them, commits the embedded FrmFormula and writes every property
' back into the same object.
Imports Sydadex.BI.Consultas
Imports Sydadex.BI
Imports Sydadex.Framework.Reflection
Imports Sydadex.BI.Core
Imports Sydadex.BI.Catalogos

Namespace Aplicaciones

<Comun.attBingoForm(TiposBase.FormatoCondicional, _
 "Formato condicional", _
 "El formato condicional sirve para establecer el color de la celda en función del resultado de una fórmula. Defina este formato condicional.")> _
Friend Class FrmFormatoCondicional
    Implements Comun.IBingoForm

#Region " datos locales "
    ''' <summary>
    ''' The object being edited. Values reach it only when Aceptar runs, including the Ctrl-click
    ''' path in the type list.
    ''' </summary>
    Private FormatoCondicional As FormatoCondicional
    ''' <summary>
    ''' Formula editor hosted inside PanelFormula. It is created late in the constructor, so
    ''' handlers that run earlier must allow it to be Nothing.
    ''' </summary>
    Private fFormula As Consultas.FrmFormula
    ''' <summary>
    ''' Maps each format type to its page. The type-list handler looks pages up with Item, so a type
    ''' with no entry here would throw KeyNotFoundException there.
    ''' </summary>
    Private DicTabs As New Generic.Dictionary(Of TiposFormatoCondicional, ComponentFactory.Krypton.Navigator.KryptonPage)
#End Region

#Region " constructor "
    Friend Sub New(ByVal fc As FormatoCondicional)
        If fc Is Nothing Then Throw New ArgumentNullException("fc")
        InitializeComponent()
        FormatoCondicional = fc                                 'Tomamos el formato condicional que nos han pedido
        ' The dictionary is filled before TipoFormatoCondicional is set further down, because
        ' selecting a list item can raise SelectedIndexChanged, and that handler reads DicTabs.
        DicTabs.Add(TiposFormatoCondicional.Formula, TabFormula)'y cargamos el diccionario de tabs
        DicTabs.Add(TiposFormatoCondicional.Intervalo, TabIntervalo)
        DicTabs.Add(TiposFormatoCondicional.Rango2Colores, TabEscala2)
        DicTabs.Add(TiposFormatoCondicional.Rango3Colores, TabEscala3)
        DicTabs.Add(TiposFormatoCondicional.TopBottom, TabTopBottom)

        ' The lists must be filled before the Tipo* properties are assigned below. Their setters
        ' search Items for a matching value, and with an empty list nothing would be selected.
        CargarCombo(ListTipoFormato.Items, GetType(TiposFormatoCondicional))
        CargarCombo(cboTipoEscala1.Items, GetType(TiposEscala))
        CargarCombo(cboTipoEscala2.Items, GetType(TiposEscala))
        CargarCombo(cboTipoIntervalo.Items, GetType(TiposIntervalo))
        CargarCombo(cboTipoTopBottom.Items, GetType(TiposTopBottom))
        CargarCombo(cboSubTipoTopBottom.Items, GetType(SubTiposTopBottom))

        ' Removes every page so the type selection can add back only the page that matches.
        TabControl1.Pages.Clear()

        'Inicializamos los valores con los que nos han pasado
        ColorFuente = fc.ColorLetra
        ColorFondo = fc.ColorFondo
        ColorMin = fc.ColorMin
        ColorIntermedio = fc.ColorMedio
        ColorMax = fc.ColorMax
        ' The Indicador setter ignores Nothing, so a format with no indicator leaves the four
        ' indicator text boxes as the designer left them.
        Indicador = fc.Indicador
        ColorearAbajo = fc.ColorearAbajo
        ColorearArriba = fc.ColorearArriba
        txtMinIntervalo.Text = fc.IntervaloMin
        txtMaxIntervalo.Text = fc.IntervaloMax
        ' ValorMin, ValorMax and ValorMedio pass through Single properties that write the number
        ' as text into every copy of the box.
        ValorMinimo = fc.ValorMin
        ValorMaximo = fc.ValorMax
        ValorMedio = fc.ValorMedio
        txtValorTopBottom.Text = fc.ValorTopbottom
        ' Selecting the type in the list triggers the handler that shows the matching page.
        TipoFormatoCondicional = fc.TipoFormato
        ' Besides selecting the combo item, the TipoIntervalo setter also lays out the interval
        ' boxes.
        TipoIntervalo = fc.TipoIntervalo
        SubtipoTopbottom = fc.SubtipoTopbottom
        TipoTopbottom = fc.TipoTopbottom
        TipoEscala = fc.TipoEscala


        'Inicializamos la fórmula del formato condicional
        fFormula = New Consultas.FrmFormula(FormatoCondicional)
        fFormula.Dock = DockStyle.Fill
        PanelFormula.Controls.Add(fFormula)

        TabControl1.NavigatorMode = CType(17, ComponentFactory.Krypton.Navigator.NavigatorMode)
    End Sub
#End Region

#Region " selección de un tipo formato "
    Private Sub ListTipoFormato_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ListTipoFormato.SelectedIndexChanged
        ' Each list item is an EnumItem made by CargarCombo, and Valor holds the enum value.
        Dim tipofc As TiposFormatoCondicional = CType(CType(ListTipoFormato.SelectedItem, EnumItem).Valor, TiposFormatoCondicional)   'Obtenemos el tipo de formato
        Dim tabVisible As ComponentFactory.Krypton.Navigator.KryptonPage = DicTabs.Item(tipofc) 'sacamos la página de estado
        ' The page is replaced only when it differs from the one shown, which avoids clearing and
        ' re-adding the same page.
        If Not TabControl1.SelectedPage Is tabVisible Then  'y si no es la página activa
            TabControl1.Pages.Clear()
            TabControl1.Pages.Add(tabVisible)            '...la hacemos visible.
        End If

        ' The Nothing check matters because this handler can run during the constructor, before
        ' fFormula exists. With Ctrl held, Aceptar first writes the current values into
        ' FormatoCondicional, and then the formula text is reloaded from FormulaHumana.
        If My.Computer.Keyboard.CtrlKeyDown AndAlso Not fFormula Is Nothing Then 'Si está la tecla Ctrl pulsada, cagamos la formula
            Me.Aceptar()
            fFormula.txtFormula.Text = FormatoCondicional.FormulaHumana
        End If
    End Sub
#End Region

#Region " aceptar "
    ''' <summary>
    ''' Returns False and writes nothing when a two- or three-colour scale is chosen with a
    ''' non-numeric indicator. For example, Rango3Colores with a text indicator shows the message
    ''' and stops. A Nothing indicator, or any other format type, passes this check.
    ''' </summary>
    Public Function Aceptar() As Boolean Implements Comun.IBingoForm.Aceptar
        If Not Indicador Is Nothing AndAlso Indicador.TipoDato() <> TiposDatoBNG.Numero AndAlso _
           (TipoFormatoCondicional = TiposFormatoCondicional.Rango2Colores Or TipoFormatoCondicional = TiposFormatoCondicional.Rango3Colores) Then

            Dim sb As New System.Text.StringBuilder
            sb.AppendLine("La definición de este formato condicional no es correcta.")
            sb.AppendLine()
            sb.AppendLine("Este tipo de formato condicioal requiere que el indicador sea de tipo  numérico.")
            Comun.Box.MensajeExclamativo(sb.ToString)
            Return False

        End If

        ' The formula is committed before the remaining fields are copied.
        Me.fFormula.Aceptar()

        ' Every field is written whatever type is selected, so values entered on pages that are
        ' not shown are kept as well.
        With FormatoCondicional         'La asignación se hace cada vez para sobreescribir la anterior.
            .ColorLetra = ColorFuente
            .ColorFondo = ColorFondo
            .ColorMin = ColorMin
            .ColorMedio = ColorIntermedio
            .ColorMax = ColorMax
            .Indicador = Indicador
            .ColorearAbajo = ColorearAbajo
            .ColorearArriba = ColorearArriba
            ' The interval bounds and the top/bottom value are taken straight from the text boxes.
            .IntervaloMin = txtMinIntervalo.Text
            .IntervaloMax = txtMaxIntervalo.Text
            .ValorMin = ValorMinimo
            .ValorMax = ValorMaximo
            .ValorMedio = ValorMedio
            .ValorTopbottom = txtValorTopBottom.Text
            .TipoFormato = TipoFormatoCondicional
            .TipoIntervalo = TipoIntervalo
            .SubtipoTopbottom = SubtipoTopbottom
            .TipoTopbottom = TipoTopbottom
            .TipoEscala = TipoEscala
        End With

        Return True
    End Function
#End Region

#Region " cancelar "
    Public Sub Cancelar() Implements Comun.IBingoForm.Cancelar
    End Sub
#End Region

#Region " Indicador "
    ''' <summary>
    ''' One handler serves all four indicator buttons, because the same indicator appears on every
    ''' page.
    ''' </summary>
    Private Sub btnIndicador1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIndicador1.Click, _
                                                                                                  btnIndicador2.Click, _
                                                                                                  btnIndicador3.Click, _
                                                                                                  btnIndicador4.Click
        Dim sel As New Comun.Seleccionador(TiposBase.Indicador)
        sel.FijarTitulos("Panel", "Seleccione el indicador para este formato condicional")

        ' The candidates are the query's ObjetosConsulta, with the current indicator passed in.
        ' The indicator changes only when the selector returns True.
        If sel.SeleccionarDeLista(FormatoCondicional.Consulta.ObjetosConsulta, Indicador) Then
            Indicador = sel.ElementoSeleccionado
        End If

    End Sub

    ''' <summary>
    ''' Backing field for the indicator. It is the only edited value not stored in a control.
    ''' </summary>
    Private _Indicador As ObjetoConsulta
    Public Property Indicador() As ObjetoConsulta
        Get
            Return _Indicador
        End Get
        Set(ByVal value As ObjetoConsulta)
            ' Nothing is ignored, so once an indicator is set this property cannot clear it.
            If Not value Is Nothing Then
                _Indicador = value
                txtIndicador1.Text = value.Nombre
                txtIndicador2.Text = value.Nombre
                txtIndicador3.Text = value.Nombre
                txtIndicador4.Text = value.Nombre
            End If
        End Set
    End Property
#End Region

#Region " colores "
    ''' <summary>
    ''' Each colour property reads the swatch on the first page and writes the value to every copy,
    ''' so switching format type keeps the same colour. ColorIntermedio has a single swatch.
    ''' </summary>
    Public Property ColorFuente() As Color
        Get
            Return ColorFuente1.StateCommon.Color1
        End Get
        Set(ByVal value As Color)
            ColorFuente1.StateCommon.Color1 = value
            ColorFuente2.StateCommon.Color1 = value
            ColorFuente3.StateCommon.Color1 = value
        End Set
    End Property

    Public Property ColorFondo() As Color
        Get
            Return ColorFondo1.StateCommon.Color1
        End Get
        Set(ByVal value As Color)
            ColorFondo1.StateCommon.Color1 = value
            ColorFondo2.StateCommon.Color1 = value
            ColorFondo3.StateCommon.Color1 = value
        End Set
    End Property

    Public Property ColorMax() As Color
        Get
            Return ColorMax1.StateCommon.Color1
        End Get
        Set(ByVal Value As Color)
            ColorMax1.StateCommon.Color1 = Value
            ColorMax2.StateCommon.Color1 = Value
        End Set
    End Property

    Public Property ColorMin() As Color
        Get
            Return ColorMin1.StateCommon.Color1
        End Get
        Set(ByVal Value As Color)
            ColorMin1.StateCommon.Color1 = Value
            ColorMin2.StateCommon.Color1 = Value
        End Set
    End Property

    Public Property ColorIntermedio() As Color
        Get
            Return ColorIntermedio1.StateCommon.Color1
        End Get
        Set(ByVal Value As Color)
            ColorIntermedio1.StateCommon.Color1 = Value
        End Set
    End Property


    ''' <summary>
    ''' One handler per colour property serves every copy of that swatch.
    ''' </summary>
    Private Sub ColorFondo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColorFondo1.Click, ColorFondo2.Click, ColorFondo3.Click
        Me.ColorFondo = SeleccionarColor(Me.ColorFondo)
    End Sub

    Private Sub ColorFuente_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColorFuente1.Click, ColorFuente2.Click, ColorFuente3.Click
        Me.ColorFuente = SeleccionarColor(Me.ColorFuente)
    End Sub

    Private Sub ColorMax_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ColorMax1.Click, ColorMax2.Click
        ' Ctrl-click swaps the minimum and maximum colours through the setters, so both copies of
        ' each swatch update. For example, min red and max green become min green and max red.
        If My.Computer.Keyboard.CtrlKeyDown Then
            Dim c As Color = ColorMax
            ColorMax = ColorMin
            ColorMin = c
        Else
            Me.ColorMax = SeleccionarColor(ColorMax)
        End If
    End Sub

    ''' <summary>
    ''' This handler does the same swap as the maximum swatch, so Ctrl-click on either swatch
    ''' exchanges the two colours.
    ''' </summary>
    Private Sub ColorMin_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ColorMin1.Click, ColorMin2.Click
        If My.Computer.Keyboard.CtrlKeyDown Then
            Dim c As Color = ColorMax
            ColorMax = ColorMin
            ColorMin = c
        Else
            Me.ColorMin = SeleccionarColor(ColorMin)
        End If
    End Sub

    Private Sub ColorIntermedio_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ColorIntermedio1.Click
        Me.ColorIntermedio = SeleccionarColor(Me.ColorIntermedio)
    End Sub

    ''' <summary>
    ''' Returns the colour passed in when the dialog is not confirmed with OK, so callers can assign
    ''' the result without checking.
    ''' </summary>
    Private Function SeleccionarColor(ByVal c As Color) As Color
        ColorDialog1.Color = c
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            Return ColorDialog1.Color
        Else
            Return c
        End If
    End Function

#End Region

#Region " Colorear "
    ''' <summary>
    ''' Each check box exists twice, once per scale page. The getter reads the first copy and the
    ''' setter sets both copies.
    ''' </summary>
    Public Property ColorearAbajo() As Boolean
        Get
            Return chkExtremoInferior1.Checked
        End Get
        Set(ByVal b As Boolean)
            chkExtremoInferior1.Checked = b
            chkExtremoInferior2.Checked = b
        End Set
    End Property
    Public Property ColorearArriba() As Boolean
        Get
            Return chkExtremoSuperior1.Checked
        End Get
        Set(ByVal b As Boolean)
            chkExtremoSuperior1.Checked = b
            chkExtremoSuperior2.Checked = b
        End Set
    End Property

    ''' <summary>
    ''' Copies the state of whichever box changed into both copies through the property.
    ''' </summary>
    Private Sub chkExtremoInferior1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkExtremoInferior1.CheckedChanged, chkExtremoInferior2.CheckedChanged
        Dim chk As ComponentFactory.Krypton.Toolkit.KryptonCheckBox = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonCheckBox)
        Me.ColorearAbajo = chk.Checked
    End Sub

    Private Sub chkExtremoSuperior1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkExtremoSuperior1.CheckedChanged, chkExtremoSuperior2.CheckedChanged
        Dim chk As ComponentFactory.Krypton.Toolkit.KryptonCheckBox = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonCheckBox)
        Me.ColorearArriba = chk.Checked
    End Sub

    Private Sub txtValorMin1_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtValorMin1.TextChanged
    End Sub

    ''' <summary>
    ''' Non-numeric text cancels validation, which keeps focus in the box. For example, typing "abc"
    ''' holds focus there, while numeric text is mirrored into both minimum boxes through
    ''' ValorMinimo.
    ''' </summary>
    Private Sub txtValorMin1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtValorMin1.Validating, txtValorMin2.Validating
        Dim txt As ComponentFactory.Krypton.Toolkit.KryptonTextBox = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)

        If IsNumeric(txt.Text) Then
            Me.ValorMinimo = txt.Text
        Else
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the minimum boxes, applied to both maximum boxes.
    ''' </summary>
    Private Sub txtValorMax1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtValorMax1.Validating, txtValorMax2.Validating
        Dim txt As ComponentFactory.Krypton.Toolkit.KryptonTextBox = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)
        If IsNumeric(txt.Text) Then
            Me.ValorMaximo = txt.Text
        Else
            e.Cancel = True
        End If
    End Sub


    ''' <summary>
    ''' Only one box holds the middle value, so there is nothing to mirror beyond storing it.
    ''' </summary>
    Private Sub txtValorMedio_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtValorIntermadio2.Validating
        Dim txt As ComponentFactory.Krypton.Toolkit.KryptonTextBox = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)
        If IsNumeric(txt.Text) Then
            Me.ValorMedio = txt.Text
        Else
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Only blocks non-numeric text. Nothing is stored here, because Aceptar reads
    ''' txtValorTopBottom.Text directly.
    ''' </summary>
    Private Sub txtValorTopBottom_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtValorTopBottom.Validating
        e.Cancel = Not IsNumeric(txtValorTopBottom.Text)
    End Sub

    ''' <summary>
    ''' The getter converts the box text to Single implicitly. It relies on the Validating handlers
    ''' having kept that text numeric.
    ''' </summary>
    Public Property ValorMinimo() As Single
        Get
            Return txtValorMin1.Text
        End Get
        Set(ByVal value As Single)
            txtValorMin1.Text = value
            txtValorMin2.Text = value
        End Set
    End Property

    Public Property ValorMaximo() As Single
        Get
            Return txtValorMax1.Text
        End Get
        Set(ByVal value As Single)
            txtValorMax1.Text = value
            txtValorMax2.Text = value
        End Set
    End Property

    Public Property ValorMedio() As Single
        Get
            Return txtValorIntermadio2.Text
        End Get
        Set(ByVal value As Single)
            txtValorIntermadio2.Text = value
        End Set
    End Property
#End Region

#Region " criterio "
    ''' <summary>
    ''' The setter selects the first item whose Valor equals the value. If no item matches, the
    ''' current selection stays.
    ''' </summary>
    Public Property TipoFormatoCondicional() As TiposFormatoCondicional
        Get
            Return CType(CType(ListTipoFormato.SelectedItem, EnumItem).Valor, TiposFormatoCondicional)
        End Get
        Set(ByVal value As TiposFormatoCondicional)
            Dim e As EnumItem
            For Each e In ListTipoFormato.Items
                If e.Valor.Equals(value) Then
                    ListTipoFormato.SelectedItem = e
                    Exit Property
                End If
            Next
        End Set
    End Property
    ''' <summary>
    ''' Besides selecting the item, the setter shows the upper-bound box only for Entre and resizes
    ''' the lower box to suit.
    ''' </summary>
    Public Property TipoIntervalo() As TiposIntervalo
        Get
            Return CType(CType(cboTipoIntervalo.SelectedItem, EnumItem).Valor, TiposIntervalo)
        End Get
        Set(ByVal value As TiposIntervalo)
            Dim e As EnumItem
            For Each e In cboTipoIntervalo.Items
                If e.Valor.Equals(value) Then
                    cboTipoIntervalo.SelectedItem = e
                    Exit For
                End If
            Next
            Dim visible As Boolean = value = TiposIntervalo.Entre
            lblY.Visible = visible
            txtMaxIntervalo.Visible = visible
            If visible Then
                ' With both boxes shown, the lower box takes the upper box's width.
                txtMinIntervalo.Width = txtMaxIntervalo.Width
            Else
                ' With the upper box hidden, the lower box stretches to the upper box's right
                ' edge. For example, Left 10 and Right 200 give a width of 190.
                txtMinIntervalo.Width = txtMaxIntervalo.Right - txtMinIntervalo.Left
            End If
        End Set
    End Property
    Public Property TipoTopbottom() As TiposTopBottom
        Get
            Return CType(CType(cboTipoTopBottom.SelectedItem, EnumItem).Valor, TiposTopBottom)
        End Get
        Set(ByVal value As TiposTopBottom)
            Dim e As EnumItem
            For Each e In cboTipoTopBottom.Items
                If e.Valor.Equals(value) Then
                    cboTipoTopBottom.SelectedItem = e
                    Exit Property
                End If
            Next
        End Set
    End Property
    Public Property SubtipoTopbottom() As SubTiposTopBottom
        Get
            Return CType(CType(cboSubTipoTopBottom.SelectedItem, EnumItem).Valor, SubTiposTopBottom)
        End Get
        Set(ByVal value As SubTiposTopBottom)
            Dim e As EnumItem
            For Each e In cboSubTipoTopBottom.Items
                If e.Valor.Equals(value) Then
                    cboSubTipoTopBottom.SelectedItem = e
                    Exit Property
                End If
            Next
        End Set
    End Property
    ''' <summary>
    ''' Keeps both scale combos on the same value. The first loop leaves with Exit For so that the
    ''' second combo is still updated.
    ''' </summary>
    Public Property TipoEscala() As TiposEscala
        Get
            Return CType(CType(cboTipoEscala1.SelectedItem, EnumItem).Valor, TiposEscala)
        End Get
        Set(ByVal value As TiposEscala)
            Dim e As EnumItem
            For Each e In cboTipoEscala1.Items
                If e.Valor.Equals(value) Then
                    cboTipoEscala1.SelectedItem = e
                    Exit For
                End If
            Next
            For Each e In cboTipoEscala2.Items
                If e.Valor.Equals(value) Then
                    cboTipoEscala2.SelectedItem = e
                    Exit Property
                End If
            Next
        End Set
    End Property


    ''' <summary>
    ''' Fills the list with one EnumItem per enum value, in the order Enum.GetValues returns. The
    ''' list is cleared first, so calling this again does not duplicate items.
    ''' </summary>
    Private Shared Sub CargarCombo(ByVal c As System.Collections.IList, ByVal enumType As System.Type)
        c.Clear()
        Dim e As System.Enum
        For Each e In [Enum].GetValues(enumType)
            c.Add(New EnumItem(e))
        Next
    End Sub

    ''' <summary>
    ''' Both combos share this handler. Setting TipoEscala selects the same value in the other
    ''' combo, and when that raises this handler again, it only reassigns identical values.
    ''' </summary>
    Private Sub cboTipoEscala1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTipoEscala1.SelectedIndexChanged, cboTipoEscala2.SelectedIndexChanged
        Dim cbo As ComponentFactory.Krypton.Toolkit.KryptonComboBox = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonComboBox)
        Me.TipoEscala = CType(CType(cbo.SelectedItem, EnumItem).Valor, TiposEscala)
    End Sub

    Private Sub cboTipoIntervalo_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTipoIntervalo.SelectedValueChanged
        ' Assigning the property to itself reruns the setter's layout logic whenever the user
        ' picks another interval type.
        Me.TipoIntervalo = Me.TipoIntervalo
    End Sub
#End Region

    Private Sub ColorMin1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ColorMin1.Paint

    End Sub
End Class
End Namespace
