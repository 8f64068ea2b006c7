' General property page for a query column: alias, measure flag, calculated flag and formula text.
' Setting SQL reparses the formula into Expression. While AutomaticAlias is on, reading Alias asks
' a temporary column for its automatic name. IsCalculated chooses which node tree is published as
' RootNode: an editor of the query's columns or the catalog's objects, each created on first use.
' VerificarFormula checks the edited column against a clone of the query; CanSaveChanges runs it
' before SaveChanges writes everything back.
Imports System.Windows
Imports ValmeZo
Imports ValmeZo.Language
Imports Sydadex.Sql

Namespace Reports

    Public Class PanelColumnGeneralModule
        Inherits PanelColumnModuleBase
        implements IPanelFormula

        Public Shared ReadOnly AutomaticAliasProperty As DependencyProperty = DependencyProperty.Register(NameOf(AutomaticAlias), GetType(Boolean), GetType(PanelColumnGeneralModule))
        Public Shared ReadOnly IsMeasureProperty As DependencyProperty = DependencyProperty.Register(NameOf(IsMeasure), GetType(Boolean), GetType(PanelColumnGeneralModule))
        ''' <summary>
        ''' Changes made through the dependency property system, not only through the CLR setter,
        ''' also rebuild the root node.
        ''' </summary>
        Public Shared ReadOnly IsCalculatedProperty As DependencyProperty = DependencyProperty.Register(NameOf(IsCalculated), GetType(Boolean), GetType(PanelColumnGeneralModule), New FrameworkPropertyMetadata(AddressOf OnIsCalculatedPropertyChanged))
        ''' <summary>
        ''' Holds the node tree offered for building formulas. It is written only in
        ''' CalculateRootNode.
        ''' </summary>
        Private Shared ReadOnly RootNodeProperty As DependencyProperty = DependencyProperty.Register("RootNode", GetType(Nodo), GetType(PanelColumnGeneralModule))

        Private _LinkedView As VistasPropiedadesColumna = VistasPropiedadesColumna.General
        ''' <summary>
        ''' Higher than the base default of 0.
        ''' </summary>
        Private _SaveOrder As Integer = 10
        Private _Alias As String
        Private _SQL As String
        Private NodoSydadexColumnas As NodoSydadexColumnasEditor
        Private NodoSydadexObjetosExtendido As NodoSydadexObjetosExtendido2
        Private ReadOnly Column As QueryColumn
        Private ReadOnly Query As Query

        Public Overrides ReadOnly Property LinkedView As VistasPropiedadesColumna
            Get
                Return _LinkedView
            End Get
        End Property

        Public Overrides ReadOnly Property SaveOrder As Integer
            Get
                Return _SaveOrder
            End Get
        End Property

        Public Property AutomaticAlias As Boolean
            Get
                Return GetValue(AutomaticAliasProperty)
            End Get
            Set(value As Boolean)
                SetValue(AutomaticAliasProperty, value)
            End Set
        End Property

        Public Property IsMeasure As Boolean
            Get
                Return GetValue(IsMeasureProperty)
            End Get
            Set(value As Boolean)
                SetValue(IsMeasureProperty, value)
            End Set
        End Property

        Public Property IsCalculated As Boolean
            Get
                Return GetValue(IsCalculatedProperty)
            End Get
            Set(value As Boolean)
                SetValue(IsCalculatedProperty, value)
                ' When the value changes, the property-changed callback also calls
                ' CalculateRootNode, so it runs twice. The cached node fields make the second run
                ' reuse the same node.
                CalculateRootNode()
            End Set
        End Property

        Private Shared Sub OnIsCalculatedPropertyChanged(pcgm As PanelColumnGeneralModule, e As DependencyPropertyChangedEventArgs)
            pcgm.CalculateRootNode()
        End Sub

        Private Sub CalculateRootNode()

            Dim NewRoot As Nodo = Nothing

            ' Without a query, RootNode is cleared to Nothing.
            If Query IsNot Nothing Then
                If IsCalculated Then
                    ' Each tree is built once and reused on later toggles of IsCalculated rather
                    ' than rebuilt.
                    If NodoSydadexColumnas Is Nothing Then
                        NodoSydadexColumnas = New NodoSydadexColumnasEditor(Query, Column, Me)
                    End If
                    NewRoot = NodoSydadexColumnas
                Else
                    If NodoSydadexObjetosExtendido Is Nothing Then
                        NodoSydadexObjetosExtendido = New NodoSydadexObjetosExtendido2(Query.Catalog, Me)
                    End If
                    NewRoot = NodoSydadexObjetosExtendido
                End If
            End If

            SetValue(RootNodeProperty, NewRoot)
        End Sub

        Private Expression As SydadexExpression

        Public Property [Alias] As String
            Get
                ' Expression is non-null only when the last SQL parse succeeded. Reading Alias
                ' therefore overwrites _Alias with the automatic name; if that throws, the
                ' previous _Alias is returned.
                If AutomaticAlias AndAlso Expression IsNot Nothing Then
                    Try
                        With Query.NewColumn()
                            .IsCalculated = IsCalculated
                            .SydadexExpression.Value = CreateExpression
                            _Alias = .NombreAutomaticoParaColumna
                        End With
                    Catch ex As Exception
                    End Try
                End If
                Return _Alias
            End Get
            Set(value As String)
                _Alias = value
            End Set
        End Property

        Public Property SQL As String
            Get
                Return _SQL
            End Get
            Set
                ' Every assignment reparses the formula, so IsCalculated must already be set for
                ' the right catalog to be used.
                _SQL = Value
                UpdateExpression()
            End Set
        End Property

        Public ReadOnly Property IsFinalEnabled As Boolean
            Get
                ' A calculated formula needs existing columns. With none, the constructor forces
                ' IsCalculated to False.
                Return Query.Columns.Count > 0
            End Get
        End Property

        Sub New(col As QueryColumn, parentQuery As Query)

            InitializeComponent()

            Me.Column = col
            Me.Query = parentQuery

            ' AutomaticAlias and IsCalculated are set before SQL, so the first parse already sees
            ' the final calculated flag and catalog.
            AutomaticAlias = col.IsAutomaticAlias
            [Alias] = col.Alias
            IsCalculated = col.IsCalculated
            IsMeasure = col.IsMeasure
            If Not IsFinalEnabled Then IsCalculated = False

            ' An empty alias is treated as a new column. It starts with an empty formula, and the
            ' next check then turns the automatic alias on.
            If col.Alias.IsNullOrEmpty Then
                SQL = String.Empty
            Else
                SQL = col.SydadexExpression.SydadexSqlWithoutUnnecessaryGuids
            End If

            If SQL.IsNullOrEmpty Then
                AutomaticAlias = True
            End If

        End Sub

        Public Property VerificarCommand As New Comando(Sub() Verificar())

        Private Sub Verificar()
            UserInteraction.Box(VerificarFormula)
        End Sub

        Private Sub UpdateExpression()

            Try
                Dim e = CreateExpression()
                Expression = New ExpressionFilterable(e)
            Catch ex As Exception
                Expression = Nothing
            End Try

        End Sub

        Private Function CreateExpression() As IExpression

            If IsCalculated Then
                ' Calculated formulas are parsed without a catalog; plain formulas are resolved
                ' against the query's catalog.
                Return SQL.TryToExpression(Nothing)
            Else
                Return SQL.TryToExpression(Query.Catalog)
            End If

        End Function

        Public Function VerificarFormula() As ExecutionResult

            ' Validation works on a clone so the real query is not touched. The column is matched
            ' by AliasInterno, and if it is not found a new column is appended at the end.
            Dim q = Query.Clone()
            Dim col = q.Columns.Where(
                                    Function(c) c.AliasInterno = Column.AliasInterno).
                                        ToList.FirstOrDefault
            If col Is Nothing Then
                col = q.NewColumn()
                q.Columns.Insert(q.Columns.Count, col)
            End If

            col.SydadexExpression.Value = CreateExpression()
            col.Alias = [Alias]
            col.IsAutomaticAlias = AutomaticAlias
            col.IsCalculated = IsCalculated
            col.IsMeasure = IsMeasure

            Try
                ' The whole cloned query's SQL is parsed. Any exception becomes an Error result
                ' that carries the parser's message.
                Query.Catalog.Parse(q.SydadexSql, Nothing)
            Catch ex As Exception
                Return New ExecutionResult(ex.Message, ExecutionResultType.Error)
            End Try

            ' The parameter check runs only when the query has ParameterDependent set.
            If Query?.ParameterDependent IsNot Nothing _
               AndAlso Not CreateExpression().CheckExpressionParameters(Query.ParameterDependent, Query.Catalog) Then

                Return New ExecutionResult(Literals.YouMustDefinieVariableToUseThem, ExecutionResultType.Error)

            End If

            Return New ExecutionResult(Literals.FormulaValidatedCorrectly, ExecutionResultType.Correct)

        End Function

        Public Sub AgregarTexto(texto As String) Implements IPanelFormula.AgregarTexto
            Me.txtFormula.Source.Insert(texto, False)
            ' Focus is queued on the dispatcher at Render priority, so it runs after the current
            ' work instead of inside the insert.
            Dispatcher.BeginInvoke(Sub()
                                       Me.txtFormula.Focus()
                                   End Sub, Windows.Threading.DispatcherPriority.Render)
        End Sub

        Public Overrides Sub SaveChanges()
            Column.Alias = [Alias]
            Column.IsCalculated = IsCalculated
            Column.IsMeasure = IsMeasure
            Column.IsAutomaticAlias = AutomaticAlias
            ' CreateExpression parses SQL again here instead of reusing the cached Expression.
            Column.SydadexExpression.Value = CreateExpression
        End Sub

        Public Overrides Function CanSaveChanges() As Boolean
            ' Reading Alias may recompute the automatic name first. A null, empty or all-space
            ' name fails; for example "@total" passes this check and is then refused below.
            If String.IsNullOrEmpty([Alias]?.Trim) Then
                UserInteraction.Box(Literals.YouMustSpecifyANameForThisColumn)
                Return False
            ElseIf [Alias].StartsWith("@") Then        'Si no lo hiciera, el engine deberia evitar parametros de usuario con el mismo nombre que la columna
                UserInteraction.Box(Literals.TheColumnNameCannotBeginWithArroba)
                Return False
            Else
                ' The formula is validated only after both name checks pass.
                Dim result = VerificarFormula()
                If result.ResultType <> ExecutionResultType.Correct Then
                    UserInteraction.Box(result)
                    Return False
                Else
                    Return True
                End If
            End If
        End Function

    End Class

End Namespace
