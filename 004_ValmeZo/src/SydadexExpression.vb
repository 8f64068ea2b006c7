Imports Sydadex.Sql
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports System.Data.Common
Imports System.Linq.Expressions
Imports System.Runtime.CompilerServices

Partial Public Class SydadexExpression
    Inherits Model.NotifyPropertyChanged
    Implements Sydadex.Sql.IExpression

    Public Property RecalculateCatalogOnParentChanged As Boolean = True

    Private _ParentExpression As SydadexExpression
    Public Property ParentExpression As SydadexExpression
        Get
            Return _ParentExpression
        End Get
        Set(ByVal value As SydadexExpression)
            _ParentExpression = value

            If RecalculateCatalogOnParentChanged Then
                ChangeCatalog(Catalog)
            End If

            If Me.FilterType = Sydadex.Sql.FilterType.None AndAlso Me.WhereClause IsNot Nothing Then
                Me.FilterType = If(Me.Catalog IsNot Nothing AndAlso Me.Catalog.DefaultFilterTypeForColumns <> Sydadex.Sql.FilterType.None, Me.Catalog.DefaultFilterTypeForColumns, Sydadex.Sql.FilterType.[AndAlso])
            End If
        End Set
    End Property

    Private _CalcultatedBusinessItem As ICommonBusinessItem
    Private _IsBusinessItemAlreadyCalculated As Boolean
    Public Overridable ReadOnly Property BusinessItem As ICommonBusinessItem
        Get
            If Not _IsBusinessItemAlreadyCalculated Then
                _CalcultatedBusinessItem = TryCast(Me.Value, ICommonBusinessItem)
                If _CalcultatedBusinessItem Is Nothing AndAlso TypeOf Me.Value Is Sydadex.Sql.IExpression AndAlso Me.Catalog IsNot Nothing AndAlso Not CType(Me.Value, Sydadex.Sql.IExpression).SydadexSql().IsNullOrEmpty() Then
                    _CalcultatedBusinessItem = CType(Me.Value, Sydadex.Sql.IExpression).SydadexSql().ToExpression(Me.Catalog)?.BusinessItem
                End If
                _IsBusinessItemAlreadyCalculated = True
            End If
            Return _CalcultatedBusinessItem
        End Get
    End Property

    Protected _IsChangingCatalog As Boolean
    Public Overridable Sub ChangeCatalog(ByVal newCatalog As ICommonCatalog)

        _IsChangingCatalog = True

        If _Catalog IsNot Nothing AndAlso newCatalog IsNot _Catalog Then
            'Solo cambiamos el catálogo si es distinto al actual
            Me.Catalog = newCatalog
        End If

        'Si es una selección, cambiamos su catálogo
        If Me.Catalog IsNot Nothing OrElse (TypeOf Me.Value Is Sydadex.Sql.IExpression AndAlso Not CType(Me.Value, Sydadex.Sql.IExpression).IsConstant) Then
            If Me.Catalog IsNot newCatalog AndAlso _Catalog IsNot newCatalog Then
                Me.Catalog = newCatalog
            End If
            'Através de la propiedad Catalog se actualiza el SydadexSql y la clause de filtrado
        End If

        If Me.WhereClause IsNot Nothing Then
            Me.WhereClause.ChangeCatalog(newCatalog)
        End If

        'Estas dos nos obligan a recalcular el BusinessItem si es necesario
        _CalcultatedBusinessItem = Nothing
        _IsBusinessItemAlreadyCalculated = False

        _IsChangingCatalog = False
    End Sub

    Public ReadOnly Property IsSelectAll As Boolean
        Get
            If TypeOf Me.Value Is Sydadex.Sql.IExpression Then
                Return Me.Cast(Of IExpression).IsSelectAll
            Else
                Return Me.Value Is Sydadex.Sql.SelectAll.Value
            End If
        End Get
    End Property

    Private _Catalog As ICommonCatalog
    Public Overridable Property Catalog As ICommonCatalog
        Get
            If _Catalog IsNot Nothing Then
                Return _Catalog
            Else
                Return Me.ParentExpression?.Catalog
            End If
        End Get
        Set(ByVal value As ICommonCatalog)

            _Catalog = value

            ChangeCatalog(value)
        End Set
    End Property

    ''' <summary>
    ''' Si no se está filtrando un objeto de negocio y no es una expresión, esta propiedad devuelve siempre null.
    ''' </summary>
    Private Property IExpression_Catalog As Sydadex.Sql.ICatalog Implements IExpression.Catalog
        Get
            If TypeOf Me Is PredicateBase Then
                Return Catalog
            Else
                If TypeOf Me.Value Is Sydadex.Sql.IExpression Then
                    Return CType(Me.Value, IExpression).Catalog
                ElseIf TypeOf Me.Value Is ICommonBusinessItem Then
                    Return CType(Me.Value, ICommonBusinessItem).Catalog
                Else
                    Return Nothing
                End If
            End If
        End Get
        Set(ByVal value As Sydadex.Sql.ICatalog)
            If Me.Value Is Me Then
                Return
            End If

            If TypeOf Me.Value Is SydadexExpression Then
                CType(Me.Value, SydadexExpression).ChangeCatalog(CType(value, ICommonCatalog))
            ElseIf TypeOf Me.Value Is IExpression OrElse TypeOf Me.Value Is ICommonBusinessItem Then
                'Para las expressiones convertimos a través de la criptografía de los guids
                Me.Value = Me.SydadexSqlWithGuids.ToExpression(value)
            End If
        End Set
    End Property

    Private _ParameterDependent As IParameterDependent
    Public Property ParameterDependent() As IParameterDependent
        Get
            If _ParameterDependent IsNot Nothing Then
                Return _ParameterDependent
            Else
                Return Me.ParentExpression?.ParameterDependent
            End If
        End Get
        Set(ByVal value As IParameterDependent)
            _ParameterDependent = value
        End Set
    End Property

    'Controlamos si se está actualizando el valor, es decir, durante el tiempo que dura
    'un evento ValueChanged.
    'Esta propiedad sirve para evitar eventos recursivos
    Protected UpdatingValue As Boolean

    Private _Value As Object
    Public Event ExpressionChanged(ByVal sender As SydadexExpression)
    Public Property Value() As Object
        Get
            Return _Value
        End Get
        Set(ByVal newValue As Object)
            UpdatingValue = True

            If WhereClause IsNot Nothing Then
                If TypeOf newValue Is Sydadex.Sql.IExpression AndAlso CType(newValue, IExpression).ExpressionFilter IsNot Nothing Then
                    Dim cs = CType(newValue, IExpression)
                    'Hay que controlar que si el catálogo del cs es un catálogo jerárquico deba tener una estructura de árbol
                    Dim vcs = WhereClause.SydadexSql.TryToExpression(cs.Catalog)?.SydadexSql()
                    'Actualizar FilterType
                    Me.FilterType = cs.ExpressionFilterType
                    'Hay que comprobar si las clauses son 'similares' antes de provocar una actualización
                    If vcs Is Nothing OrElse Not vcs.EsEquivalente(cs.ExpressionFilter.SydadexSql.ToExpression(cs.Catalog).SydadexSql()) Then
                        WhereClause.UpdateMultiPredicate(cs.ExpressionFilter)
                    End If
                Else
                    WhereClause.Predicados.Clear()
                End If
            End If

            If TypeOf newValue IsNot IExpression Then
                _Value = newValue
            ElseIf TypeOf newValue Is PredicateBase Then
                _Value = newValue
            Else
                'Arreglo BC21459S. El valor almacenado no puede contener cláusulas.
                Dim StoredValue As Sydadex.Sql.IExpression = CType(newValue, Sydadex.Sql.IExpression)

                'SÍ: si se devuelve constante/medida --> Valor.Filtered.Constant OK. Hay que devolver la BusinessItem constante sin filtro.
                'NO: si se devuelve la BI constante --> Valor.Constant
                'NO: si se ha devuelto del EventHandler del control y es la constante --> Valor.Constant
                'NO: si se ha devuelto del EventHandler del control y no es constante --> No hay valor
                'SÍ: Si en la criptografía es constante (que habiéndose expandido, indica que se ha devuelto la expresión directa). Tenga o no filtro

                'No debemos propagar solamente los filtros, es decir, las expresiones que son constantes. Realmente el cliente
                'sí que filtra por la medida constante. No debería hacerlo considerando que es la misma expresión la que lo define.

                'Añadimos esta condición: si se está filtrando no podemos tener una expresión que use un filtro tipo constante (además de comparaciones); no tiene sentido
                If WhereClause IsNot Nothing AndAlso StoredValue.ExpressionFiltered IsNot Nothing Then
                    'Sustituimos el StoredValue sin filtro
                    StoredValue = StoredValue.ExpressionFiltered
                End If

                If StoredValue.IsConstant Then
                    _Value = StoredValue.GetExpressionValue
                ElseIf StoredValue.IsBusinessItem Then
                    _Value = StoredValue.BusinessItem
                ElseIf StoredValue.IsSelectAll Then
                    _Value = Sydadex.Sql.SelectAll.Value
                ElseIf StoredValue.IsNull Then
                    _Value = DBNull.Value
                Else
                    _Value = StoredValue
                End If
            End If

            _CalcultatedBusinessItem = Nothing
            _IsBusinessItemAlreadyCalculated = False

            RaisePropertyChanged("Value")
            RaisePropertyChanged("WhereClause")
            UpdatingValue = False

            RaiseExpressionChanged()
        End Set
    End Property

    Private _FilterType As Sql.FilterType = Sydadex.Sql.FilterType.None
    Public Property FilterType As Sql.FilterType Implements Sql.IExpression.FilterType
        Get
            Return _FilterType
        End Get
        Set(value As Sql.FilterType)
            _FilterType = value
        End Set
    End Property

    Private _WhereClause As MultiPredicateBase
    Public Property WhereClause() As MultiPredicateBase
        Get
            Return _WhereClause
        End Get
        Protected Set(ByVal value As MultiPredicateBase)
            If _WhereClause IsNot Nothing Then
                RemoveHandler WhereClause.SolicitudActualizarEvent, AddressOf RaiseExpressionChanged
            End If
            _WhereClause = value
            If value IsNot Nothing Then
                WhereClause.ParentExpression = Me
                AddHandler WhereClause.SolicitudActualizarEvent, AddressOf RaiseExpressionChanged
            Else
                FilterType = Sydadex.Sql.FilterType.None
            End If
        End Set
    End Property

    Public ReadOnly Property EsIndicador As Boolean
        Get
            Return Me.IsMeasure(Me.FindEngineContext)
        End Get
    End Property

    Public Function FindEngineContext() As EngineContext
        Return Me.ParameterDependent?.EngineContext
    End Function
    Public Sub New()
    End Sub

    Public Sub New(ByVal multipred As MultiPredicateBase)
        WhereClause = multipred
    End Sub

    Public Sub New(ByVal value As Object)
        Me.Value = value
    End Sub

    Public Sub New(ByVal value As Object, ByVal multipred As MultiPredicateBase)
        Me.New(multipred)
        Me.Value = value
    End Sub

    Public Function WhereClauseIsNullOrEmpty() As Boolean
        Return WhereClause Is Nothing OrElse WhereClause.Predicados.Count = 0 OrElse WhereClause.Predicados.Where(Function(p) p.IsEnabled).Count = 0
    End Function

    Public Overridable Function SydadexSql() As String Implements IExpression.SydadexSql
        Dim sqlValue = ExtensionesGenerales.ObjectToSqlFormat(Me.Value)

        If WhereClauseIsNullOrEmpty() Then
            Return sqlValue
        Else
            If BusinessItem Is Nothing Then
                Return String.Format("({0}) {1} ({2})", sqlValue, Me.FilterType.SydadexSql, WhereClause.SydadexSql)
            Else
                Return String.Format("{0} {1} ({2})", sqlValue, Me.FilterType.SydadexSql, WhereClause.SydadexSql)
            End If
        End If
    End Function

    Public Overridable Function ToReadableString() As String
        Dim x As String = String.Empty

        If BusinessItem IsNot Nothing Then
            x = BusinessItem.CurrentLocalizedName
        ElseIf TypeOf Value Is Sydadex.Sql.IExpression Then
            x = CType(Value, Sql.IExpression).SydadexSqlWithoutGuids
        ElseIf Value IsNot Nothing Then
            x = Value.ToString
        End If

        If Not WhereClauseIsNullOrEmpty() Then
            x = $"{x} {WhereClause.NormalizarPorElPrimerFiltro}"
        End If
        Return x
    End Function

    Public Overridable Function ToShortReadableString() As String
        Return ToReadableString()
    End Function

    Protected Overridable Sub RaiseExpressionChanged(ByVal sender As Object, ByVal e As EventArgs)
        RaiseExpressionChanged()
    End Sub

    Protected Overridable Sub RaiseExpressionChanged()
        If Not UpdatingValue AndAlso Not _IsChangingCatalog Then
            RaiseEvent ExpressionChanged(Me)
        End If
    End Sub

    Public Overrides Function ToString() As String
        Return ToReadableString()
    End Function
End Class
