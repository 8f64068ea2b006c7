' Edits one query filter inside a user control hosted through IBingoForm: the user picks the
' object or column to filter, an operator, the values, and flags such as active, parameter, drag
' and exploration. The constructor copies the filter's state into the controls. Setting the
' operator or the origin reloads the embedded ucFiltro through CargarFiltro, so the stored values
' are put back only after those loads. Aceptar validates, writes every control back into the
' FiltroConsulta and regenerates its name, while Cancelar changes nothing. Filters on an
' indicator, meaning those with ObjetoConsultaFiltrado set, choose from the parent query's columns
' and lose the LOV, parameter, drag and exploration options.
Imports Sydadex.Framework.General
Imports Sydadex.BI.Catalogos.Repo
Imports Sydadex.BI.Consultas.FiltroConsulta
Imports Sydadex.BI.Consultas
Imports Sydadex.BI.Consultas.Repo
Imports System.Text
Imports Sydadex.UI.Comun

Namespace Consultas
<Sydadex.UI.Comun.attBingoForm(BI.Core.TiposBase.FiltroConsulta, "Propiedades de filtro", "Un filtro restringe los datos que devolverá una consulta. Defina este filtro.")> _
    Friend Class FrmFiltroConsulta
    Inherits System.Windows.Forms.UserControl
    Implements IBingoForm

    ''' <summary>
    ''' True when the filter targets a column of a query (ObjetoConsultaFiltrado set). It switches
    ''' the selector, the ucFiltro load path and which options are enabled.
    ''' </summary>
    Public Property EsDeIndicador As Boolean

    Dim ucFiltro As New ucFiltro
    ''' <summary>
    ''' The filter being edited. Only Aceptar writes to it, which is why Cancelar can be empty.
    ''' </summary>
    Dim FiltroConsulta As BI.Consultas.FiltroConsulta
    ''' <summary>
    ''' Set by the constructor. Aceptar throws if it was never set, so a control built without the
    ''' constructor cannot save.
    ''' </summary>
    Dim cargado As Boolean = False


    Public Sub New(ByVal miFiltroConsulta As BI.Consultas.FiltroConsulta)

        ' Llamada necesaria para el Diseñador.
        InitializeComponent()

        EsDeIndicador = (miFiltroConsulta.ObjetoConsultaFiltrado IsNot Nothing)

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        FiltroConsulta = miFiltroConsulta
        ucFiltro.Dock = DockStyle.Fill
        PanelFiltro.Controls.Add(ucFiltro)


        MostrarOpcionesAvanzadas = False
        cargado = True

        ' The operator list is rebuilt from the enum here, so the OperadorSeleccionado setter
        ' further down has items to match against.
        comboOperador.Items.Clear()
        For Each operando As System.Enum In System.Enum.GetValues(GetType(BI.Consultas.TiposOperador))
            ' The Expresion operator is never offered, so the setter cannot select it.
            If Convert.ToInt32(operando) = BI.Consultas.TiposOperador.Expresion Then Continue For

            comboOperador.Items.Add(New Sydadex.Framework.Reflection.EnumItem(operando))
        Next

        CheckArrastrar.Checked = FiltroConsulta.ArrastrarFiltro

        chkExploracion.Checked = FiltroConsulta.FiltroExploracion
        ' Drag and exploration are editable only for non-indicator filters whose parent is a
        ' FiltroDeConsulta. Otherwise both are disabled and forced off, overriding the values set
        ' just above.
        If EsDeIndicador = False And FiltroConsulta.TipoPadre = BI.Core.TiposBase.FiltroDeConsulta Then
            CheckArrastrar.Enabled = True
            CheckArrastrar.Checked = FiltroConsulta.ArrastrarFiltro
            chkExploracion.Enabled = True
            chkExploracion.Checked = FiltroConsulta.FiltroExploracion
        Else
            chkExploracion.Enabled = False
            chkExploracion.Checked = False

            CheckArrastrar.Enabled = False
            CheckArrastrar.Checked = False

            ' Both statements after Then belong to the single-line If, so the parameter option is
            ' disabled only for indicator filters.
            If EsDeIndicador Then chkParametro.Enabled = False : lblParametro.Enabled = False
        End If


        chkActivo.Checked = FiltroConsulta.Activo
        MostrarLOV = FiltroConsulta.MostrarLov
        EsParametro = FiltroConsulta.FiltroParametro
        txtNombreParametro.Text = FiltroConsulta.NombreParametro

        OperadorSeleccionado = FiltroConsulta.TipoOperador
        OrigenSeleccionado = FiltroConsulta.OrigenFiltrado


        ' Indicator filters never show the LOV, whatever the stored flag says. The selected values
        ' are assigned last, after the loads triggered above.
        MostrarLOV = FiltroConsulta.MostrarLov And Not EsDeIndicador
        ucFiltro.ValoresSeleccionados = FiltroConsulta.Texto
        CheckArrastrar.Visible = (FiltroConsulta.FiltrosConsultas.TipoPadre = BI.Core.TiposBase.Consulta _
                                  And Not EsDeIndicador)

    End Sub
#Region "Propiedades formulario"
    Private Sub FrmFiltroConsulta_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' A new filter with no origin yet opens the object selector as soon as the control loads,
        ' after showing the host form so the selector has a visible owner.
        If OrigenSeleccionado Is Nothing And Me.ParentForm IsNot Nothing Then
            Me.ParentForm.Show()
            SeleccionarObjetoFiltrado()
        End If

        ' The advanced panel starts open when there is something to set or notice there: no
        ' origin, a parameter filter, or an inactive one.
        MostrarOpcionesAvanzadas = OrigenSeleccionado Is Nothing Or chkParametro.Checked Or Not chkActivo.Checked
    End Sub
#End Region
#Region "Funciones formulario"


    Public Property MostrarOpcionesAvanzadas As Boolean
        Get
            Return PanelAvanzado.Visible
        End Get
        Set(ByVal value As Boolean)
            PanelAvanzado.Visible = value
            ' Keeps the toggle button in step with the panel, so setting the property from code
            ' also updates the button.
            btnOpciones.Checked = IIf(value, ComponentFactory.Krypton.Toolkit.ButtonCheckState.Checked, ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked)
        End Set
    End Property
    Public Sub CargarFiltro()
        ' The indicator path casts the origin to ObjetoConsulta and passes no LOV flag. The other
        ' path hands the origin through with the current MostrarLOV.
        If EsDeIndicador Then
            ucFiltro.Cargar(OperadorSeleccionado, CType(OrigenSeleccionado, ObjetoConsulta))
        Else
            ucFiltro.Cargar(OperadorSeleccionado, OrigenSeleccionado, MostrarLOV)
        End If
    End Sub

    Public Property MostrarLOV As Boolean
        Get
            Return ucFiltro.MostrarLOV
        End Get
        Set(ByVal value As Boolean)
            ucFiltro.MostrarLOV = value
        End Set
    End Property

    Public Property OperadorSeleccionado As BI.Consultas.TiposOperador
        Get
            ' Reads the enum value carried by the selected EnumItem in the combo.
            Return CType(CType(comboOperador.SelectedItem, Sydadex.Framework.Reflection.EnumItem).Valor, BI.Consultas.TiposOperador)
        End Get
        Set(ByVal value As BI.Consultas.TiposOperador)
            ' Matches by the EnumItem value. A value with no item, such as Expresion, leaves the
            ' current selection unchanged.
            For Each operando As Sydadex.Framework.Reflection.EnumItem In comboOperador.Items
                If operando.Valor.Equals(value) Then
                    comboOperador.SelectedItem = operando
                    Exit Property
                End If
            Next
        End Set
    End Property

    Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar
        If cargado = False Then Throw New SydadexException("Problema de Test. No se ha cargado el control de frmFiltroConsulta")


        ucFiltro.Validate()

        ' Example: operator NoEn, LOV shown, nothing moved to the right panel. The user gets a
        ' message and False is returned before any field of FiltroConsulta is touched.
        If (OperadorSeleccionado = TiposOperador.En Or OperadorSeleccionado = TiposOperador.NoEn) AndAlso MostrarLOV And ucFiltro.ValoresSeleccionados = "" Then
            BI.Core.BoxBI.MensajeInfo("Debe mover los elementos al panel derecho para seleccionarlos.")
            Return False
        End If

        ' Captured before Texto is overwritten; the exploration rule below needs to know whether
        ' the filter had values before this edit.
        Dim textoAnterior As String = FiltroConsulta.Texto
        FiltroConsulta.Autonombre = True
        FiltroConsulta.ArrastrarFiltro = CheckArrastrar.Checked
        FiltroConsulta.NombreParametro = txtNombreParametro.Text
        FiltroConsulta.FiltroParametro = EsParametro
        FiltroConsulta.Activo = chkActivo.Checked
        FiltroConsulta.TipoOperador = OperadorSeleccionado
        FiltroConsulta.MostrarLov = MostrarLOV
        Dim texto = ucFiltro.ValoresSeleccionados
        ' The limit comes from the dataset column that stores the operand text. Example: with a
        ' limit of 4000 and 4200 characters selected, the warning shows 4000 in place of {0}.
        Dim longitudMaxima = FiltroConsulta.Repo.Ds.BI_FILTROS_CONSULTAS.OPERANDO_CHARColumn.MaxLength
        If texto.Length > longitudMaxima Then
            Dim msg As New StringBuilder
            msg.AppendLine("Se han seleccionado demasiados elementos. La lóngitud total máxima de cada filtro es de {0} caracteres.")
            msg.AppendLine()
            msg.AppendLine("Se ha truncado la selección.")
            Box.MensajeExclamativo(String.Format(msg.ToString, longitudMaxima))
        End If
        FiltroConsulta.Texto = texto

        FiltroConsulta.OrigenFiltrado = OrigenSeleccionado
        If chkExploracion.Checked Then
            ' Exploration is kept only for En or Igual. Example: the box is checked with NoEn and
            ' FiltroExploracion is stored as False.
            If {TiposOperador.En, TiposOperador.Igual}.Contains(FiltroConsulta.TipoOperador) Then
                FiltroConsulta.FiltroExploracion = True
                ' With one value and no earlier text, the exploration filter is stored as
                ' Igual; TipoOperador was just set from the combo, so this overrides it.
                If FiltroConsulta.ListaValores.Count = 1 And textoAnterior = "" Then
                    FiltroConsulta.TipoOperador = TiposOperador.Igual
                End If
            Else
                FiltroConsulta.FiltroExploracion = False
            End If
        Else
            FiltroConsulta.FiltroExploracion = False
        End If
        ' The name is built from the combo's operator, not from FiltroConsulta.TipoOperador, so a
        ' switch to Igual above does not change the name.
        FiltroConsulta.Nombre = AutoNombre()

        Return True

    End Function

    ''' <summary>
    ''' Nothing to roll back: the controls are only copied into FiltroConsulta in Aceptar.
    ''' </summary>
    Public Sub Cancelar() Implements IBingoForm.Cancelar

    End Sub

    ''' <summary>
    ''' The name comes from the filter's own CalcularAutoNombre, fed with the origin and operator
    ''' currently chosen in the control rather than the stored ones.
    ''' </summary>
    Public Function AutoNombre() As String
        Dim ope As BI.Consultas.TiposOperador
        ope = OperadorSeleccionado
        Return FiltroConsulta.CalcularAutoNombre(OrigenSeleccionado, ope)

    End Function

    Dim _OrigenSeleccionado As BI.Core.ClaseBase
    ''' <summary>
    ''' Setting the origin updates the caption, heading and enabled state, then always reloads
    ''' ucFiltro, even when it is set to Nothing.
    ''' </summary>
    Public Property OrigenSeleccionado As BI.Core.ClaseBase
        Get
            Return _OrigenSeleccionado
        End Get
        Set(ByVal value As BI.Core.ClaseBase)
            _OrigenSeleccionado = value

            ' Disabled first, then re-enabled below only for dimension objects that allow an LOV,
            ' so switching away from such an object turns it off.
            btnActualizarLov.Enabled = False
            If value Is Nothing Then
                txtSeleccion.Text = ""

                PanelFiltro.Enabled = False

                KryptonHeaderGroup2.ValuesPrimary.Heading = "Filtro"
            Else
                txtSeleccion.Text = value.Nombre
                ' The heading wording depends on the origin: a query column gets "Filtro sobre la
                ' columna", anything else "Filtro de".
                Dim msgNombreFiltro As String = IIf(TypeOf OrigenSeleccionado Is ObjetoConsulta, "Filtro sobre la columna ""{0}""", "Filtro de ""{0}""")
                KryptonHeaderGroup2.ValuesPrimary.Heading = String.Format(msgNombreFiltro, value.Nombre)


                Dim esFiltro As Boolean = TypeOf Me.OrigenSeleccionado Is BI.Catalogos.Objeto AndAlso CType(Me.OrigenSeleccionado, BI.Catalogos.Objeto).EsFiltro
                Dim esDimension As Boolean = TypeOf Me.OrigenSeleccionado Is BI.Catalogos.Objeto AndAlso CType(Me.OrigenSeleccionado, BI.Catalogos.Objeto).EsDimension
                ' A catalog object flagged EsFiltro carries its own condition, so the operator and
                ' the values panel are locked.
                If esFiltro Then
                    comboOperador.Enabled = False
                    PanelFiltro.Enabled = False
                Else
                    comboOperador.Enabled = True
                    PanelFiltro.Enabled = True
                End If
                If esDimension Then btnActualizarLov.Enabled = CType(OrigenSeleccionado, BI.Catalogos.Objeto).PermitirLOV
            End If
            Me.CargarFiltro()

        End Set
    End Property

    ''' <summary>
    ''' Backed directly by chkParametro, so reading it always reflects the checkbox.
    ''' </summary>
    Public Property EsParametro As Boolean
        Get
            Return chkParametro.Checked
        End Get
        Set(ByVal value As Boolean)
            chkParametro.Checked = value
            txtNombreParametro.Enabled = value
            ' Example: the box is ticked with an empty name and the origin is named Cliente, so
            ' the parameter name becomes Cliente. An existing name is kept.
            If value And txtNombreParametro.Text = "" Then
                If OrigenSeleccionado IsNot Nothing Then
                    Dim objOrigen As BI.Catalogos.Objeto = CType(Me.OrigenSeleccionado, BI.Catalogos.Objeto)
                    txtNombreParametro.Text = objOrigen.Nombre
                End If
            End If

        End Set
    End Property
#End Region

#Region "Funciones Filtro"


    Private Sub btnObjeto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnObjeto.Click
        SeleccionarObjetoFiltrado()
    End Sub

    ''' <summary>
    ''' Requires a catalog on the filter collection. The chosen element goes through the
    ''' OrigenSeleccionado setter, which reloads the filter. If the selection is cancelled, the
    ''' current origin stays.
    ''' </summary>
    Private Sub SeleccionarObjetoFiltrado()
        Dim miConsulta = FiltroConsulta.FiltrosConsultas.Catalogo
        If miConsulta Is Nothing Then
            Box.MensajeExclamativo("Catálogo no definido.")
            Return
        End If

        If EsDeIndicador Then
            ' Indicator filters choose among the parent query's columns; folders and an empty
            ' choice are not allowed.
            Dim sel As New Seleccionador(BI.Core.TiposBase.ObjetoConsultadoConjunto)
            sel.FijarTitulos("Columna", "Seleccione la columna que desea filtrar")
            sel.AdmitirCarpetas = False 'Solo seleccionar objetos
            sel.AdmitirNulo = False 'No admitir selección de objeto nulo
            If sel.Seleccionar(FiltroConsulta.FiltrosConsultas.ConsultaPadre.ObjetosConsulta, OrigenSeleccionado) = True Then 'Llamada al seleccionador
                OrigenSeleccionado = sel.ElementoSeleccionado 'Asociación de objeto
            End If
            Return
        End If


        Dim seleccionador As New Seleccionador(BI.Core.TiposBase.Objeto)
        seleccionador.FijarTitulos("Objetos", "Seleccione el objeto que desea filtrar")
        seleccionador.AdmitirCarpetas = False 'Solo seleccionar objetos
        seleccionador.AdmitirNulo = False 'No admitir selección de objeto nulo
        If seleccionador.Seleccionar(miConsulta.Objetos(), OrigenSeleccionado) = True Then 'Llamada al seleccionador
            OrigenSeleccionado = seleccionador.ElementoSeleccionado 'Asociación de objeto
        End If
    End Sub


    ''' <summary>
    ''' Every operator change reloads ucFiltro, since the value editor it shows depends on the
    ''' operator.
    ''' </summary>
    Private Sub comboOperador_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboOperador.SelectedIndexChanged
        CargarFiltro()
    End Sub

#End Region

    ''' <summary>
    ''' Also handles chkActivo changes. It reapplies EsParametro from chkParametro, re-syncing the
    ''' parameter name box and its default.
    ''' </summary>
    Private Sub chkParametro_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkParametro.CheckedChanged, chkActivo.CheckedChanged
        EsParametro = chkParametro.Checked
    End Sub

    ''' <summary>
    ''' The button's state drives the panel; the property setter then writes the same state back to
    ''' the button.
    ''' </summary>
    Private Sub btnOpciones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpciones.Click
        If btnOpciones.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Checked Then
            MostrarOpcionesAvanzadas = True
        Else
            MostrarOpcionesAvanzadas = False
        End If

    End Sub

    Private Sub txtSeleccion_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSeleccion.TextChanged


    End Sub

    ''' <summary>
    ''' Only catalog objects have a list of values to refresh. The filter is reloaded afterwards so
    ''' ucFiltro shows the refreshed list.
    ''' </summary>
    Private Sub btnActualizarLov_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActualizarLov.Click
        If TypeOf Me.OrigenSeleccionado Is BI.Catalogos.Objeto Then
            Dim ui As Catalogos.UIObjeto = CType(CType(Me.OrigenSeleccionado, BI.Catalogos.Objeto).UI(), Catalogos.UIObjeto)
            ui.EjecutarAccion(AddressOf ui.ActualizarListaValores)
            ui.ActualizarListaValores()
            Me.CargarFiltro()
        End If
    End Sub
End Class
End Namespace
