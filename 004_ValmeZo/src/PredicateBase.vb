' Base for filter predicates: it holds the enabled state and the sheet and panel scope, raises
' property-change notices, and sends every change that affects the filter to
' SolicitudActualizarEvent through LanzarSolicitudActualizar. Between BeginUpdate and EndUpdate,
' requests are recorded instead of raised, and EndUpdate raises one in their place.
' MultiPredicateBase adds a union type and a PredicateCollection of children and passes catalog
' changes down to them. Padre links a predicate to the collection holding it, which Delete relies
' on.
Imports Sydadex.Sql

Public MustInherit Class PredicateBase
    Inherits SydadexExpression
    Implements IQueryPredicateBase
    Implements IActualizador

#Region "Fields & Properties"
    Public Property EditView As PredicateEditView = PredicateEditView.Auto
    Public Property IsEnabled As Boolean
        Get
            Return _IsEnabled
        End Get
        Set(value As Boolean)
            ' Every assignment notifies and requests an update, even when the value is unchanged.
            _IsEnabled = value
            RaisePropertyChanged()
            LanzarSolicitudActualizar(Me, EventArgs.Empty)
        End Set
    End Property

    Public Property SheetFilterMode As SheetFilterMode
        Get
            Return _SheetFilterMode
        End Get
        Set(value As SheetFilterMode)
            _SheetFilterMode = value
            RaisePropertyChanged()
        End Set
    End Property
    ''' <summary>
    ''' Lista de hojas en las que debe aplicarse este predicado. Si es nothing, se aplica a todas.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Si se establece a un valor no nothing, entonces SheetFilterMode será en todos los casos NotGlobal</remarks>
    Public Property SheetsFiltered As IEnumerable(Of String)
        Get
            Return _SheetsFiltered
        End Get
        Set(value As IEnumerable(Of String))

            ' ToList stores a materialized list, so a deferred query is not re-run on each read;
            ' the mode is set through its property and raises its own notice before this one.
            If value IsNot Nothing Then
                value = value.ToList()
                Me.SheetFilterMode = SheetFilterMode.NotGlobal
            Else
                Me.SheetFilterMode = SheetFilterMode.Global
            End If

            _SheetsFiltered = value
            RaisePropertyChanged()
            LanzarSolicitudActualizar(Me, EventArgs.Empty)
        End Set
    End Property
    ''' <summary>
    ''' The collection holding this predicate; Delete does nothing while it is Nothing.
    ''' </summary>
    Public Padre As PredicateCollection
    Public Property PanelFilterMode As PanelFilterMode
        Get
            Return _PanelFilterMode
        End Get
        Set(value As PanelFilterMode)
            ' Only a real change notifies and requests an update.
            If value <> _PanelFilterMode Then
                _PanelFilterMode = value
                RaisePropertyChanged()
                LanzarSolicitudActualizar(Me, EventArgs.Empty)
            End If
        End Set
    End Property
    Public Property PanelsFiltered As IEnumerable(Of String)
        Get
            ' Outside SpecificPanels the getter returns Nothing even if a list is stored; in that
            ' mode a missing list reads as an empty array.
            If Me.PanelFilterMode <> PanelFilterMode.SpecificPanels Then
                Return Nothing
            Else
                Return If(_PanelsFiltered, New String() {})
            End If
        End Get
        Set(value As IEnumerable(Of String))
            _PanelsFiltered = value
            RaisePropertyChanged()

            ' In other modes the getter gives no list, so no update is requested. In SpecificPanels
            ' mode Nothing reads as an empty list, which also changes the filter.
            If Me.PanelFilterMode = PanelFilterMode.SpecificPanels Then LanzarSolicitudActualizar(Me, EventArgs.Empty)
        End Set
    End Property
#End Region

#Region "String representations of the whole Predicate"
    ReadOnly Property ReadableString As String Implements IQueryPredicateBase.ReadableString
        Get
            Return ToReadableString()
        End Get
    End Property
    ReadOnly Property ShortReadableString As String Implements IQueryPredicateBase.ShortReadableString
        Get
            Return ToShortReadableString()
        End Get
    End Property
#End Region

#Region "Constructors"
    Protected Sub New()
    End Sub
#End Region

    Event SolicitudActualizarEvent As EventHandler Implements IActualizador.SolicitudActualizarEvent
    Protected Sub LanzarSolicitudActualizar(sender As Object, e As EventArgs)
        ' During a batch only a flag is set; EndUpdate later raises one request with Me as sender,
        ' so the original sender and arguments are not passed on.
        If Not _IsBeingUpdated Then
            RaiseEvent SolicitudActualizarEvent(sender, e)
        Else
            _RaiseUpdatedOnEndUpdate = True
        End If
    End Sub
    Private _RaiseUpdatedOnEndUpdate As Boolean
    Private _IsBeingUpdated As Boolean

    Public Sub BeginUpdate()
        _IsBeingUpdated = True
    End Sub
    ''' <summary>
    ''' BeginUpdate sets a flag rather than counting, so after two BeginUpdate calls the first
    ''' EndUpdate already ends the batch and raises any pending request.
    ''' </summary>
    Public Sub EndUpdate()
        _IsBeingUpdated = False
        If _RaiseUpdatedOnEndUpdate Then
            _RaiseUpdatedOnEndUpdate = False
            LanzarSolicitudActualizar(Me, EventArgs.Empty)
        End If
    End Sub

    Public Sub NotifySomePropertiesMightHaveChanges(sender As Object, e As EventArgs)
        ' Passing Nothing as the property name tells listeners that any property may have changed.
        RaisePropertyChanged(Nothing)
        LanzarSolicitudActualizar(sender, e)
    End Sub

    Protected Overrides Sub RaiseExpressionChanged(sender As Object, e As EventArgs)
        ' Expression changes made while UpdatingValue is set request no update.
        If Not Me.UpdatingValue Then LanzarSolicitudActualizar(sender, e)
    End Sub
    Protected Overrides Sub RaiseExpressionChanged()
        If Not Me.UpdatingValue Then LanzarSolicitudActualizar(Me, EventArgs.Empty)
    End Sub

#Region "String de predicado en SQL Sydadex"
    ''' <summary>
    ''' Predicados simples no se usan parentésis, pero en el caso de multipredicados sí, porque dentro se expresa una prioridad que debe conocerse
    ''' </summary>
    ''' <returns></returns>
    Public Function SydadexSqlWithParentesisIfNeeded() As String
        ' Only a multi-predicate with more than one child is put on a new line, in parentheses and
        ' tabulated, because its union order matters; one child or a simple predicate gives plain
        ' SQL.
        If TypeOf Me Is MultiPredicateBase AndAlso CType(Me, MultiPredicateBase).Predicados.Count > 1 Then
            Return vbCrLf & SydadexSql().Entreparentesis.Tabulado
        Else
            Return SydadexSql()
        End If
    End Function
#End Region

#Region "Tooltips"
    Public Function GetToolTip() As String
        Dim toolTip As String = Nothing
        ' A predefined filter uses its item's tooltip; if that is empty, the readable text is
        ' used, and with Control held the SQL without unnecessary GUIDs follows after a blank line
        ' before TrimAllWhitespace is applied.
        If Me.BusinessItem IsNot Nothing AndAlso Me.BusinessItem.EsFiltro Then toolTip = Me.BusinessItem.GetToolTip()

        If toolTip.IsNullOrEmpty Then
            toolTip = ReadableString
            If Device.IsControlKeyDown Then
                toolTip = (toolTip.EmptyStringIfNull & vbCrLf & vbCrLf & Me.SydadexSqlWithoutUnnecessaryGuids).TrimAllWhitespace
            End If
        End If

        Return toolTip
    End Function
#End Region

    Public Sub OnCatalogLanuageChanged(cat As ICommonCatalog, lang As Languages) Implements IQueryPredicateBase.OnCatalogLanuageChanged
        ' Only a language change on this predicate's own catalog refreshes the two readable text
        ' properties.
        If cat Is Me.Catalog Then
            RaisePropertyChanged(NameOf(PredicateBase.ReadableString))
            RaisePropertyChanged(NameOf(PredicateBase.ShortReadableString))
        End If
    End Sub

    Public Sub [Delete]()
        Padre?.Remove(Me)
    End Sub

    Dim _IsEnabled As Boolean = True
    Dim _SheetFilterMode As SheetFilterMode
    Dim _SheetsFiltered As IEnumerable(Of String)
    Dim _PanelFilterMode As PanelFilterMode
    Dim _PanelsFiltered As IEnumerable(Of String)
End Class

<SerializationPriority(SerializationPriorities.UnionType)>
Public MustInherit Class MultiPredicateBase
    Inherits PredicateBase
    Implements IQueryMultiPredicate


#Region "Fields & Properties"
    Public Property UnionType() As TiposUnionFiltros Implements IQueryMultiPredicate.UnionType
        Get
            Return _TipoFiltro
        End Get
        Set(ByVal value As TiposUnionFiltros)
            _TipoFiltro = value
            RaisePropertyChanged(NameOf(MultiPredicate.UnionType))
            LanzarSolicitudActualizar(Me, EventArgs.Empty)
        End Set
    End Property
    Private _TipoFiltro As TiposUnionFiltros
    Protected _Predicados As PredicateCollection

    Public Property SubPredicates As IEnumerable(Of IQueryPredicateBase) Implements IQueryMultiPredicate.SubPredicates
        Get
            Return Predicados
        End Get
        Set(value As IEnumerable(Of IQueryPredicateBase))
            ' Children are replaced inside the existing collection; an item that is not a
            ' PredicateBase makes Cast throw.
            Predicados.ReplacePredicates(value.Cast(Of PredicateBase))
        End Set
    End Property
    Public ReadOnly Property Predicados As PredicateCollection
        Get
            Return _Predicados
        End Get
    End Property

#End Region

    Public Sub UpdateMultiPredicate(predicate As IExpression)
        ' Nothing resets to an empty And group; a single predicate becomes the only child, joined
        ' by Or if this instance reports IsMultiPredicateOr and by And otherwise; another
        ' multi-predicate passes on its union type and children. Any other expression changes
        ' nothing.
        If predicate Is Nothing Then
            UnionType = TiposUnionFiltros.And
            Predicados.Clear()
        ElseIf predicate.IsPredicate Then
            UnionType = If(Me.IsMultiPredicateOr, TiposUnionFiltros.Or, TiposUnionFiltros.And)
            Predicados.ReplacePredicates(predicate)
        ElseIf TypeOf predicate Is MultiPredicateBase Then
            UnionType = CType(predicate, MultiPredicateBase).UnionType
            Predicados.ReplacePredicates(CType(predicate, MultiPredicateBase).Predicados)
        End If
    End Sub

    Public Overrides Sub ChangeCatalog(newCatalog As ICommonCatalog)
        MyBase.ChangeCatalog(newCatalog)
        ' Children move to the new catalog after the base, keeping the whole tree on one catalog.
        Predicados.ForEach(Sub(p) p.ChangeCatalog(newCatalog))
    End Sub
End Class
