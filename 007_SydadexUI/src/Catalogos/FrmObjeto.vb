' Lets the user edit a catalog object, which is a dimension, indicator or filter, and commits the
' edits back to it. The constructor copies the object's properties into the controls. Aceptar
' validates the controls and writes them back to the object only when every check passes. Several
' properties wrap controls so that assigning them also refreshes dependent text and enabled
' states, and both the constructor and Aceptar go through them. ActualizarAutos, driven by change
' events, keeps the derived ETL name, short name and database type in step with the name and type.
' Buttons that need current data call Aceptar first, and the catalog's precalculated tables are
' reset on opening and after every Aceptar.
Namespace Catalogos
<Comun.attBingoForm(BI.Core.TiposBase.Objeto, "Objeto", "Defina las características de esta dimensión o indicador.")>
Partial Friend Class FrmObjeto
    Implements Comun.IBingoForm

    ''' <summary>
    ''' The object being edited; controls are loaded from it once and it is changed only in
    ''' Aceptar's success branch, so closing through Cancelar leaves its properties untouched.
    ''' </summary>
    Private Objeto As BI.Catalogos.Objeto
    Private FormatoNumero As New TabFormatoNumero
    ''' <summary>
    ''' Shows the catalog's objects, from which filters can be taken; tvFiltros shows
    ''' Objeto.FiltrosConsulta and accepts drops, and Aceptar reads its children count.
    ''' </summary>
    Private tvCatalogoFiltros As UI.Controles.BingoTreeView
    Private tvFiltros As UI.Controles.BingoTreeView
    Private ucTabPermisos As TabPermisosObjeto
    ''' <summary>
    ''' Value of Oculto when the form opened, compared in Aceptar so that Catalogo.OcultosCambiados
    ''' is called only when the hidden state really changed.
    ''' </summary>
    Private VisibilidadInicial As Boolean

    Public Sub New(miObjeto As BI.Catalogos.Objeto)

        ' Llamada necesaria para el diseñador.
        Objeto = miObjeto
        InitializeComponent()

        ' Clears precalculated tables before any derived value such as Tablas or LovActualizado is
        ' read below.
        Objeto.Catalogo.Objetos.ResetTodasTablasPrecalculadas()

        'Reseteamos las combos
        comboTipo.Items.Clear()
        ' Fills the combo with the TiposDatoBNG values and selects the current type;
        ' TipoSeleccionado parses the combo text back into the enum.
        Comun.UIHelpers.CargarComboEnum(comboTipo, GetType(BI.Catalogos.TiposDatoBNG), Objeto.TipoDato)
        'Controles de estructura y filtros
        tvCatalogoFiltros = New UI.Controles.BingoTreeView(Objeto.Catalogo().Objetos, BI.Core.TiposBase.Objeto)
        panelCatalogoFiltros.Panel.Controls.Add(tvCatalogoFiltros)
        tvFiltros = New UI.Controles.BingoTreeView(Objeto.FiltrosConsulta, BI.Core.TiposBase.Filtro)
        tvFiltros.AllowDrop = True
        panelFiltros.Panel.Controls.Add(tvFiltros)


        'Inicio
        'Sección Definición
        txtNombre.Text = Objeto.Nombre

        ' The editors show the stored immutable SQL; Aceptar assigns the clauses and then calls
        ' GuardarSqlInmutable to store them again.
        synSelect.Text = Objeto.SelectInmutable
        synWhere.Text = Objeto.WhereSQLInmutable

        txtDesc.Text = Objeto.Descripcion
        txtNombreCorto.Text = Objeto.NombreCorto

        txtNombreETL.Text = Objeto.NombreETL
        CheckAutonombreETL.Checked = Objeto.AutoNombreEtl
        chkAutoNombreCorto.Checked = Objeto.AutoNombreCorto


        FormatoNumero.Formato = Objeto.Formato
        ' Sección formato
        ComboTipoDatoDB.Items.Clear()
        ' The database type list is filled only when the catalog has an active technology;
        ' otherwise the combo stays empty, but its text is still set to the stored TipoDatoDB
        ' below.
        If Not Objeto.Objetos.Catalogo.TecnologiaActiva() Is Nothing Then
            For Each TipoDatoDB As BI.Recursos.TipoDato In Objeto.Objetos.Catalogo.TecnologiaActiva.TiposDatos
                ComboTipoDatoDB.Items.Add(TipoDatoDB.Nombre)

            Next
        End If
        ComboTipoDatoDB.Text = Objeto.TipoDatoDB
        CheckAutoTipoDatoETL.Checked = Objeto.AutoTipoDatoDb
        txtPrecision.Text = Objeto.PrecisionDato
        txtLongitud.Text = Objeto.LongitudDato

        'Seccion LOV
        MantenerLov = Objeto.PermitirLOV
        ' Runs after the MantenerLov setter, which enabled the list from PermitirLOV, so the list
        ' ends up enabled only when the LOV is up to date.
        LOVList.Enabled = Objeto.LovActualizado()
        'Seccion filtros



        TabFormato.Controls.Clear()
        TabFormato.Controls.Add(FormatoNumero)
        FormatoNumero.Dock = DockStyle.Fill

        comboDimensionTiempo.Items.Clear()
        ' One EnumItem per enum value; the DimensionTiempo property selects an item by comparing
        ' its Valor.
        For Each tipo As [Enum] In [Enum].GetValues(GetType(BI.Catalogos.TiposDimensionTiempo))
            comboDimensionTiempo.Items.Add(New Sydadex.Framework.Reflection.EnumItem(tipo))
        Next
        DimensionTiempo = Objeto.TipoDimensionTiempo

        ' Must come after the time-dimension combo is filled, because this method also sets that
        ' combo's enabled state.
        ActualizarTablaPrincipal()
        ActualizarListaLOV()

        ' The ETL tab is shown only when the repository has beta features enabled.
        If Not Objeto.Repo.ActivarBeta Then TabETL.Visible = False

        chkActualizarLovCadaVez.Checked = Objeto.ActualizarLovCadaVez
        ' Both identifier boxes are display-only: the preferred identifier and the static Id, each
        ' passed through EncorchetaSiToca.
        txtIdentificadorPreferido.Text = Framework.General.StringUtils.EncorchetaSiToca(Objeto.Identificador)
        txtIdentificadorEstatico.Text = Framework.General.StringUtils.EncorchetaSiToca(Objeto.Id.ToString)
        ' The property setters drop any object that is not a dimension, so a stored non-dimension
        ' reference is nulled here and written back as Nothing by Aceptar.
        ObjetoOrderBy = Objeto.ObjetoOrderBy
        ' The ORDER BY object can be changed only through btnOrderBy, never by typing.
        txtOrderBy.ReadOnly = True

        ObjetoPK = Objeto.ObjetoPK
        TablaAdicional = Objeto.TablaAdicional

        EsDimGeografica = Objeto.EsDimensionGeografica
        synDimGeo.Text = Objeto.ClausulaDimGeografica

        ' Must be created before OcultarElemento is assigned below, because that setter writes to
        ' ucTabPermisos.
        ucTabPermisos = New TabPermisosObjeto(Objeto)
        TabPermisos.Controls.Add(ucTabPermisos)
        ' Exactly one hiding UI is visible: the permissions tab, or the plain checkbox when user
        ' management is hidden.
        TabPermisos.Visible = Not Objeto.Repo.OcultarGestionUsuarios()
        chkOculto.Visible = Objeto.Repo.OcultarGestionUsuarios()
        OcultarElemento = Objeto.Ocultado
        VisibilidadInicial = Objeto.Oculto
        chkFiltrarAlSeleccionar.Checked = Objeto.FiltrarObjeto

    End Sub

    ''' <summary>
    ''' Reads the hidden flag from whichever UI is visible, but writes it to both so that they never
    ''' disagree.
    ''' </summary>
    Property OcultarElemento As Boolean
        Get
            If Objeto.Repo.OcultarGestionUsuarios Then
                Return chkOculto.Checked
            Else
                Return ucTabPermisos.OcultarElemento
            End If
        End Get
        Set(value As Boolean)
            chkOculto.Checked = value
            ucTabPermisos.OcultarElemento = value
        End Set
    End Property
    ''' <summary>
    ''' Page to bring forward when the form loads; VerValores sets it, so it must be called before
    ''' the form is shown.
    ''' </summary>
    Private SeleccionarAlAbrir As ComponentFactory.Krypton.Navigator.KryptonPage
    Private Sub frmObjeto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If SeleccionarAlAbrir IsNot Nothing Then TabControl1.SelectedPage = SeleccionarAlAbrir
    End Sub
    ''' <summary>
    ''' When LOV is allowed and the object is a dimension, refreshes the value list, shows the
    ''' returned message only if it is not informational, and then asks for the LOV tab to open
    ''' first.
    ''' </summary>
    Sub VerValores()

        If MantenerLov And Objeto.EsDimension Then
            Dim mensaje As Framework.General.SydadexMensaje = Objeto.ActualizarLOV
            If Not mensaje.EsInfo Then Comun.Box.Mensaje(mensaje)
            ActualizarListaLOV()
        End If
        SeleccionarAlAbrir = TabLOV
    End Sub

    ''' <summary>
    ''' Summarises the object's tables. For example, three tables with main table Ventas give
    ''' "Ventas (y 2 tablas más)", and three tables with no main table give "3 tablas".
    ''' </summary>
    Sub ActualizarTablaPrincipal()
        Dim MisTablasSQL As List(Of BI.Catalogos.Tabla) = Objeto.Tablas.ToList

        If MisTablasSQL.Count = 1 Then
            txtTablaPrincipal.Text = MisTablasSQL.Single.Nombre
        ElseIf MisTablasSQL.Count = 0 Then
            txtTablaPrincipal.Text = "Sin tabla asociada"
        ElseIf Objeto.TablaPrincipal Is Nothing Then
            txtTablaPrincipal.Text = [String].Format("{0} tablas", MisTablasSQL.Count)
        ElseIf MisTablasSQL.Count = 2 Then
            txtTablaPrincipal.Text = Objeto.TablaPrincipal.Nombre & " (y 1 tabla más)"
        Else
            txtTablaPrincipal.Text = Objeto.TablaPrincipal.Nombre & [String].Format(" (y {0} tablas más)", MisTablasSQL.Count - 1)
        End If

        ' The time-dimension type is editable only for objects the catalog treats as time
        ' dimensions.
        comboDimensionTiempo.Enabled = Objeto.EsDimensionTiempo()


    End Sub
    ''' <summary>
    ''' All three SQL checks run up front, before any rule is tested. The order of the rules decides
    ''' which single error is shown, and any failure returns False with the object unchanged.
    ''' </summary>
    Function Aceptar() As Boolean Implements Comun.IBingoForm.Aceptar
        Dim mensajeSelect As Framework.General.SydadexMensaje = VerificarSqlColumna(synSelect.Text)
        Dim mensajeWhere As Framework.General.SydadexMensaje = VerificarSqlColumna(synWhere.Text)
        Dim mensajeDimGeo As Framework.General.SydadexMensaje = VerificarSqlColumna(synDimGeo.Text)


        If [String].IsNullOrEmpty(txtNombre.Text.Trim()) Then
            Comun.Box.MensajeCritico("Debe especificar un nombre para este objeto.")
            Aceptar = False

        ElseIf [String].IsNullOrWhiteSpace(synSelect.Text) And [String].IsNullOrWhiteSpace(synWhere.Text) And Objeto.FiltrosConsulta.Hijos.Count = 0 Then
            Comun.Box.MensajeCritico("Se debe definir, por lo menos, la cláusula SELECT o la cláusula WHERE de este objeto.")
            Aceptar = False

        ElseIf synSelect.Text.Length > 1000 Then
            Comun.Box.MensajeCritico("La cláusla SELECT de este objeto es demasiado larga (máximo 1000 carácteres)")
            Aceptar = False

        ElseIf synWhere.Text.Length > 1000 Then
            Comun.Box.MensajeCritico("La cláusla WHERE de este objeto es demasiado larga (máximo 1000 carácteres)")
            Aceptar = False

        ElseIf txtDesc.Text.Length > 1000 Then
            Comun.Box.MensajeCritico("La descripción de este objeto es demasiado larga (máximo 1000 carácteres)")
            Aceptar = False

        ElseIf Not mensajeSelect.EsInfo Then
            Dim MensajeError As New Text.StringBuilder
            MensajeError.AppendLine("Revise la definición de este objeto. Existe un error en la cláusula SELECT.")
            MensajeError.AppendLine()
            MensajeError.AppendLine(mensajeSelect.Mensaje)
            Comun.Box.MensajeCritico(MensajeError.ToString())
            Aceptar = False

        ElseIf Not mensajeWhere.EsInfo Then
            Dim MensajeError As New Text.StringBuilder
            MensajeError.AppendLine("Revise la definición de este objeto. Existe un error en la cláusula WHERE.")
            MensajeError.AppendLine()
            MensajeError.AppendLine(mensajeWhere.Mensaje)
            Comun.Box.MensajeCritico(MensajeError.ToString())
            Aceptar = False
        ElseIf EsDimGeografica AndAlso Not mensajeDimGeo.EsInfo Then
            Dim MensajeError As New Text.StringBuilder
            MensajeError.AppendLine("Revise la definición de este objeto. Existe un error en la definición del campo geográfico.")
            MensajeError.AppendLine()
            MensajeError.AppendLine(mensajeDimGeo.Mensaje)
            Comun.Box.MensajeCritico(MensajeError.ToString())
            Aceptar = False
        Else

            Objeto.Catalogo.Objetos.ResetTodasTablasPrecalculadas()
            Objeto.Nombre = txtNombre.Text

            ' A filter that gains a non-empty SELECT is promoted to an indicator before the
            ' clauses are stored.
            If Objeto.TipoObjeto = BI.Catalogos.TiposObjetos.ObjetoFiltro And Not [String].IsNullOrEmpty(synSelect.Text) Then
                Objeto.TipoObjeto = BI.Catalogos.TiposObjetos.ObjetoIndicador
            End If

            Objeto.ClausulaSelect = synSelect.Text
            Objeto.ClausulaWhereSQL = synWhere.Text
            ' Called after both clauses are assigned, so that the immutable copy reflects the new
            ' SQL.
            Objeto.GuardarSqlInmutable()
            Objeto.Formato = FormatoNumero.Formato
            Objeto.Descripcion = txtDesc.Text
            Objeto.NombreETL = txtNombreETL.Text
            Objeto.NombreCorto = txtNombreCorto.Text
            Objeto.TipoDatoDB = ComboTipoDatoDB.Text
            Objeto.AutoNombreCorto = chkAutoNombreCorto.Checked
            Objeto.AutoNombreEtl = CheckAutonombreETL.Checked
            Objeto.AutoTipoDatoDb = CheckAutoTipoDatoETL.Checked
            Objeto.TipoDato = TipoSeleccionado()
            Objeto.PermitirLOV = MantenerLov
            Objeto.TipoDimensionTiempo = DimensionTiempo
            Objeto.PrecisionDato = txtPrecision.Text
            Objeto.LongitudDato = txtLongitud.Text
            Objeto.ActualizarLovCadaVez = chkActualizarLovCadaVez.Checked
            Objeto.ObjetoOrderBy = ObjetoOrderBy
            Objeto.ObjetoPk = ObjetoPK
            Objeto.TablaAdicional = TablaAdicional

            Objeto.EsDimensionGeografica = EsDimGeografica
            Objeto.ClausulaDimGeografica = synDimGeo.Text

            Objeto.Ocultado = OcultarElemento
            Objeto.FiltrarObjeto = chkFiltrarAlSeleccionar.Checked
            ' Oculto is read after Ocultado has been assigned, so the comparison uses the new
            ' hidden state.
            If VisibilidadInicial <> Objeto.Oculto Then
                Objeto.Catalogo.OcultosCambiados()
            End If
            ' Set before the type is recalculated, so a problem in ActualizarTipoObjeto is only
            ' reported: the changes stay and the result remains True.
            Aceptar = True

            Dim MyMensaje = Objeto.ActualizarTipoObjeto
            If Not MyMensaje.EsInfo Then
                Dim MensajeError As New Text.StringBuilder
                MensajeError.AppendLine("Revise la definición de este objeto. Ha ocurrido un problema al verificar si es indicador, dimensión o filtro.")
                MensajeError.AppendLine()
                MensajeError.AppendLine(MyMensaje.Mensaje)
                Comun.Box.MensajeCritico(MensajeError.ToString())
            End If
        End If
        ' Runs on every path, including validation failures, so later reads recompute the
        ' precalculated tables.
        Objeto.Objetos.ResetTodasTablasPrecalculadas()
    End Function
    ''' <summary>
    ''' Wraps the fragment in iif(...) inside a SELECT over this catalog and compiles it. For
    ''' example, "a &gt; 1" becomes SELECT iif(a &gt; 1) FROM CATALOG [name]. Any exception from
    ''' compiling or walking the result becomes a critical message, and blank input is
    ''' informational.
    ''' </summary>
    Private Function VerificarSqlColumna(sql As String) As Framework.General.SydadexMensaje

        If String.IsNullOrWhiteSpace(sql) Then
            Return Framework.General.SydadexMensaje.Info("Columna vacía")
        End If

        Dim sql2 = $"SELECT iif({sql}) FROM CATALOG [{Objeto.Catalogo.Nombre}]"
        Try

            ' The count is discarded; the chain is evaluated for its exceptions, and Single throws
            ' unless there is exactly one column source.
            Objeto.Catalogo.CompilaSelect(sql2).ColumnSources.Single.Tablas.Count()
        Catch ex As Exception
            Return Framework.General.SydadexMensaje.Critico(ex.Message)
        End Try
        Return Framework.General.SydadexMensaje.Info("Verificación correcta")


    End Function
    Function TipoSeleccionado() As BI.Catalogos.TiposDatoBNG
        ' Parse throws if the combo text is not a member name of TiposDatoBNG.
        Return BI.Catalogos.TiposDatoBNG.Parse(GetType(BI.Catalogos.TiposDatoBNG), comboTipo.Text)
    End Function
    Sub Cancelar() Implements Comun.IBingoForm.Cancelar

    End Sub
    ''' <summary>
    ''' Refreshes each derived field whose auto box is ticked. For example, the name "Total Ventas"
    ''' gives the ETL name "Total_Ventas". The database type is the active technology's default for
    ''' the selected type, or the enum name when there is no active technology.
    ''' </summary>
    Sub ActualizarAutos()
        If CheckAutonombreETL.Checked Then
            txtNombreETL.Text = txtNombre.Text.Replace(" ", "_")
        End If

        If chkAutoNombreCorto.Checked Then
            txtNombreCorto.Text = txtNombre.Text
        End If

        If CheckAutoTipoDatoETL.Checked Then
            ComboTipoDatoDB.Text = comboTipo.Text
            Dim tec As BI.Recursos.Tecnologia = Objeto.Objetos.Catalogo.TecnologiaActiva()
            If tec IsNot Nothing Then
                ComboTipoDatoDB.Text = tec.TiposDatos.TipoPredeterminado(TipoSeleccionado())
            Else
                ComboTipoDatoDB.Text = TipoSeleccionado.ToString
            End If

        End If
    End Sub

    ''' <summary>
    ''' Besides the checkbox, the setter enables the geographic clause group;
    ''' chkDimGeografica_CheckedChanged assigns the property to itself to run that sync.
    ''' </summary>
    Property EsDimGeografica As Boolean
        Get
            Return chkDimGeografica.Checked
        End Get
        Set(value As Boolean)
            chkDimGeografica.Checked = value
            groupDimGeo.Enabled = value
        End Set
    End Property

    Private Sub txtSelect_TextChanged(sender As Object, e As EventArgs) Handles synSelect.TextChanged
        ActualizarAutos()
    End Sub

    Property DimensionTiempo As BI.Catalogos.TiposDimensionTiempo
        Get
            ' Requires a selected item; the setter selects one only when some item's Valor
            ' matches.
            Return CType(CType(comboDimensionTiempo.SelectedItem, Framework.Reflection.EnumItem).Valor, BI.Catalogos.TiposDimensionTiempo)
        End Get
        Set(value As BI.Catalogos.TiposDimensionTiempo)
            ' If no item matches, the current selection is left as it is.
            For Each elemento As Framework.Reflection.EnumItem In comboDimensionTiempo.Items
                If elemento.Valor.Equals(value) Then
                    comboDimensionTiempo.SelectedItem = elemento
                    Exit For
                End If
            Next
        End Set
    End Property

    ''' <summary>
    ''' Calls Aceptar so that Objeto.Tablas reflects the edited SQL, ignoring its result, then shows
    ''' every catalog table in a disabled tree with the object's tables ticked, as a read-only view.
    ''' </summary>
    Private Sub btnFrom_Click(sender As Object, e As EventArgs) Handles btnFrom.Click
        Aceptar()
        ActualizarTablaPrincipal()
        Using [selecT] As New Comun.FrmSeleccionar(Objeto.Catalogo.Tablas, BI.Core.TiposBase.Tabla)
            [selecT].tv.ShowRootLines = False
            [selecT].tv.CheckBoxes = True
            [selecT].tv.Enabled = False
            For Each nodo As UI.Controles.BingoTreeNode In [selecT].tv.Nodes
                nodo.Checked = Objeto.Tablas.Contains(nodo.Elemento)
            Next
            [selecT].Abrir("Tablas", "Las siguientes tablas también se incluirán en la query")
        End Using
    End Sub

    ''' <summary>
    ''' While the auto option is ticked, the manual box is disabled and filled by ActualizarAutos.
    ''' </summary>
    Private Sub CheckAutonombreETL_CheckedChanged(sender As Object, e As EventArgs) Handles CheckAutonombreETL.CheckedChanged
        txtNombreETL.Enabled = Not CheckAutonombreETL.Checked
        ActualizarAutos()
    End Sub
    Private Sub chkAutoNombreCorto_CheckedChanged(sender As Object, e As EventArgs) Handles chkAutoNombreCorto.CheckedChanged
        txtNombreCorto.Enabled = Not chkAutoNombreCorto.Checked
        ActualizarAutos()
    End Sub
    Private Sub CheckAutoTipoDatoETL_CheckedChanged(sender As Object, e As EventArgs) Handles CheckAutoTipoDatoETL.CheckedChanged
        ComboTipoDatoDB.Enabled = Not CheckAutoTipoDatoETL.Checked
        ActualizarAutos()
    End Sub

    Private Sub txtNombre_TextChanged(sender As Object, e As EventArgs) Handles txtNombre.TextChanged
        ActualizarAutos()
    End Sub
    Private Sub comboTipo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboTipo.SelectedIndexChanged
        ActualizarAutos()
    End Sub

    ''' <summary>
    ''' Fills the list only when the LOV is current, showing each value with its PK as long text;
    ''' otherwise the list stays empty and disabled.
    ''' </summary>
    Sub ActualizarListaLOV()
        LOVList.Items.Clear()
        If Objeto.LovActualizado Then LOVList.Items.AddRange(Objeto.ValoresListaValores.Select(Function(v) New ListaValoresItem(v)).ToArray())
        LOVList.Enabled = Objeto.LovActualizado
    End Sub

    Private Sub chkLOV_CheckedChanged(sender As Object, e As EventArgs) Handles chkLOV.CheckedChanged
        ' Self-assignment reruns the setter so that the dependent controls follow the checkbox.
        MantenerLov = MantenerLov
    End Sub

    ''' <summary>
    ''' Setting this toggles the unique-identifier box, the refresh-every-time option and the value
    ''' list together with the checkbox.
    ''' </summary>
    Property MantenerLov() As Boolean
        Get
            Return chkLOV.Checked
        End Get
        Set(value As Boolean)
            chkLOV.Checked = value
            txtIdentificadorUnico.Enabled = value
            chkActualizarLovCadaVez.Enabled = value
            LOVList.Enabled = value


        End Set
    End Property
    Friend Class ListaValoresItem
        Inherits ComponentFactory.Krypton.Toolkit.KryptonListItem
        Public Sub New(v As BI.Catalogos.Objeto.ValorListaValores)
            MyBase.ShortText = v.Valor
            MyBase.LongText = v.PK

        End Sub
    End Class

    ''' <summary>
    ''' Forces LOV on and commits through Aceptar, so the type has been recalculated before it is
    ''' tested; only dimensions reach the refresh.
    ''' </summary>
    Private Sub btnActualizarLov_Click(sender As Object, e As EventArgs) Handles btnActualizarLov.Click
        MantenerLov = True
        Aceptar()
        If Objeto.EsIndicador Then
            Comun.Box.MensajeExclamativo("Los indicadores no pueden tener lista de valores.")
        ElseIf Objeto.EsFiltro Then
            Comun.Box.MensajeExclamativo("Los filtros no tienen lista de valores.")
        Else
            Dim interfazObjeto As UIObjeto = Objeto.UI
            interfazObjeto.EjecutarAccion(AddressOf interfazObjeto.ActualizarListaValores)
            interfazObjeto.ActualizarListaValores()
            ActualizarListaLOV()
        End If
    End Sub

    Private _ObjetoOrderBy As BI.Catalogos.Objeto
    ''' <summary>
    ''' Accepts only dimensions; Nothing or any other object clears both the field and the text box.
    ''' </summary>
    Public Property ObjetoOrderBy As BI.Catalogos.Objeto
        Get
            Return _ObjetoOrderBy
        End Get
        Set(value As BI.Catalogos.Objeto)
            If value Is Nothing OrElse value.EsDimension = False Then
                txtOrderBy.Text = ""
                value = Nothing
            Else
                txtOrderBy.Text = value.Nombre
            End If
            _ObjetoOrderBy = value

        End Set
    End Property

    Private _ObjetoPK As BI.Catalogos.Objeto
    ''' <summary>
    ''' Same rule as ObjetoOrderBy: only a dimension can be the unique identifier, and it is shown
    ''' in txtIdentificadorUnico.
    ''' </summary>
    Public Property ObjetoPK As BI.Catalogos.Objeto
        Get
            Return _ObjetoPK
        End Get
        Set(value As BI.Catalogos.Objeto)
            If value Is Nothing OrElse value.EsDimension = False Then
                txtIdentificadorUnico.Text = ""
                value = Nothing
            Else
                txtIdentificadorUnico.Text = value.Nombre
            End If
            _ObjetoPK = value

        End Set
    End Property
    ''' <summary>
    ''' Offers the catalog's objects, with folders excluded and the current choice passed in, and
    ''' replaces it only when the selector reports a selection.
    ''' </summary>
    Private Sub btnOrderBy_Click(sender As Object, e As EventArgs) Handles btnOrderBy.Click
        Dim selec As New Comun.Seleccionador(BI.Core.TiposBase.Objeto)
        selec.FijarTitulos("Objetos", "Seleccione el objeto predeterminado de este parámetro.")
        selec.AdmitirCarpetas = False
        Dim orderby As Boolean = selec.Seleccionar(Objeto.Objetos, ObjetoOrderBy)
        If orderby Then
            ObjetoOrderBy = selec.ElementoSeleccionado
        End If

    End Sub

    Private Sub btnIdentificadorUnico_Click(sender As Object, e As EventArgs) Handles btnIdentificadorUnico.Click
        Dim selec As New Comun.Seleccionador(BI.Core.TiposBase.Objeto)
        selec.FijarTitulos("Objetos", "Seleccione el objeto predeterminado de este parámetro.")
        selec.AdmitirCarpetas = False
        Dim IdentificadorUnico = selec.Seleccionar(Objeto.Objetos, ObjetoPK)
        If IdentificadorUnico Then
            ObjetoPK = selec.ElementoSeleccionado
        End If

    End Sub

    ''' <summary>
    ''' Picks from the catalog's tables and, when a table is chosen, refreshes the table summary.
    ''' </summary>
    Private Sub btnTablaAdicional_Click(sender As Object, e As EventArgs) Handles btnTablaAdicional.Click
        Dim selec As New Comun.Seleccionador(BI.Core.TiposBase.Tabla)
        selec.FijarTitulos("Tablas", "Seleccione el tabla que adicionalmente se incluirá en las consultas de este objeto.")
        selec.AdmitirCarpetas = False
        Dim TablaSE As Boolean = selec.SeleccionarDeLista(Objeto.Catalogo.Tablas, TablaAdicional)
        If TablaSE Then
            TablaAdicional = selec.ElementoSeleccionado
            ActualizarTablaPrincipal()

        End If


    End Sub

    ''' <summary>
    ''' Unlike the object references, any table or Nothing is accepted; the text box shows its name
    ''' or is blank.
    ''' </summary>
    Public Property TablaAdicional As BI.Catalogos.Tabla
        Get
            Return _TablaAdicional
        End Get
        Set(value As BI.Catalogos.Tabla)
            _TablaAdicional = value
            If value Is Nothing Then
                txtTablaAdicional.Text = ""
            Else
                txtTablaAdicional.Text = value.Nombre
            End If

        End Set
    End Property

    Private _TablaAdicional As BI.Catalogos.Tabla

    ''' <summary>
    ''' Once the SELECT loses focus, an empty clause disables the LOV controls and the data type
    ''' combo, and a non-empty one enables them.
    ''' </summary>
    Private Sub synSelect_Validated(sender As Object, e As EventArgs) Handles synSelect.Validated
        Dim esCalculable As Boolean = Not [String].IsNullOrWhiteSpace(synSelect.Text)
        btnActualizarLov.Enabled = If(esCalculable, ComponentFactory.Krypton.Toolkit.ButtonEnabled.True, ComponentFactory.Krypton.Toolkit.ButtonEnabled.False)
        comboTipo.Enabled = esCalculable
        chkLOV.Enabled = esCalculable
        LOVList.Enabled = esCalculable
    End Sub


    ''' <summary>
    ''' The info form is disposed when Comun.FrmBasico.Abrir returns.
    ''' </summary>
    Private Sub OKButton_Click(sender As Object, e As EventArgs) Handles OKButton.Click
        Using frm As New FrmInfoTuent
            Comun.FrmBasico.Abrir(frm)
        End Using
    End Sub


    ''' <summary>
    ''' Self-assignment reruns the setter so that the geographic group follows the checkbox.
    ''' </summary>
    Private Sub chkDimGeografica_CheckedChanged(sender As Object, e As EventArgs) Handles chkDimGeografica.CheckedChanged
        EsDimGeografica = EsDimGeografica
    End Sub
End Class
End Namespace
