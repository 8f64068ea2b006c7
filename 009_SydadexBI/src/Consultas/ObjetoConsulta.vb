Imports Sydadex.BI.Core
Imports Sydadex.BI.SydadexService

Namespace Consultas
    ''' <summary>
    ''' A column of a query: a catalog object (ID_OBJETO) or a formula, with its alias in the result, its
    ''' hierarchy levels, conditional formats and filters.
    ''' </summary>
    <AttMetaClase(TiposBase.ObjetoConsulta, TiposBase.ObjetosConsulta)>
    Public NotInheritable Class ObjetoConsulta
        Inherits ClaseBase

        Public ReadOnly Property JerarquiasConsulta As JerarquiasConsulta
        Public ReadOnly Property FormatosCondicionales As FormatosCondicionales
        Public ReadOnly Property FiltrosConsulta As FiltrosConsultas

        ''' <summary>
        ''' Each child collection (hierarchy levels, conditional formats, filters) is created here
        ''' with this column as its parent, so the three read-only properties are set for the
        ''' column's whole lifetime.
        ''' </summary>
        Public Sub New(ByVal padre As ObjetosConsulta, ByVal dr As DataRow)
            MyBase.New(padre, dr)
            _JerarquiasConsulta = New JerarquiasConsulta(Me)
            _FormatosCondicionales = New FormatosCondicionales(Me)
            _FiltrosConsulta = New FiltrosConsultas(Me)
        End Sub

        ''' <summary>
        ''' Typed view of the row held by the base class; the CType throws InvalidCastException if
        ''' that row is not a BI_OBJETOS_CONSULTA row.
        ''' </summary>
        Friend Function ObjetoConsultaRow() As dsBingo.BI_OBJETOS_CONSULTARow
            Return CType(DataRow(), dsBingo.BI_OBJETOS_CONSULTARow)
        End Function

        Public Function ObjetosConsulta() As ObjetosConsulta
            Return Padre()
        End Function

        Public Function Consulta() As Consulta
            Return ObjetosConsulta.Consulta
        End Function

        Public Function Catalogo() As Catalogos.Catalogo
            Return Consulta.Catalogo
        End Function

        Public Property Objeto As Catalogos.Objeto
            Get
                ' Nothing when no object id is stored (a formula column) or when the query has no
                ' catalog to search in.
                If ObjetoConsultaRow.IsID_OBJETONull OrElse Catalogo() Is Nothing Then Return Nothing
                ' The stored ID_OBJETO is looked up through BuscarPrimo within this column's
                ' catalog, using the BI_OBJETOS table.
                Return BuscarPrimo(Catalogo, ObjetoConsultaRow.ID_OBJETO, Repo.Ds.BI_OBJETOS)
            End Get
            Set(value As Catalogos.Objeto)
                ' Setting Nothing writes DBNull rather than an id, so the getter returns Nothing
                ' afterwards.
                If value Is Nothing Then ObjetoConsultaRow.SetID_OBJETONull() Else ObjetoConsultaRow.ID_OBJETO = value.Id
                ' Nombre is derived from the object while AutoNombre is on, so listeners are told
                ' the name may have changed.
                NombreCambiado_Click()
            End Set
        End Property

        Public Overrides Property Nombre As String
            Get
                ' AutoNombre reads as true while its column is null, so a new column shows its
                ' object's name until the user turns it off; the stored name is kept meanwhile and
                ' comes back then.
                If AutoNombre AndAlso Objeto IsNot Nothing Then Return Objeto.Nombre
                Return MyBase.Nombre
            End Get
            Set(value As String)
                MyBase.Nombre = value
            End Set
        End Property

#Region "Presentación"

        Public Event EstiloCambiadoEvent As EventHandler(Of SydadexEmptyEventArgs)
        Public Event AutoFormatCambiado As EventHandler

        ''' <summary>The style changed last, so that a listener refreshes only that one.</summary>
        Public Property UltimoEstiloCambiado As EstilosFormatoCelda

        Private Sub EstiloCambiado(ByVal estilo As EstilosFormatoCelda)
            ' Set before the event is raised, so a handler that reads UltimoEstiloCambiado sees
            ' the style that fired it.
            UltimoEstiloCambiado = estilo
            RaiseEvent EstiloCambiadoEvent(Me, SydadexEmptyEventArgs.Empty)
        End Sub

        ''' <summary>A stored colour; Color.Empty when unset.</summary>
        Private Function Color(ByVal columna As String) As Color
            ' Colours are stored as 32-bit ARGB integers and rebuilt with FromArgb; DBNull is the
            ' only way to mean unset.
            Return If(ObjetoConsultaRow.IsNull(columna), Drawing.Color.Empty, Drawing.Color.FromArgb(CInt(ObjetoConsultaRow(columna))))
        End Function

        Private Sub SetColor(ByVal columna As String, ByVal value As Color, ByVal estilo As EstilosFormatoCelda)
            ' Only Color.Empty itself clears the column; Color equality also compares names, so a
            ' transparent black from FromArgb(0) is not Empty and is stored as 0.
            If value = Drawing.Color.Empty Then ObjetoConsultaRow(columna) = DBNull.Value Else ObjetoConsultaRow(columna) = value.ToArgb
            EstiloCambiado(estilo)
        End Sub

        Public Property ColorFondo As Color
            Get
                Return Color("COLOR_FONDO")
            End Get
            Set(value As Color)
                SetColor("COLOR_FONDO", value, EstilosFormatoCelda.ColorFondo)
            End Set
        End Property

        Public Property ColorLetra As Color
            Get
                Return Color("COLOR_LETRA")
            End Get
            Set(value As Color)
                SetColor("COLOR_LETRA", value, EstilosFormatoCelda.ColorLetra)
            End Set
        End Property

        Public Property ColorFondoSeleccion As Color
            Get
                Return Color("COLOR_FONDO_SELECCION")
            End Get
            Set(value As Color)
                SetColor("COLOR_FONDO_SELECCION", value, EstilosFormatoCelda.ColorFondoSeleccion)
            End Set
        End Property

        Public Property ColorLetraSeleccion As Color
            Get
                Return Color("COLOR_LETRA_SELECCION")
            End Get
            Set(value As Color)
                SetColor("COLOR_LETRA_SELECCION", value, EstilosFormatoCelda.ColorLetraSeleccion)
            End Set
        End Property

        ''' <summary>The column's number or date format; with AutoFormat on, its object's.</summary>
        Public Property Formato As String
            Get
                ' With AutoFormat on, the object's format wins even when a FORMATO is stored, so
                ' the setter's value only shows once AutoFormat is turned off.
                If AutoFormat AndAlso Objeto IsNot Nothing Then Return Objeto.Formato
                Return If(ObjetoConsultaRow.IsNull("FORMATO"), "", ObjetoConsultaRow.FORMATO)
            End Get
            Set(value As String)
                ObjetoConsultaRow.FORMATO = value
                EstiloCambiado(EstilosFormatoCelda.Formato)
            End Set
        End Property

        Public Property AutoFormat As Boolean
            Get
                ' Null counts as on, so a new column follows its object's format by default.
                Return ObjetoConsultaRow.IsNull("AUTO_FORMAT") OrElse ObjetoConsultaRow.AUTO_FORMAT
            End Get
            Set(value As Boolean)
                ObjetoConsultaRow.AUTO_FORMAT = value
                ' Raises AutoFormatCambiado instead of EstiloCambiadoEvent, because switching it
                ' can change the effective Formato without the style itself having been edited.
                RaiseEvent AutoFormatCambiado(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property TextoValorNulo As String
            Get
                Return If(ObjetoConsultaRow.IsNull("TEXTO_VALOR_NULO"), "", ObjetoConsultaRow.TEXTO_VALOR_NULO)
            End Get
            Set(value As String)
                ObjetoConsultaRow.TEXTO_VALOR_NULO = value
                EstiloCambiado(EstilosFormatoCelda.TextoValorNulo)
            End Set
        End Property

        Public Property Alineacion As BingoContentAligment
            Get
                Dim a As BingoContentAligment
                ' The alignment is stored as its enum name; null or text that no longer parses
                ' reads as NotSet.
                Return If(Not ObjetoConsultaRow.IsNull("ALINEACION") AndAlso [Enum].TryParse(ObjetoConsultaRow.ALINEACION, a), a, BingoContentAligment.NotSet)
            End Get
            Set(value As BingoContentAligment)
                ObjetoConsultaRow.ALINEACION = value.ToString
                EstiloCambiado(EstilosFormatoCelda.Alineacion)
            End Set
        End Property

        Public Property AjustarTexto As BingoTriState
            Get
                Dim a As BingoTriState
                Return If(Not ObjetoConsultaRow.IsNull("AJUSTAR_TEXTO") AndAlso [Enum].TryParse(ObjetoConsultaRow.AJUSTAR_TEXTO, a), a, BingoTriState.NotSet)
            End Get
            Set(value As BingoTriState)
                ' Stored as the enum name, like Alineacion.
                ObjetoConsultaRow.AJUSTAR_TEXTO = value.ToString
            End Set
        End Property

        ''' <summary>The column's font (family, style and size); Nothing keeps the grid's.</summary>
        Public Property Fuente As Font
            Get
                ' A null or empty family means no font of its own; ESTILO_FUENTE and
                ' TAMANYO_FUENTE are then ignored even if they still hold values.
                If ObjetoConsultaRow.IsNull("FUENTE") OrElse ObjetoConsultaRow.FUENTE = "" Then Return Nothing
                Dim estilo As FontStyle
                ' A missing or unparsable style falls back to Regular; a combined style is stored
                ' by FontStyle.ToString as "Bold, Italic" and parses back to both flags.
                If ObjetoConsultaRow.IsNull("ESTILO_FUENTE") OrElse Not [Enum].TryParse(ObjetoConsultaRow.ESTILO_FUENTE, estilo) Then estilo = FontStyle.Regular
                ' A missing, zero or negative size falls back to 8 points.
                Dim tamanyo = If(ObjetoConsultaRow.IsNull("TAMANYO_FUENTE") OrElse ObjetoConsultaRow.TAMANYO_FUENTE <= 0, 8, ObjetoConsultaRow.TAMANYO_FUENTE)
                Return New Font(ObjetoConsultaRow.FUENTE, tamanyo, estilo)
            End Get
            Set(value As Font)
                If value Is Nothing Then
                    ' Only the family is cleared; the getter already treats a null FUENTE as no
                    ' font, whatever style and size remain.
                    ObjetoConsultaRow("FUENTE") = DBNull.Value
                Else
                    ObjetoConsultaRow.FUENTE = value.FontFamily.Name
                    ObjetoConsultaRow.ESTILO_FUENTE = value.Style.ToString
                    ' The size is stored as a whole number: CInt rounds to even, so 10.25 is
                    ' stored as 10, 8.5 as 8 and 9.5 as 10.
                    ObjetoConsultaRow.TAMANYO_FUENTE = CInt(value.Size)
                End If
                EstiloCambiado(EstilosFormatoCelda.Fuente)
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                ' Null reads as visible, so rows created elsewhere without this column still show.
                Return ObjetoConsultaRow.IsNull("VISIBLE") OrElse ObjetoConsultaRow.VISIBLE
            End Get
            Set(value As Boolean)
                ObjetoConsultaRow.VISIBLE = value
            End Set
        End Property

        Public Property VisibleMaximizado As Boolean
            Get
                ' Null reads as false, unlike Visible.
                Return Not ObjetoConsultaRow.IsNull("VISIBLE_MAXIMIZADO") AndAlso ObjetoConsultaRow.VISIBLE_MAXIMIZADO
            End Get
            Set(value As Boolean)
                ObjetoConsultaRow.VISIBLE_MAXIMIZADO = value
            End Set
        End Property

        ''' <summary>A long text wraps in its cells: the same setting as AjustarTexto.</summary>
        Public Property EsTextoLargo As Boolean
            Get
                ' Only an explicit True counts; NotSet and False both read as not long text.
                Return AjustarTexto = BingoTriState.True
            End Get
            Set(value As Boolean)
                ' Clearing writes NotSet rather than False, so a stored False does not survive a
                ' round trip through this property.
                AjustarTexto = If(value, BingoTriState.True, BingoTriState.NotSet)
            End Set
        End Property

        Public Function EsBooleano() As Boolean
            ' Columns without an object take TipoDato's default and so are never boolean.
            Return TipoDato() = Catalogos.TiposDatoBNG.Booleano
        End Function

#End Region

#Region "Comportamiento"

        Public Property AutoNombre As Boolean
            Get
                ' Defaults to true when null, matching the true that NuevoObjetoConsulta writes.
                Return ObjetoConsultaRow.IsNull("AUTONOMBRE") OrElse ObjetoConsultaRow.AUTONOMBRE
            End Get
            Set(value As Boolean)
                ObjetoConsultaRow.AUTONOMBRE = value
                ' Turning AutoNombre on or off switches Nombre between the object's name and the
                ' stored one.
                NombreCambiado_Click()
            End Set
        End Property

        Public Property Autodescripcion As Boolean
            Get
                ' Defaults to true when null, like AutoNombre.
                Return ObjetoConsultaRow.IsNull("AUTODESCRIPCION") OrElse ObjetoConsultaRow.AUTODESCRIPCION
            End Get
            Set(value As Boolean)
                ObjetoConsultaRow.AUTODESCRIPCION = value
            End Set
        End Property

        Public Overrides Property Descripcion As String
            Get
                ' Same rule as Nombre: the object's description wins while Autodescripcion is on.
                If Autodescripcion AndAlso Objeto IsNot Nothing Then Return Objeto.Descripcion
                Return MyBase.Descripcion
            End Get
            Set(value As String)
                MyBase.Descripcion = value
            End Set
        End Property

        Public Property FiltrarObjeto As Boolean
            Get
                ' Null reads as false here; FiltrarObjetoEfectivo instead treats null as "use the
                ' object's setting".
                Return Not ObjetoConsultaRow.IsNull("FILTRAR_OBJETO") AndAlso ObjetoConsultaRow.FILTRAR_OBJETO
            End Get
            Set(value As Boolean)
                ObjetoConsultaRow.FILTRAR_OBJETO = value
            End Set
        End Property

        Public Property TratarComoDimension As Boolean
            Get
                ' Null reads as false.
                Return Not ObjetoConsultaRow.IsNull("TRATAR_COMO_DIMENSION") AndAlso ObjetoConsultaRow.TRATAR_COMO_DIMENSION
            End Get
            Set(value As Boolean)
                ObjetoConsultaRow.TRATAR_COMO_DIMENSION = value
            End Set
        End Property

        ''' <summary>The formula as the user writes it: object names in brackets instead of their ids.</summary>
        Public Property FormulaHumana As String
            Get
                ' The row stores the formula with column ids, e.g. "[1234]*2"; with column 1234
                ' named "Ventas" this returns "[Ventas]*2".
                Dim f = If(ObjetoConsultaRow.IsNull("FORMULA"), "", ObjetoConsultaRow.FORMULA)
                ' This column is skipped, so a formula never has its own id rewritten; the other
                ' columns are replaced one by one as plain text.
                For Each oc In ObjetosConsulta.Where(Function(o) o IsNot Me)
                    f = f.Replace("[" & oc.Id & "]", "[" & oc.Nombre & "]")
                Next
                Return f
            End Get
            Set(value As String)
                Dim f = value
                ' The reverse mapping: "[Ventas]*2" is stored as "[1234]*2", and any bracketed
                ' name that matches no other column is stored as written.
                For Each oc In ObjetosConsulta.Where(Function(o) o IsNot Me)
                    f = f.Replace("[" & oc.Nombre & "]", "[" & oc.Id & "]")
                Next
                ObjetoConsultaRow.FORMULA = f
                ' ES_FORMULA is kept in step with the text, so clearing the formula, or writing
                ' only spaces, also stops the column being a formula.
                ObjetoConsultaRow.ES_FORMULA = Not String.IsNullOrWhiteSpace(f)
            End Set
        End Property

        ''' <summary>The column of another query that this one is linked to.</summary>
        Public Property ObjetoConsultaAsociado As ObjetoConsulta
            Get
                If ObjetoConsultaRow.IsNull("ID_OBJETO_CONSULTA_ASOCIADA") Then Return Nothing
                Dim id = ObjetoConsultaRow.ID_OBJETO_CONSULTA_ASOCIADA
                ' The id is looked up among all the repository's elements; an unknown id, or an id
                ' that belongs to something other than a column, yields Nothing.
                Return TryCast(If(Repo.DicElementos.ContainsKey(id), Repo.DicElementos(id), Nothing), ObjetoConsulta)
            End Get
            Set(value As ObjetoConsulta)
                If value Is Nothing Then
                    ObjetoConsultaRow.SetID_OBJETO_CONSULTA_ASOCIADANull()
                    ObjetoConsultaRow.SetID_CONSULTA_ASOCIADANull()
                Else
                    ObjetoConsultaRow.ID_OBJETO_CONSULTA_ASOCIADA = value.Id
                    ' The linked column's query id is stored alongside it, and both are cleared
                    ' together when Nothing is set.
                    ObjetoConsultaRow.ID_CONSULTA_ASOCIADA = value.Consulta.Id
                End If
            End Set
        End Property

        ''' <summary>The sort key of the query on this column, if any.</summary>
        Public Function OrdenacionConsulta() As OrdenacionConsulta
            ' Nothing when no sort key refers to this column; the comparison is by reference.
            Return Consulta.OrdenacionesConsulta.FirstOrDefault(Function(o) o.ObjetoConsulta Is Me)
        End Function

#End Region

#Region "Data input"

        Public Property EsDataInput As Boolean
            Get
                ' Null reads as false.
                Return Not ObjetoConsultaRow.IsNull("ES_DATAINPUT") AndAlso ObjetoConsultaRow.ES_DATAINPUT
            End Get
            Set(value As Boolean)
                ObjetoConsultaRow.ES_DATAINPUT = value
            End Set
        End Property

        Public Property TipoDataInput As TiposDataInput
            Get
                Dim t As TiposDataInput
                ' Null or text that no longer parses reads as Libre, which in turn makes
                ' ModoDataInput Libre and Lov Nothing.
                Return If(Not ObjetoConsultaRow.IsNull("TIPO_DATAINPUT") AndAlso [Enum].TryParse(ObjetoConsultaRow.TIPO_DATAINPUT, t), t, TiposDataInput.Libre)
            End Get
            Set(value As TiposDataInput)
                ObjetoConsultaRow.TIPO_DATAINPUT = value.ToString
            End Set
        End Property

        ''' <summary>How the value is entered: freely, from a list (LOV) or in a popup.</summary>
        Public Function ModoDataInput() As ModosDataInput
            ' Only Libre and PopupObjeto have their own mode; every other input type falls to Case
            ' Else and is offered as a combo.
            Select Case TipoDataInput
                Case TiposDataInput.Libre
                    Return ModosDataInput.Libre
                Case TiposDataInput.PopupObjeto
                    Return ModosDataInput.Popup
                Case Else
                    Return ModosDataInput.Combo
            End Select
        End Function

        Public Property LovDataInput As String
            Get
                ' Null reads as empty text.
                Return If(ObjetoConsultaRow.IsNull("LOV_DATAINPUT"), "", ObjetoConsultaRow.LOV_DATAINPUT)
            End Get
            Set(value As String)
                ObjetoConsultaRow.LOV_DATAINPUT = value
            End Set
        End Property

        ''' <summary>The key of a value of the object's list of values (LovObjetoPk); the value itself when it has none.</summary>
        Public Function ObtenerPK(ByVal valor As Object) As Object
            ' Without an object, or when its list of values has no keys, the value is already what
            ' gets stored.
            If Objeto Is Nothing OrElse Not Objeto.LovConPK Then Return valor
            ' Object.Equals needs the same boxed type: an Integer 5 does not match a Long 5, and
            ' an unmatched value is returned unchanged.
            Dim v = Objeto.ValoresListaValores.FirstOrDefault(Function(x) Object.Equals(x.Valor, valor))
            Return If(v Is Nothing, valor, v.PK)
        End Function

#End Region


        Public Property EsFormula() As Boolean
            Get
                ' Null reads as false; FormulaHumana's setter keeps this in step with the formula
                ' text.
                Return Not ObjetoConsultaRow.IsNull("ES_FORMULA") AndAlso ObjetoConsultaRow.ES_FORMULA
            End Get
            Set(value As Boolean)
                ObjetoConsultaRow.ES_FORMULA = value
            End Set
        End Property

        ''' <summary>The column's width in the grid; 100 (a grid column's default weight) until one is stored.</summary>
        Public Property AnchoColumna As Integer
            Get
                Return If(ObjetoConsultaRow.IsNull("ANCHO_COLUMNA"), 100, ObjetoConsultaRow.ANCHO_COLUMNA)
            End Get
            Set(value As Integer)
                ObjetoConsultaRow.ANCHO_COLUMNA = value
            End Set
        End Property

        ''' <summary>The values a data-input column offers in its combo or popup: its object's list of values; Nothing for free input or without an object.</summary>
        Public Function Lov() As IEnumerable(Of Object)
            ' Lov depends on both an object and a non-free mode: a formula column, or one with
            ' TipoDataInput Libre, offers no list.
            If Objeto Is Nothing OrElse ModoDataInput() = ModosDataInput.Libre Then Return Nothing
            Return Objeto.ListaValores
        End Function

        ''' <summary>Drops the loaded list of values, so the next Lov reads it again.</summary>
        Public Sub AnularLov()
            ' Does nothing when the column has no object.
            Objeto?.AnularLOV()
        End Sub

        ''' <summary>The column's kind: its object's, an indicator for a formula, Ninguno for neither.</summary>
        Public Function TipoObjeto() As Catalogos.TiposObjetos
            If Objeto IsNot Nothing Then Return Objeto.TipoObjeto
            ' A formula column counts as an indicator, so EsIndicador and PrimerIndicador find it.
            Return If(EsFormula(), Catalogos.TiposObjetos.ObjetoIndicador, Catalogos.TiposObjetos.Ninguno)
        End Function

        Public Function EsDimension() As Boolean
            Return TipoObjeto() = Catalogos.TiposObjetos.ObjetoDimension
        End Function

        Public Function EsIndicador() As Boolean
            Return TipoObjeto() = Catalogos.TiposObjetos.ObjetoIndicador
        End Function

        Public Function TipoDato() As Catalogos.TiposDatoBNG
            ' Columns without an object, formulas included, are treated as numbers.
            Return If(Objeto Is Nothing, Catalogos.TiposDatoBNG.Numero, Objeto.TipoDato)
        End Function

        Public Property Pivotar As Boolean
            Get
                ' Null reads as false.
                Return Not ObjetoConsultaRow.IsNull("PIVOTAR") AndAlso ObjetoConsultaRow.PIVOTAR
            End Get
            Set(value As Boolean)
                ObjetoConsultaRow.PIVOTAR = value
            End Set
        End Property

        ''' <summary>Filter the panel by this column: its own setting, else its object's.</summary>
        Public Function FiltrarObjetoEfectivo() As Boolean
            ' A stored false is honoured here and overrides the object's true, which the
            ' FiltrarObjeto getter cannot tell apart from null.
            If Not ObjetoConsultaRow.IsNull("FILTRAR_OBJETO") Then Return ObjetoConsultaRow.FILTRAR_OBJETO
            Return Objeto IsNot Nothing AndAlso Objeto.FiltrarObjeto
        End Function

        Public Function FiltrosConParametros() As IEnumerable(Of FiltroConsulta)
            Return FiltrosConsulta.FiltrosConParametros
        End Function

        ''' <summary>The column's expression in the query's Sydadex SQL.</summary>
        Public Function Biql() As String
            ' The formula is passed in its stored id form, not as FormulaHumana.
            If EsFormula() Then Return Consulta.BisqlFormula(If(ObjetoConsultaRow.IsNull("FORMULA"), "", ObjetoConsultaRow.FORMULA))
            ' Nothing when the column is neither a formula nor bound to an object;
            ' OrdenacionConsulta.Bisql turns that into an empty sort key.
            Return Objeto?.IdentificadorEncorchetado
        End Function

        ''' <summary>The column's name in the result, e.g. "bi_oc1234"; pivoted copy n (from 1) is "bi_oc1234_pivot2".</summary>
        Public Function CampoAlias() As String
            Return "bi_oc" & Id()
        End Function

        Public Function CampoAlias(ByVal nPivot As Integer) As String
            ' nPivot 0 means the column itself, so CampoAlias(0) for id 1234 is "bi_oc1234" and
            ' CampoAlias(2) is "bi_oc1234_pivot2".
            Return If(nPivot = 0, CampoAlias(), CampoAlias() & "_pivot" & nPivot)
        End Function

        Public Function ObjetoOrdenacion() As Catalogos.Objeto
            Return Objeto?.ObjetoOrdenacion
        End Function

        Public Function CampoAliasOrdenacion() As String
            ' When the object sorts by another object the result carries a separate sort field,
            ' e.g. "bi_orderby_oc1234"; otherwise the column sorts on its own alias.
            Return If(ObjetoOrdenacion() Is Nothing, CampoAlias(), "bi_orderby_oc" & Id())
        End Function

        ''' <summary>In a cube's query (Catalogo.ConsultaCubo), the object of the cube that this column fills; Nothing in any other query.</summary>
        Public Function ObjetoCubo() As Catalogos.Objeto
            ' Every catalog in the repository is scanned, and the first whose cube map has this
            ' column as a key is used.
            Dim cubo = Repo.ListaElementos.OfType(Of Catalogos.Catalogo).FirstOrDefault(Function(c) c.ObjetosDelCubo.ContainsKey(Me))
            Return cubo?.ObjetosDelCubo(Me)
        End Function
    End Class
End Namespace
