' Represents one column of a query. It holds a single expression, exposes the column's display
' settings, and produces the SQL text and ORDER BY fragment for the column. Display settings such
' as color, font, format and aggregation come from the column's own values first, and otherwise
' from the business item its expression refers to. The alias is either set explicitly or derived
' from the expression, and AliasInterno adds a numeric suffix when several sibling columns share
' an alias. When that internal alias changes, the sibling columns that reference the old name get
' a queued rename, which they apply the next time their expression is read. An expression change
' clears the cached automatic name, the custom-ordering flag and the compatibility results, then
' raises an update request; that request is held back while a queued rename is being applied.
Imports System.Collections.Concurrent
Imports Sydadex.Sql
Imports ValmeZo.Language

Public Class QueryColumn
    Implements IActualizador, IQueryColumn, IInitialize

    Property IsKey As Boolean Implements IQueryColumn.IsKey
    ''' <summary>
    ''' Propiedad Catalog de la columna
    ''' </summary>
    Public ReadOnly Property Catalog As ICommonCatalog
        Get
            ' Nothing while the column has no query, which is the state the parameterless
            ' constructor leaves until SetParent runs.
            Return Query?.Catalog
        End Get
    End Property

    ''' <summary>
    ''' Calculated columns keep their expression's catalog as it is; the other columns are pointed
    ''' at the query's current catalog.
    ''' </summary>
    Friend Sub UpdateCatalog()
        If IsCalculated Then Exit Sub
        SydadexExpression.ChangeCatalog(Catalog)
    End Sub

    Public Sub New()
        ' Every constructor, directly or through chaining, starts Order at -1 and OrderMode at
        ' None.
        Order = -1
        Me.OrderMode = Common.OrderMode.None
    End Sub

#Region "Inicializar"

    Protected Sub New(ByVal consulta As Query)
        Order = -1
        Me.OrderMode = Common.OrderMode.None
        ' Assigned to the field directly; SetParent later replaces it with the owning collection's
        ' query.
        _Query = consulta
    End Sub

    Protected Sub New(consulta As Query, nombre As String, expr As ExpressionFilterable)
        Me.New(consulta)
        ' The expression is attached before the alias is set, and the alias setter turns
        ' IsAutomaticAlias off, so constructors that want automatic naming switch it back on
        ' afterwards.
        SydadexExpression = expr
        [Alias] = nombre
    End Sub

    Protected _Query As Query
    ''' <summary>Consulta a la que pertenece la columna</summary>
    Public ReadOnly Property Query As Query
        Get
            Return _Query
        End Get
    End Property

    Sub New(consulta As Query, o As ICommonBusinessItem)
        ' The name with GUID becomes the stored alias, but with IsAutomaticAlias back on, the
        ' Alias getter returns the derived name whenever that name is not empty. The expression
        ' was attached while IsCalculated was still False, so its catalog follows the parent.
        Me.New(consulta, o.NameWithGuid(), New ExpressionFilterable(o))
        IsAutomaticAlias = True
        IsCalculated = False
    End Sub

    Sub New(consulta As Query, nombre As String)
        Me.New(consulta, nombre, New ExpressionFilterable())
        ' Setting IsCalculated after the expression is attached turns off
        ' RecalculateCatalogOnParentChanged on it through the property setter.
        IsCalculated = True
    End Sub

    Sub New(consulta As Query, c As QueryColumn)
        Me.New(consulta)
        ' Copies the other column's settings by serializing them and deserializing into this
        ' instance, after the query has been assigned.
        Dim strDeserializado = c.SydadexSerialize()
        strDeserializado.SydadexDeserializeInto(Me, Nothing)
    End Sub

    Sub New(consulta As Query, c As ISydadexColumn)
        Me.New(consulta)
        [Alias] = c.Alias
        ' Taken before the expression so that the expression setter reads the right value for
        ' RecalculateCatalogOnParentChanged.
        IsCalculated = c.IsCalculated
        If c.Expression IsNot Nothing Then SydadexExpression = New ExpressionFilterable(c.Expression)
        Format = c.Formato.ToFormat()
        ' The alias assignment above switched automatic mode off, so [Alias] returns the stored
        ' text here. If that text equals the name derived from the expression, for example a
        ' business item's localized name, the column goes back to automatic naming.
        IsAutomaticAlias = ([Alias] = NombreAutomatico())
    End Sub

    Private _AutomaticAlias As Boolean

    Public Property IsAutomaticAlias As Boolean Implements IQueryColumn.IsAutomaticAlias
        Get
            Return _AutomaticAlias
        End Get
        Set(value As Boolean)
            _AutomaticAlias = value
        End Set
    End Property
#End Region

#Region "Operaciones"

    Private _BackgroundColor As NamedColor = Nothing
    Public Property BackgroundColor As NamedColor
        Get
            ' The column's own color wins; otherwise the business item's color is used, and a
            ' column without a business item has none.
            If _BackgroundColor IsNot Nothing Then
                Return _BackgroundColor
            ElseIf EsObjeto() Then
                Return BusinessItem.BackgroundColor
            Else
                Return Nothing
            End If
        End Get
        Set(value As NamedColor)
            _BackgroundColor = value
        End Set
    End Property
    Private _FontProperties As IFontProperties
    Public Property FontProperties As IFontProperties Implements IQueryColumn.FontProperties
        Get
            If _FontProperties IsNot Nothing Then
                Return _FontProperties
            ElseIf EsObjeto() Then
                Return BusinessItem.FontProperties
            Else
                Return Nothing
            End If
        End Get
        Set(value As IFontProperties)
            _FontProperties = value
        End Set
    End Property

    ''' <summary>
    ''' Nullable, so an explicit False can be told apart from unset; unset falls back to the
    ''' business item and then to False.
    ''' </summary>
    Private _OpenModalWindowOnCellDoubleClick As Boolean?
    Public Property OpenModalWindowOnCellDoubleClick As Boolean
        Get
            If _OpenModalWindowOnCellDoubleClick.HasValue Then
                Return _OpenModalWindowOnCellDoubleClick.Value
            ElseIf EsObjeto() Then
                Return BusinessItem.OpenModalWindowOnCellDoubleClick
            Else
                Return False
            End If
        End Get
        Set(value As Boolean)
            _OpenModalWindowOnCellDoubleClick = value
        End Set
    End Property

    Public Property Format As IFormat Implements IQueryColumn.Format
    Private _IsEnabled As Boolean = True
    Public Property IsEnabled As Boolean Implements IQueryColumn.IsEnabled
        Get
            Return _IsEnabled
        End Get
        Set(value As Boolean)
            _IsEnabled = value
            ' Unlike IsVisible, which raises VisibilityChanged, this change goes out as an update
            ' request. It is dropped if it happens while a queued rename is being applied.
            LanzarSolicitudActualizar(Me, EventArgs.Empty)
        End Set
    End Property
    Private _Visible As Boolean = True
    Public Property IsVisible As Boolean Implements IQueryColumn.IsVisible
        Get
            Return _Visible
        End Get
        Set(value As Boolean)
            _Visible = value
            RaiseColumnVisibilityChanged()
        End Set
    End Property

    ' Establece que una columna está habiliada y visible
    Public ReadOnly Property IsUsable As Boolean
        Get
            Return IsEnabled AndAlso IsVisible
        End Get
    End Property
    ''' <summary>
    ''' Posición en la ordenación de la consulta. 0 = Sin ordernar
    ''' </summary>
    Public Property OrderByPosition As Integer
    ''' <summary>Ente de que la columna esté ordenada descendente</summary>
    Public Property IsDescending As Boolean

    Private _Columns As QueryColumnCollection
    Public ReadOnly Property Columns As QueryColumnCollection Implements IQueryColumn.Columns
        Get
            Return _Columns
        End Get
    End Property
    Friend Sub SetParent(cols As QueryColumnCollection)
        _Columns = cols
        _Query = cols.Query
        ' Re-parents the expression so it follows the new query; a column without an expression
        ' skips this step.
        If SydadexExpression IsNot Nothing Then SydadexExpression.ParentExpression = Query
    End Sub

#End Region

#Region "Alias"

    Private _Orden As Integer
    Public Property Order As Integer Implements IQueryColumn.Order
        Get
            Return _Orden
        End Get
        Set(value As Integer)
            _Orden = value
        End Set
    End Property
    Private _ModoOrden As OrderMode
    Public Property OrderMode As OrderMode Implements IQueryColumn.OrderMode
        Get
            Return _ModoOrden
        End Get
        Set(value As OrderMode)
            _ModoOrden = value
        End Set
    End Property
    Private _Alias As String
    Private _LastAliasInterno As String

    Public ReadOnly Property AliasInterno As String Implements IQueryColumn.AliasInterno
        Get
            ' The list includes this column whenever it is in its collection.
            Dim cols = ColumnasConAliasIguales()

            Dim aliasCalculado As String
            If cols.Count > 1 Then
                ' With three sibling columns all aliased "Total", the one at index 1 of the list
                ' gets "Total_2". A column whose alias is unique keeps "Total" unchanged. Matching
                ' uses String.Equals, so it is case-sensitive.
                aliasCalculado = $"{[Alias]}_{cols.IndexOf(Me) + 1}"
            Else
                aliasCalculado = [Alias]
            End If

            ' The first read queues nothing because there is no earlier value. After that, any
            ' change queues the old-to-new pair, for example when removing a same-alias sibling
            ' shifts the positions.
            If _LastAliasInterno IsNot Nothing AndAlso aliasCalculado <> _LastAliasInterno Then _
                ReplaceOldReferencesToMeWhenNeeded(_LastAliasInterno, aliasCalculado)

            _LastAliasInterno = aliasCalculado
            Return aliasCalculado
        End Get
    End Property

    Public ReadOnly Property HyperlinkColumnAlias As String
        Get
            Return $"{AliasInterno}_Hyperlink"
        End Get
    End Property

    Private Sub ReplaceOldReferencesToMeWhenNeeded(oldName As String, newName As String)

        ' Renames are only queued here. Each referencing column applies them the next time its
        ' SydadexExpression is read.
        If Columns Is Nothing Then Exit Sub
        ' Only the columns that ColumnsWithReferenceTo reports for the old name receive the pair.
        For Each col In Columns.ColumnsWithReferenceTo(oldName)
            col._ReferencesToReplace.Add(oldName, newName)
        Next

    End Sub

    Public Property [Alias] As String Implements IQueryColumn.Alias
        Get
            ' An automatic alias is read through the memoized derived name on every call. The
            ' stored _Alias is returned when automatic mode is off or the derived name is empty.
            If _AutomaticAlias AndAlso Not String.IsNullOrEmpty(NombreAutomatico()) Then
                Return NombreAutomatico()
            End If
            Return _Alias
        End Get
        Set(value As String)
            ' An explicit assignment always ends automatic naming, even when the value equals the
            ' derived name.
            _Alias = value
            _AutomaticAlias = False
        End Set
    End Property

#End Region

#Region "Campos"

    ''' <summary>
    ''' Pending old-to-new name pairs, filled by other columns' ReplaceOldReferencesToMeWhenNeeded
    ''' and consumed by the SydadexExpression getter.
    ''' </summary>
    Friend _ReferencesToReplace As New StringDictionary(Of String)

    Private _UpdatingExpression As Boolean

    Public Property SydadexExpression As ExpressionFilterable
        Get
            ' While this flag is set, LanzarSolicitudActualizar raises nothing, so an update
            ' request triggered by the rename below is not sent out.
            _UpdatingExpression = True
            If _ReferencesToReplace.Count > 0 Then
                ' All pending pairs are applied in one Rename call and then cleared, so each pair
                ' is applied once.
                _SydadexExpression.Value = _SydadexExpression.Rename(_ReferencesToReplace)
                _ReferencesToReplace.Clear()
            End If
            _UpdatingExpression = False
            Return _SydadexExpression
        End Get
        Private Set(value As ExpressionFilterable)
            If (Not _SydadexExpression Is Nothing) Then
                ' The check comes first, so a second assignment throws even when the new value is
                ' Nothing.
                Throw New Exception(Literals.ExpressionAlreadyBeenSetted)
            End If
            ' Nothing leaves the column without an expression and without a handler.
            If value Is Nothing Then Exit Property
            ' One that already belongs to a query (another column's, as SydadexClone hands it over) is
            ' taken as a copy of its own, read from its text as the copy constructor reads it.
            If value.ParentExpression IsNot Nothing Then value = New ExpressionFilterable(New SqlExpression(value.SydadexSql))
            _SydadexExpression = value
            ' Calculated columns keep their catalog when the parent changes; the other columns
            ' recalculate it.
            _SydadexExpression.RecalculateCatalogOnParentChanged = Not IsCalculated
            _SydadexExpression.ParentExpression = Query
            ' The handler is added only on this single permitted assignment, so it is never
            ' subscribed twice.
            AddHandler _SydadexExpression.ExpressionChanged, AddressOf OnExpressionChanged
        End Set
    End Property
    Private Sub OnExpressionChanged(sender As SydadexExpression)
        ' Everything derived from the expression is dropped so the next read recomputes it:
        ' compatibility results, the automatic name and the custom-ordering flag.
        DicObjetosCompatibles.Clear()
        MemNombreAutomatico.Forget()
        MemTieneOrdenacionPersonalizada.Forget()
        NotifySomePropertiesMightHaveChanges()
    End Sub

    Private _SydadexExpression As ExpressionFilterable

    Friend _DeserializedExpression As IExpression 'Solo se va a utilizar para el proceso de deserialización

    Private Property Expression As IExpression Implements IQueryColumn.Expression
        Get
            ' Reading through SydadexExpression also applies any pending renames.
            Return SydadexExpression
        End Get
        Set(value As IExpression)
            _DeserializedExpression = value
            ' Nothing and ExpressionFilterable values are passed through unchanged, while any
            ' other expression is wrapped in a new ExpressionFilterable. The raw value is also
            ' kept in _DeserializedExpression.
            If value Is Nothing Or TypeOf value Is ExpressionFilterable Then
                SydadexExpression = CType(value, ExpressionFilterable)
            Else
                SydadexExpression = New ExpressionFilterable(value)
            End If
        End Set
    End Property

#End Region

#Region "Billboard: Desechar"


    Private _IsCalculated As Boolean
    Public Property IsCalculated As Boolean Implements IQueryColumn.IsCalculated
        Get
            Return _IsCalculated
        End Get
        Set(value As Boolean)
            _IsCalculated = value
            ' Keeps an attached expression in step with the flag. Before any expression exists,
            ' the SydadexExpression setter reads IsCalculated instead.
            If Not SydadexExpression Is Nothing Then
                SydadexExpression.RecalculateCatalogOnParentChanged = Not value
            End If
        End Set
    End Property

    Public ReadOnly Property StringFormat As String Implements IQueryColumn.FormatString
        Get
            ' Order of precedence: the column's own format, then the business item's display
            ' format, then the alias text, then the expression's default. In the alias, a euro
            ' sign gives the currency format "C2" and a percent sign the percent format "P1"; an
            ' alias with both gets "C2" because the euro check comes first.
            If Not Format.IsNullOrEmpty() Then Return Format.DisplayFormat()
            If EsObjeto() Then Return BusinessItem().DisplayFormat(CreateEngineContext())
            If [Alias].Contains("€") Then Return "C2"
            If [Alias].Contains("%") Then Return "P1"
            Return SydadexExpression.DefaultStringFormat(CreateEngineContext())
        End Get
    End Property

    Public ReadOnly Property AggregationFunction As AggregationTypes Implements IQueryColumn.AggregationFunction
        Get
            If EsObjeto() Then Return BusinessItem().AggregationFunction
            Return AggregationTypes.[Default]
        End Get
    End Property

    Public ReadOnly Property ConditionalFormatting As String Implements IQueryColumn.ConditionalFormatting
        Get
            If EsObjeto() Then Return BusinessItem().ConditionalFormatting
            Return Nothing
        End Get
    End Property

    Public ReadOnly Property IsImage As Boolean
        Get
            ' The business item's format is consulted only when the column has no format of its
            ' own.
            Return Format.IsImage() OrElse (Format Is Nothing AndAlso ExtensionesDeFormat.IsImage(BusinessItem()?.Format))
        End Get
    End Property

    Public ReadOnly Property IsHyperLink As Boolean
        Get
            Return Format.IsHyperlink() OrElse (Format Is Nothing AndAlso ExtensionesDeFormat.IsHyperlink(BusinessItem()?.Format))
        End Get
    End Property

    Public Overridable Function SydadexSql() As String
        ' Calculated columns are emitted as CALCULATE followed by their expression text without
        ' GUIDs; other columns use the expression's own SQL.
        If Not IsCalculated Then Return SydadexExpression.SydadexSql
        Return "CALCULATE " & SydadexExpression.SydadexSqlWithoutGuids
    End Function

    Public Function HyperlinkSydadexSql() As String
        Return BusinessItem()?.Hyperlink?.SydadexSql()
    End Function

    Friend Function OrderBy() As String
        ' A position of zero or below means the column is not ordered, and it contributes an empty
        ' string. For example, the second of two columns aliased "Ventas", with a positive
        ' position and IsDescending set, yields "Ventas_2" passed through Encorcheta, followed by
        ' " DESC".
        If OrderByPosition <= 0 Then Return String.Empty
        If IsDescending Then Return $"{AliasInterno.Encorcheta()} DESC"
        Return AliasInterno.Encorcheta()
    End Function

    Public Overridable Function CreateEngineContext() As EngineContext
        ' Each call builds a new context, and derived classes can override this to supply a
        ' different one.
        Return New EngineContext
    End Function

    Private _IsMeasure As Boolean = True
    Public Property IsMeasure As Boolean Implements IQueryColumn.IsMeasure
        Get
            ' Calculated columns, and columns whose expression has no catalog, report the stored
            ' flag, which starts as True. All other columns ask the expression, so assigning the
            ' property does not change what they return.
            If IsCalculated Then Return _IsMeasure
            If Expression?.Catalog Is Nothing Then Return _IsMeasure
            Dim ctx = CreateEngineContext()
            Return Expression.IsMeasure(ctx)
        End Get
        Set(value As Boolean)
            _IsMeasure = value
            ' The event is raised only for calculated columns already in a collection, which is
            ' the case where the getter returns the stored flag.
            If IsCalculated AndAlso Columns IsNot Nothing Then RaiseCalculatedColumnIsMeasureChanged()
        End Set
    End Property

#End Region

#Region "Geography"
    Public Function EsDimensionGeografica() As Boolean
        Return EsObjeto() AndAlso BusinessItem.IsGeographyDimension
    End Function
    Public Function ListadoDeCoordenadas() As IEnumerable(Of Coordinate)
        If EsObjeto() Then Return BusinessItem.ListadoDeCoordenadas()
        Return Nothing
    End Function
    Public ReadOnly Property RutaDeMapa As String
        Get
            ' The map path and attribute are Nothing unless the business item is a geography
            ' dimension.
            If Not EsDimensionGeografica() Then Return Nothing
            Return BusinessItem.MapPath
        End Get
    End Property
    Public ReadOnly Property AttributoDeMapa As String
        Get
            If Not EsDimensionGeografica() Then Return Nothing
            Return BusinessItem.MapAttribute
        End Get

    End Property

#End Region

#Region "Managing: Desechar"

    Public Sub SustituirObjeto(o As ICommonBusinessItem)
        ' Items for which EsCarpeta or EsFiltro is true are ignored. Any other item replaces this
        ' column in its collection.
        If o.EsCarpeta() OrElse o.EsFiltro() Then Exit Sub
        Columns.Replace(Me, o)
    End Sub

    Public Overridable Sub AgregarObjeto(o As ICommonBusinessItem)
        If o.EsCarpeta() OrElse o.EsFiltro() Then Exit Sub
        ' Uses the same filter as SustituirObjeto, and the new column is inserted right after this
        ' one.
        Columns.InsertColumnaAfter(Me, o)
    End Sub

    Private ReadOnly MemNombreAutomatico As New Memorizer(Of String)
    Public Sub ForgetNombreAutomatico()
        MemNombreAutomatico.Forget()
    End Sub
    Private Function NombreAutomatico() As String
        ' The derived name is cached until ForgetNombreAutomatico runs or the expression changes.
        Return MemNombreAutomatico.GetOrMemorize(Function() NombreAutomaticoParaColumna)
    End Function
    Public Function NombreAutomaticoParaColumna() As String
        ' Calculated columns derive their name with no catalog.
        Dim c As ICommonCatalog = If(IsCalculated, Nothing, Catalog)
        Dim res As String = Nothing
        If SydadexExpression.IsBusinessItem Then
            ' A business-item expression is named by the item's current localized name; any other
            ' expression builds its own name.
            res = BusinessItem().CurrentLocalizedName
        Else
            res = Me.SydadexExpression.AutomaticNameForColumn(c, Me.CreateEngineContext)
        End If
        Return res.EmptyIfNull
    End Function

    Public Sub Eliminar()
        Columns.Remove(Me)
    End Sub

    Public Function BusinessItem() As ICommonBusinessItem
        ' Nothing when the column has no expression or the expression is not tied to a business
        ' item.
        Return SydadexExpression?.BusinessItem
    End Function
    Public Function EsObjeto() As Boolean
        Return BusinessItem() IsNot Nothing
    End Function

    Public Function TieneListaValores() As Boolean Implements IQueryColumn.TieneListaValores
        Return EsObjeto() AndAlso BusinessItem.HasListOfValues()
    End Function

    Public Function ListaValores() As List(Of Object)
        Return BusinessItem.TryListaDeValores()
    End Function

    Public Function HasHyperlinkFieldDefined() As Boolean Implements IQueryColumn.HasHyperlinkFieldDefined
        Return EsObjeto() AndAlso BusinessItem.Hyperlink IsNot Nothing
    End Function

    Private MemTieneOrdenacionPersonalizada As New Memorizer(Of Boolean)
    Public Function TieneOrdenacionPersonalizada() As Boolean
        ' Cached until the expression changes.
        Return MemTieneOrdenacionPersonalizada.GetOrMemorize(Function() OrdenacionPersonalizada() IsNot Nothing)
    End Function
    Public Function OrdenacionPersonalizada() As List(Of Object)
        Dim Exp = SydadexExpression
        ' A custom order exists only when the column has a list of values and the business item
        ' returns something from OrderByListaValores; the list of values itself is then the order.
        If (TieneListaValores() AndAlso Exp.BusinessItem.OrderByListaValores() IsNot Nothing) Then Return ListaValores()
        Return Nothing
    End Function

    Public Function CompararValoresDeOrdenacionPersonalizada(value1 As Object, value2 As Object) As Integer Implements IQueryColumn.CompararValoresDeOrdenacionPersonalizada
        Dim Lista = OrdenacionPersonalizada()
        ' Values are ranked by their position in the custom list. With the list
        ' {"Low","Mid","High"}, comparing "High" with "Low" compares 2 with 0 and returns a
        ' positive number. A value missing from the list gets -1 and sorts before every listed
        ' value. The method expects OrdenacionPersonalizada to return a list.
        Return Comparer(Of Integer).Default.Compare(Lista.IndexOf(value1), Lista.IndexOf(value2))
    End Function

    Public Function ConsultaBloqueada()
        ' True when the column's query does not allow changes.
        Return Not Query.AllowChanges
    End Function

    Private ReadOnly DicObjetosCompatibles As New ConcurrentDictionary(Of IExpression, Boolean)

    Public Function EsCompatibleCon(objetoFiltrado As IExpression) As Boolean Implements IQueryColumn.EsCompatibleCon
        ' Results are cached per filtered expression until the expression changes or
        ' ForgetExpresionCompatibility runs. Under concurrent calls GetOrAdd may run the factory
        ' more than once, but only one result is kept.
        Return DicObjetosCompatibles.GetOrAdd(objetoFiltrado, Function(o)
                                                                  Dim Ctx = CreateEngineContext()
                                                                  'Si estoy creando una nueva Columna calculada esto casca y no se cuelga la pagina
                                                                  If BusinessItem()?.Definition?.IsVariableName Then
                                                                      ' When the business item's definition, or otherwise
                                                                      ' the column's own expression, is a variable name,
                                                                      ' the catalog path is checked from the expression
                                                                      ' that variable resolves to. Otherwise the column's
                                                                      ' expression is checked directly.
                                                                      Dim val = ExtensionesDeExpression.VariableExpression(BusinessItem().Definition, Ctx)
                                                                      Return Query.Catalog.ExisteCamino(val, objetoFiltrado)
                                                                  ElseIf SydadexExpression.IsVariableName Then
                                                                      Dim val = ExtensionesDeExpression.VariableExpression(SydadexExpression, Ctx)
                                                                      Return Query.Catalog.ExisteCamino(val, objetoFiltrado)
                                                                  End If
                                                                  Return Query.Catalog.ExisteCamino(SydadexExpression, objetoFiltrado)
                                                              End Function)
    End Function

    Public Function EsCompatibleCon(bi As ICommonBusinessItem) As Boolean
        ' Delegates to the expression overload, using the item's definition.
        Return EsCompatibleCon(bi?.Definition)
    End Function

    Public Sub ForgetExpresionCompatibility()
        DicObjetosCompatibles.Clear()
    End Sub

    Public Event ColumnaOrdenada As EventHandler

    Public Sub RaiseColumnaOrdenada()
        RaiseEvent ColumnaOrdenada(Me, EventArgs.Empty)
    End Sub

    Public Event VisibilityChanged As EventHandler

    Public Sub RaiseColumnVisibilityChanged()
        RaiseEvent VisibilityChanged(Me, EventArgs.Empty)
    End Sub

    Public Event CalculatedColumnIsMeasureChanged As EventHandler

    Public Sub RaiseCalculatedColumnIsMeasureChanged()
        RaiseEvent CalculatedColumnIsMeasureChanged(Me, EventArgs.Empty)
    End Sub

    Friend Function ColumnasConAliasIguales() As List(Of QueryColumn)
        If Columns Is Nothing Then Return New List(Of QueryColumn)
        ' Returns an empty list outside a collection, so AliasInterno then keeps the plain alias.
        Return (From c In Columns Where c.Alias.Equals([Alias])).ToList()
    End Function

#End Region

#Region "Bindings entre objetos"

    Public Event SolicitudActualizarEvent(ByVal obj As Object, ByVal e As System.EventArgs) Implements IActualizador.SolicitudActualizarEvent

    Protected Sub LanzarSolicitudActualizar(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Suppressed while the SydadexExpression getter applies pending renames.
        If Not _UpdatingExpression Then RaiseEvent SolicitudActualizarEvent(sender, e)
    End Sub

    Private Sub NotifySomePropertiesMightHaveChanges(ByVal sender As Object, ByVal e As System.EventArgs)
        LanzarSolicitudActualizar(sender, e)
    End Sub

    Public Sub NotifySomePropertiesMightHaveChanges()
        NotifySomePropertiesMightHaveChanges(Me, EventArgs.Empty)
    End Sub

#End Region

    ''' <summary>
    ''' Has no body; it exists only to satisfy IInitialize.
    ''' </summary>
    Sub Initialize() Implements IInitialize.Initialize
    End Sub

End Class
