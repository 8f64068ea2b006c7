' Builds the criterion-value editor of a query filter and turns what the user enters into a code
' string and back. Cargar picks one of five panels from the operator and the object's data type.
' PanelVisible then swaps that panel into SplitContainer1.Panel1 and falls back from a
' list-of-values variant to its plain one when no value list exists. ValoresSeleccionados reads or
' writes the entries of whichever panel is showing, converting them through SeleccionFiltro with
' the current TipoDato. The text boxes and month calendars are kept in step through PrimerValor,
' SegundoValor and FechaSeleccionada. A typed search narrows the value list shown in both LOV list
' boxes.
Imports System.Text
Imports ComponentFactory.Krypton.Navigator
Imports ComponentFactory.Krypton.Toolkit
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI.Consultas
Imports Sydadex.BI.Core
Imports Sydadex.Framework.Completion
Imports QWhale.Editor
Imports Sydadex.Framework.General

Namespace Consultas
Friend Class ucFiltro


    Inherits UserControl
    Public Sub New()
        ' Llamada necesaria para el Diseñador.
        InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        ' añado los paneles
        DicPaneles.Add(EnumPanelesFiltro.ListaLov, PanelListaLOV)
        ' Each enum value maps to exactly one panel; PanelVisible looks the panel up here, so
        ' every EnumPanelesFiltro member needs an entry or the setter throws KeyNotFoundException.
        DicPaneles.Add(EnumPanelesFiltro.Lista, PanelLista)
        DicPaneles.Add(EnumPanelesFiltro.ValorLov, PanelValorLOV)
        DicPaneles.Add(EnumPanelesFiltro.Valor, PanelValor)
        DicPaneles.Add(EnumPanelesFiltro.Nada, PanelNada)
        ' quito los contenidos
        For Each p As KryptonPage In Me.TabControl1.Pages
            ' Each page of TabControl1 loses its first child control; from here on, the panels in
            ' DicPaneles are shown one at a time in SplitContainer1.Panel1.
            p.Controls.Remove(p.Controls(0))
        Next
        ' Oculto todos los paneles
        SplitContainer1.Panel1.Controls.Clear()
        ' Asigno el filtro Nada por defecto
        PanelVisible = EnumPanelesFiltro.Nada
        ' listLOV2 feeds a single value (btnAdd2 takes only the first selected item), while
        ' listLOV1 may add several items to the list at once.
        listLOV2.SelectionMode = SelectionMode.One
        listLOV1.SelectionMode = SelectionMode.MultiExtended
        ' Wired to the inner ListBox of each control, because that is where a double-click on a
        ' row is raised.
        AddHandler ListaSeleccion1.ListBox.DoubleClick, AddressOf listSeleccion_DoubleClick
        AddHandler listLOV1.ListBox.DoubleClick, AddressOf listLOV1_DoubleClick
        AddHandler listLOV2.ListBox.DoubleClick, AddressOf listLOV2_DoubleClick
    End Sub

#Region "Paneles"
    ''' <summary>
    ''' Fields hold the state of the last Cargar; TipoDato drives both the calendars and the
    ''' conversion done in ValoresSeleccionados.
    ''' </summary>
    Private DicPaneles As New Dictionary(Of EnumPanelesFiltro, KryptonPanel)
    Private TipoDato As TiposDatoBNG
    Private Operador As TiposOperador
    Public Enum EnumPanelesFiltro As Integer
        ListaLov
        Lista
        ValorLov
        Valor
        Nada
    End Enum
    ''' <summary>
    ''' Starts at the enum default ListaLov, so the constructor's assignment of Nada differs from it
    ''' and is not skipped by the setter's early exit.
    ''' </summary>
    Private _PanelVisible As EnumPanelesFiltro


    ''' <summary>
    ''' Query objects never get a value list here, so the toggle button is hidden as well.
    ''' </summary>
    Public Sub Cargar(o As TiposOperador, obj As ObjetoConsulta)
        Cargar(o, obj, False)
        btnMostrarLOV.Visible = False
    End Sub

    Public Sub Cargar(o As TiposOperador, obj As ClaseBase, MostrarLOV As Boolean)
        ' The current entries are read as codes before anything changes and written back at the
        ' end. What the user typed therefore survives an operator change and reappears in the new
        ' panel's layout.
        Dim v As String = ValoresSeleccionados
        Dim l As IEnumerable(Of Object) = Nothing
        Dim EP As EnumPanelesFiltro = EnumPanelesFiltro.Nada
        Me.Operador = o
        If obj Is Nothing Then
            ' Only the local o becomes Nulo. TipoDato keeps the value from the previous load.
            o = TiposOperador.Nulo
            l = Nothing
        ElseIf TypeOf obj Is ObjetoConsulta Then
            l = Nothing
            TipoDato = CType(obj, ObjetoConsulta).TipoDato
        Else
            ' Any object that is neither Nothing nor an ObjetoConsulta is cast to
            ' Catalogos.Objeto, and a bad type throws InvalidCastException here.
            Dim Objeto = CType(obj, Sydadex.BI.Catalogos.Objeto)
            If Objeto.PermitirLOV Then
                l = Objeto.ListaValores
            End If
            TipoDato = Objeto.TipoDato
        End If
        'Pongo los calendarios
        MonthCalendar1.Visible = TipoDato = TiposDatoBNG.Fecha
        MonthCalendar2.Visible = TipoDato = TiposDatoBNG.Fecha
        MonthCalendar3.Visible = TipoDato = TiposDatoBNG.Fecha
        ' En uses the list panels; Entre, Igual and MayorQue always use a plain value with no LOV.
        ' Other operators use a value, with the LOV if requested. For example, MostrarLOV True
        ' with En gives ListaLov, which PanelVisible lowers to Lista when l stayed Nothing.
        Select Case o
            Case TiposOperador.Nulo
                l = Nothing
                EP = EnumPanelesFiltro.Nada
            Case TiposOperador.En
                If MostrarLOV Then
                    EP = EnumPanelesFiltro.ListaLov
                Else
                    EP = EnumPanelesFiltro.Lista
                End If
            Case TiposOperador.Entre, TiposOperador.Igual, TiposOperador.MayorQue
                l = Nothing
                EP = EnumPanelesFiltro.Valor
            Case Else
                If MostrarLOV Then
                    EP = EnumPanelesFiltro.ValorLov
                Else
                    EP = EnumPanelesFiltro.Valor
                End If
        End Select
        'Pongo los paneles de números
        lblEntre.Visible = o = TiposOperador.Entre
        txtValorSeleccionadoEntre.Visible = o = TiposOperador.Entre
        MonthCalendar3.Visible = o = TiposOperador.Entre And TipoDato = TiposDatoBNG.Fecha
        ' ListaValores is set before PanelVisible because the setter's fallback consults
        ' TieneListaValores.
        ListaValores = l
        PanelVisible = EP
        ValoresSeleccionados = v
    End Sub

    Public Property PanelVisible As EnumPanelesFiltro
        Get
            Return _PanelVisible
        End Get
        Set
            ' With no value list, the LOV variants fall back to their plain panels, so an LOV
            ' panel never shows empty.
            If Value = EnumPanelesFiltro.ListaLov And Not TieneListaValores() Then
                Value = EnumPanelesFiltro.Lista
            End If
            If Value = EnumPanelesFiltro.ValorLov And Not TieneListaValores() Then
                Value = EnumPanelesFiltro.Valor
            End If
            ' The early exit keeps Panel1's child untouched when nothing changes, but the button
            ' text and MostrarLOV are then not refreshed either.
            If Value = PanelVisible Then Exit Property
            _PanelVisible = Value
            SplitContainer1.Panel1.Controls.Clear()
            SplitContainer1.Panel1.Controls.Add(DicPaneles.Item(Value))
            Select Case Value
                Case EnumPanelesFiltro.ValorLov, EnumPanelesFiltro.ListaLov
                    btnMostrarLOV.Text = "Ocultar lista de valores"
                    MostrarLOV = True
                Case Else
                    btnMostrarLOV.Text = "Mostrar lista de valores"
                    MostrarLOV = False
            End Select
        End Set
    End Property

#End Region

#Region "Control para mostrar LOV"
    Private Function TieneListaValores() As Boolean
        Return ListaValores IsNot Nothing
    End Function

    ''' <summary>
    ''' A fresh reference rebuilds both LOV list boxes. Assigning the same reference again only
    ''' updates the button's Enabled state.
    ''' </summary>
    Private _ListaValores As IEnumerable(Of Object)
    Public Property ListaValores As IEnumerable(Of Object)
        Get
            Return _ListaValores
        End Get
        Set
            If Not Value Is ListaValores Then
                'Quito la lista
                _ListaValores = Value
                listLOV1.Items.Clear()
                listLOV2.Items.Clear()
                If Not Value Is Nothing Then
                    ' An empty search fills the boxes with the whole list, since ContieneTexto("")
                    ' splits to one empty word, which every text contains.
                    BuscarTexto("")
                End If
            End If
            btnMostrarLOV.Enabled = Value IsNot Nothing
        End Set
    End Property
    ''' <summary>
    ''' In list mode the entries are read from the visible panel and written back into both list
    ''' controls. Toggling between Lista and ListaLov thus shows the same values.
    ''' </summary>
    Private Sub btnMostrarLOV_Click(sender As Object, e As EventArgs) Handles btnMostrarLOV.Click
        If EsLista() Then
            ValoresSeleccionados = ValoresSeleccionados
        End If
        Select Case PanelVisible
            Case EnumPanelesFiltro.Lista
                PanelVisible = EnumPanelesFiltro.ListaLov
            Case EnumPanelesFiltro.ListaLov
                PanelVisible = EnumPanelesFiltro.Lista
            Case EnumPanelesFiltro.Valor
                PanelVisible = EnumPanelesFiltro.ValorLov
            Case EnumPanelesFiltro.ValorLov
                PanelVisible = EnumPanelesFiltro.Valor
            Case Else
        End Select
    End Sub
    Private _MostrarLOV As Boolean
    Public Property MostrarLOV() As Boolean
        Get
            Return _MostrarLOV
        End Get
        Set(value As Boolean)
            _MostrarLOV = value
        End Set
    End Property
    'Control de búsqueda y 
    Dim UltimoTextoBuscado As String
    Private UltimosValoresSeleccionados As IEnumerable(Of Object) = Nothing
    ''' <summary>
    ''' Busca un texto en los valores
    ''' </summary>
    ''' <param name="texto"></param>
    ''' <remarks>El problema de hacerlo de esta manera, es que los valores que se muestran no son los seleccionados, sino los que contienen el texto buscado, el problema se podría solucionar teniendo dos valores: los seleccionados y los disponibles. Al filtrar lo hacemos a partir de los valores disponibles, y al quitarle el texto los juntamos con los seleccionados</remarks>
    Private Sub BuscarTexto(texto As String)
        Dim ListaLOV As IEnumerable(Of Object)
        ' Narrowing applies only when the new text extends the old one. For example, "ma" followed
        ' by "mad" filters the earlier matches, while deleting a letter or clearing the box
        ' restarts from ListaValores.
        If Not UltimosValoresSeleccionados Is Nothing AndAlso Not UltimoTextoBuscado = "" AndAlso texto.Contains(UltimoTextoBuscado) Then
            'Si es la continuación de una búsqueda anterior, partimos de los valores que se habían encontrado para evitar tener que traer todos los valores
            ListaLOV = (From s In UltimosValoresSeleccionados Where ContieneTexto(texto, s.ToString)).ToArray
        Else
            'La implementación es muy mejorable, porque cada vez que se teclea una letra, filtra toda la lista
            ListaLOV = (From s In ListaValores Where ContieneTexto(texto, s.ToString)).ToArray
        End If
        ' Stored before the search boxes are written below, so their TextChanged handlers see the
        ' same text and do not search again.
        UltimoTextoBuscado = texto
        listLOV1.Items.Clear()
        listLOV2.Items.Clear()
        ' At most 25000 matches are displayed, although the cache keeps all matches for narrowing.
        For Each o As Object In ListaLOV.Take(25000)
            Dim s As String = Cadena.EnCadena(o)
            If o.GetType Is GetType(Date) Then
                s = CType(o, Date).ToShortDateString
            End If
            listLOV1.Items.Add(s)
            listLOV2.Items.Add(s)
        Next
        txtBuscar1.Text = texto
        txtBuscar2.Text = texto
        UltimosValoresSeleccionados = ListaLOV
    End Sub
    Private Sub txtBuscar1_TextChanged(sender As Object, e As EventArgs) Handles txtBuscar1.TextChanged
        If txtBuscar1.Text = UltimoTextoBuscado Then Exit Sub
        BuscarTexto(txtBuscar1.Text)
    End Sub
    Private Sub txtBuscar2_TextChanged(sender As Object, e As EventArgs) Handles txtBuscar2.TextChanged
        If txtBuscar2.Text = UltimoTextoBuscado Then Exit Sub
        BuscarTexto(txtBuscar2.Text)
    End Sub
    ''' <summary>
    ''' Matches when every space-separated word occurs anywhere in the text, ignoring case. For
    ''' example, "san jo" matches "San José", and a double space yields an empty word that always
    ''' matches.
    ''' </summary>
    Private Shared Function ContieneTexto(TextoBuscado As String, Texto As String) As Boolean
        Dim ListaPalabras As String() = TextoBuscado.ToLower.Split(" "c)
        For Each palabara_buscada In ListaPalabras
            If Not Texto.ToLower.Contains(palabara_buscada) Then Return False
        Next
        Return True
    End Function
    Private Sub btnAdd1_Click(sender As Object, e As EventArgs) Handles btnAdd1.Click
        ' Items already in ListaSeleccion1 are skipped, so adding the same value twice leaves a
        ' single entry.
        For Each s As String In listLOV1.SelectedItems
            If Not EstaSeleccionado(s) Then
                ListaSeleccion1.Items.Add(s)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Linear scan with exact, case-sensitive string equality.
    ''' </summary>
    Public Function EstaSeleccionado(s As String) As Boolean
        For Each sel As String In ListaSeleccion1.Items
            If sel = s Then Return True
        Next
        Return False
    End Function
    Private Sub btnRemove1_Click(sender As Object, e As EventArgs) Handles btnRemove1.Click
        ' Always takes the first selected item, because removing it shrinks SelectedItems;
        ' enumerating that collection while removing would fail.
        Do Until ListaSeleccion1.SelectedItems.Count = 0
            Dim s As String = ListaSeleccion1.SelectedItems(0)
            ListaSeleccion1.Items.Remove(s)
        Loop
    End Sub
    Private Sub listLOV1_DoubleClick(sender As Object, e As EventArgs) Handles listLOV1.DoubleClick
        btnAdd1_Click(sender, e)
    End Sub
    Private Sub listSeleccion_DoubleClick(sender As Object, e As EventArgs) Handles ListaSeleccion1.DoubleClick
        btnRemove1_Click(sender, e)
    End Sub
    Private Sub btnAdd2_Click(sender As Object, e As EventArgs) Handles btnAdd2.Click
        ' With nothing selected the value box is cleared. The text is set directly, so the second
        ' box and the calendars are not updated here.
        If listLOV2.SelectedItems.Count = 0 Then
            txtValorSeleccionado1.Text = ""
        Else
            txtValorSeleccionado1.Text = listLOV2.SelectedItems(0)
        End If
    End Sub
    Private Sub listLOV2_DoubleClick(sender As Object, e As EventArgs) Handles listLOV2.DoubleClick
        btnAdd2_Click(sender, e)
    End Sub
#End Region

#Region "Valor seleccionado"
    Private Function EsLista() As Boolean
        Return PanelVisible = EnumPanelesFiltro.Lista Or PanelVisible = EnumPanelesFiltro.ListaLov
    End Function
    Private Function EsValor() As Boolean
        Return PanelVisible = EnumPanelesFiltro.Valor Or PanelVisible = EnumPanelesFiltro.ValorLov
    End Function

    ''' <summary>
    ''' The getter reads only the panel on screen: lines of ListaSeleccion2 for Lista, items of
    ''' ListaSeleccion1 for ListaLov, two values for Entre, one for a value panel, and one empty
    ''' string for Nada.
    ''' </summary>
    Friend Property ValoresSeleccionados As String
        Get
            Dim ListaSeleccionada As New List(Of Object)
            If PanelVisible = EnumPanelesFiltro.Lista Then
                ' One value per line, whatever ends it (CR LF, or LF alone as Mono's box writes
                ' it). An empty line, such as the one after the setter's last newline, is no value.
                For Each AddingStr In ListaSeleccion2.Lines
                    If AddingStr <> "" Then ListaSeleccionada.Add(AddingStr)
                Next
            ElseIf PanelVisible = EnumPanelesFiltro.ListaLov Then
                'El panel de los LOV tiene usuarios
                For Each stritem As String In ListaSeleccion1.Items
                    ListaSeleccionada.Add(stritem)
                Next
            ElseIf Operador = TiposOperador.Entre Then
                ListaSeleccionada.Add(PrimerValor)
                ListaSeleccionada.Add(SegundoValor)
            ElseIf EsValor() Then
                ListaSeleccionada.Add(PrimerValor)
            Else
                ListaSeleccionada.Add("")
            End If
            Return New SeleccionFiltro(ListaSeleccionada, TipoDato).CadenaCodigos()
        End Get
        Set
            ' The setter parses the code string with the current TipoDato. A list fills both list
            ' controls, one value per line in ListaSeleccion2. Under the Nada panel nothing is
            ' written.
            Dim sf As New SeleccionFiltro(Value, TipoDato)
            If EsLista() Then
                'Pongo los valores de la lista
                ListaSeleccion1.Items.Clear()
                Dim SB As New StringBuilder
                For Each ho In sf.ListaHumana
                    ListaSeleccion1.Items.Add(ho)
                    SB.AppendLine(ho)
                Next
                ListaSeleccion2.Text = SB.ToString
            ElseIf Operador = TiposOperador.Entre Then
                'Pongo el valor entre los 2 seleccionados
                PrimerValor = sf.PrimerValorHumano()
                SegundoValor = sf.SegundoValorHumano()
            ElseIf EsValor() Then
                PrimerValor = sf.PrimerValorHumano()
            End If
        End Set
    End Property

    Private Sub txtValorSeleccionado1_Validated(sender As Object, e As EventArgs) Handles txtValorSeleccionado1.Validated
        ' Both value boxes route through PrimerValor so the other box and the calendars follow
        ' what was typed.
        PrimerValor = txtValorSeleccionado1.Text
    End Sub
    Private Sub txtValorSeleccionado2_Validated(sender As Object, e As EventArgs) Handles txtValorSeleccionado2.Validated
        PrimerValor = txtValorSeleccionado2.Text
    End Sub

    Private Sub txtValorSeleccionadoEntre_Validated(sender As Object, e As EventArgs) Handles txtValorSeleccionadoEntre.Validated
        Dim v = txtValorSeleccionadoEntre.Text
        If TipoDato = TiposDatoBNG.Fecha Then
            Dim f As Date
            If Date.TryParse(v, f) Then
                Dim FechaEscrita As Date = Date.Parse(v)
                If FechaEscrita > MonthCalendar3.MinDate AndAlso FechaEscrita < MonthCalendar3.MaxDate Then
                    MonthCalendar3.SelectionStart = v
                    MonthCalendar3.SelectionStart = v
                End If
            End If
        End If
    End Sub
    Private Property PrimerValor() As String
        Get
            Return txtValorSeleccionado1.Text
        End Get
        Set(value As String)
            ' Both boxes always hold the same first value.
            txtValorSeleccionado1.Text = value
            txtValorSeleccionado2.Text = value
            If TipoDato = TiposDatoBNG.Fecha Then
                Dim f As Date
                If Date.TryParse(value, f) Then
                    Dim FechaEscrita As Date = Date.Parse(value)
                    ' Only dates strictly inside the calendar's range are applied, since
                    ' MonthCalendar throws ArgumentOutOfRangeException outside MinDate and
                    ' MaxDate. A parsed date goes through FechaSeleccionada, which rewrites the
                    ' boxes in the culture's short date format.
                    If FechaEscrita > MonthCalendar1.MinDate AndAlso FechaEscrita < MonthCalendar1.MaxDate Then
                        FechaSeleccionada = Date.Parse(value)
                    End If
                End If
            End If
        End Set
    End Property

    Private Property SegundoValor() As String
        Get
            Return txtValorSeleccionadoEntre.Text
        End Get
        Set(value As String)
            txtValorSeleccionadoEntre.Text = value
            If TipoDato = TiposDatoBNG.Fecha Then
                Dim f As Date
                If Date.TryParse(value, f) Then
                    Dim FechaEscrita As Date = Date.Parse(value)
                    ' Start and end are both set so the upper-bound calendar shows a single day.
                    If FechaEscrita > MonthCalendar3.MinDate AndAlso FechaEscrita < MonthCalendar3.MaxDate Then
                        MonthCalendar3.SelectionStart = FechaEscrita
                        MonthCalendar3.SelectionEnd = FechaEscrita
                    End If
                End If
            End If
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Picking a day on either single-value calendar updates both calendars and both boxes through
    ''' FechaSeleccionada.
    ''' </summary>
    Private Sub MonthCalendar1_DateSelected(sender As Object, e As DateRangeEventArgs) Handles MonthCalendar1.DateSelected
        FechaSeleccionada = MonthCalendar1.SelectionStart
    End Sub

    Private Sub MonthCalendar2_DateSelected(sender As Object, e As DateRangeEventArgs) Handles MonthCalendar2.DateSelected
        FechaSeleccionada = MonthCalendar2.SelectionStart
    End Sub
    Private Sub MonthCalendar3_DateSelected(sender As Object, e As DateRangeEventArgs) Handles MonthCalendar3.DateSelected
        ' Only the upper-bound box is set; the two single-value calendars are left as they are.
        txtValorSeleccionadoEntre.Text = MonthCalendar3.SelectionStart.ToShortDateString
    End Sub
    Public Property FechaSeleccionada As Date
        Get
            ' MonthCalendar1 is the source of the value because the setter always keeps both
            ' calendars on the same day.
            Return MonthCalendar1.SelectionStart
        End Get
        Set(value As Date)
            ' Setting start and end to the same day makes a one-day selection, and the boxes then
            ' show that day in short date form.
            MonthCalendar1.SelectionStart = value
            MonthCalendar2.SelectionStart = value
            MonthCalendar1.SelectionEnd = value
            MonthCalendar2.SelectionEnd = value
            txtValorSeleccionado1.Text = value.ToShortDateString()
            txtValorSeleccionado2.Text = value.ToShortDateString()
        End Set
    End Property
End Class
End Namespace
