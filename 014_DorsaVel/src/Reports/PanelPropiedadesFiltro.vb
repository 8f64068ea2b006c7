' Edits a report filter predicate on a serialized copy held by the nested view model, and writes
' the result back onto the original object only when the window is accepted. The shared entry
' points build the panel, show it with MostrarVentana, and then either copy the edited predicate
' into the original through ModificarFiltro or return it as a new filter. The view model keeps the
' formula text and CurrentPredicate in step. Setting SQL reparses the text into a new
' CurrentPredicate, and changing EditView regenerates the text from the predicate. GuardarCambios
' must succeed before the edited copy is taken, and OnLoaded picks a starting view when the stored
' one is Auto.
Imports ValmeZo
Imports ValmeZo.Model
Imports Sydadex.Sql
Imports DorsaVel.Controls

Namespace Reports
Partial Public Class PanelPropiedadesFiltro
    Inherits Paneles.PanelBase
    Implements IBusinessItemReceiver

    ''' <summary>
    ''' Created in the constructor before InitializeComponent and also used as DataContext. The
    ''' shared entry points read the edited result from it after the window closes.
    ''' </summary>
    Private ReadOnly ViewModel As PredicateViewModel

    ''' <summary>
    ''' Returns the formula text currently held by the view model, or Nothing when there is no view
    ''' model.
    ''' </summary>
    Friend Function SQL() As String
        Return ViewModel?.SQL
    End Function

    ' Modelo del panel para las vistas
    Friend Sub New(p As PredicateBase, parentExpression As SydadexExpression, report As ICommonReport)
        MyBase.New(ValmeZo.Language.Literals.FilterProperties)

        ' The view model gets the panel itself so its EditView setter can reach ValueListSimple
        ' and ValueListMultiple. DataContext is assigned before InitializeComponent so the
        ' bindings find it.
        ViewModel = New PredicateViewModel(p, parentExpression, report, Me)
        DataContext = ViewModel

        ' El diseñador necesita el DataContext
        ' La llamada a InitializeComponent es obligatoria
        InitializeComponent()

        ' Settings on the base panel: hide the accept icon, close without asking, open at 670 by
        ' 585, and start with Modificado already True.
        AcceptIconVisible = False
        CerrarSinPreguntar = True
        StartSize = New System.Windows.Size(670, 585)
        Modificado = True
    End Sub

    Private Sub OnLoaded() Handles Me.Loaded
        ' Only an Auto view is resolved, in priority order: simple selection for Igual with a list
        ' of values, multiple selection for EqualMultiple with a list, advanced operators when
        ' allowed, and the formula editor otherwise. For example, Igual on an item without a list
        ' of values that is not itself a filter falls through to AdvancedOperators. Doing this on
        ' Loaded matters because the EditView setter applies operator and SQL conversions only
        ' while Panel.IsLoaded is true.
        If ViewModel.EditView = PredicateEditView.Auto Then
            If ViewModel.Operator = OperatorType.Igual AndAlso ViewModel.IsSimpleSelectionViewEnabled Then
                ViewModel.EditView = PredicateEditView.SimpleSelection
            ElseIf ViewModel.Operator = OperatorType.EqualMultiple AndAlso ViewModel.IsMultipleSelectionViewEnabled Then
                ViewModel.EditView = PredicateEditView.MultipleSelection
            ElseIf ViewModel.IsAdvancedOperatorsViewEnabled Then
                ViewModel.EditView = PredicateEditView.AdvancedOperators
            Else
                ViewModel.EditView = PredicateEditView.AdvancedFormula
            End If
        End If
    End Sub

    ' No podemos utilizar un command::ICommand porque EventToCommand utiliza el parámetro para
    ' rellenar la propiedad pasada como command::CommandParameter
    ' (el parámetro es siempre null porque la propiedad es el enlace desde Filtro.Valores y no está definida).
    Private Sub OnListaDobleClick(sender As Object, e As System.Windows.Input.MouseButtonEventArgs)
        ' A double click in a value list accepts the panel directly.
        Aceptar()
    End Sub

    Public Sub RecibirObjeto(o As ICommonBusinessItem) Implements IBusinessItemReceiver.RecibirObjeto
        ' Items are inserted only in the formula view; the selection views ignore them.
        If ViewModel.EditView <> PredicateEditView.AdvancedFormula Then Return
        ' Duplicated items are appended as NameWithGuid. Other items are appended by name, passed
        ' through EncorchetaSiToca. The text is always added at the end, not at the caret.
        If o.IsDuplicate Then txtFormula.Text &= o.NameWithGuid Else txtFormula.Text &= o.Name.EncorchetaSiToca
        ' The caret is repositioned from the full text length and the count of Lineas after the
        ' append.
        DirectCast(txtFormula.Source, Alternet.Editor.Wpf.INavigate).Position = New System.Drawing.Point(txtFormula.Text.Length, txtFormula.Text.Lineas.Count)

        ' Focus is queued at Render priority rather than called directly, so it runs after the
        ' current dispatcher work.
        Me.Dispatcher.BeginInvoke(New Action(Sub() txtFormula.Focus()), System.Windows.Threading.DispatcherPriority.Render)
    End Sub

    Public Overrides Function GuardarCambios() As Boolean
        ' For example, an operator whose MinimoSubInstrucciones is 2 with only one expression
        ' fails here. The check is skipped for multi-predicates, for the formula view and for
        ' operators with a minimum of zero.
        If Not ViewModel.IsMultiPredicate AndAlso ViewModel.EditView <> PredicateEditView.AdvancedFormula AndAlso ViewModel.Operator.MinimoSubInstrucciones() > 0 AndAlso ViewModel.Operator.MinimoSubInstrucciones() > ViewModel.Expresiones.Count Then
            ' Uses the singular literal when the minimum is exactly 1 and the plural literal
            ' otherwise.
            UserInteraction.BoxError(String.Format(ValmeZo.Language.Literals.AtLeastParameterParameterMustBeSelected, ViewModel.Operator.MinimoSubInstrucciones(), IIf(ViewModel.Operator.MinimoSubInstrucciones() = 1, ValmeZo.Language.Literals.ValueLowercase, ValmeZo.Language.Literals.ValuesLowercase)))
            Return False
        End If

        ' Convertimos el texto a fórmula para que se comprueben posibles errores de sintaxis
        Try
            Dim texto As String
            ' In the formula view the typed text is checked. The other views regenerate text from
            ' CurrentPredicate, so both paths go through the same parser.
            If ViewModel.EditView = PredicateEditView.AdvancedFormula Then
                texto = ViewModel.SQL
            Else
                texto = ViewModel.CurrentPredicate.SydadexSql()
            End If
            ' The text is parsed against the original's catalog and then replaced by its
            ' normalized SydadexSql form, which is what the parameter check below receives.
            Dim exp = texto.ToExpression(ViewModel.Catalog)
            texto = exp.SydadexSql()

            If Not exp.IsPredicate() Then
                UserInteraction.BoxError(ValmeZo.Language.Literals.TheExpressionIsNotAFilter)
                Return False
            End If

            ' The parameter check gets a fresh parse of the normalized text together with the
            ' ParameterDependent of CurrentPredicate.
            If Not ExtensionesDeExpression.CheckExpressionParameters(texto.TryToExpression(ViewModel.Catalog), ViewModel.CurrentPredicate.ParameterDependent, ViewModel.Catalog) Then
                UserInteraction.Box(ValmeZo.Language.Literals.YouMustDefinieVariableToUseThem)
                Return False
            End If
        Catch ex As Sydadex.Sql.SyntaxErrorException
            UserInteraction.Box(ex)
            Return False
        Catch ex As Exception
            UserInteraction.Box(ex)
            Return False
        End Try

        ' Runs only after every check above has passed, and may rewrite the operator and the
        ' selected values.
        ValidateDatesOperator()

        ' Stamped here so that ModificarFiltro can carry the chosen view over to the original
        ' predicate.
        ViewModel.CurrentPredicate.EditView = ViewModel.EditView
        Return True
    End Function

    Private Sub ValidateDatesOperator()
        ' Applies only when the business item's data type is Date.
        If ViewModel.DataType Is GetType(Date) Then
            If ViewModel.SelectedValues.Count > 1 Then
                Dim startDate As Date = ViewModel.SelectedValues.Min
                Dim endDate As Date = ViewModel.SelectedValues.Max
                ' Consecutive days collapse into a range. For example, values on days d, d+1 and
                ' d+2 give a span of 2 days, and 2 + 1 equals the count of 3, so the operator
                ' becomes Between with {d, d+2}. Values on days d and d+4 are not consecutive, so
                ' Igual becomes EqualMultiple and Diferente becomes DifferentMultiple.
                ' DifferentMultiple is excluded so an exclusion list never becomes a range.
                If endDate.Subtract(startDate).Days + 1 = ViewModel.SelectedValues.Count AndAlso ViewModel.Operator <> OperatorType.DifferentMultiple Then
                    ViewModel.Operator = OperatorType.Between
                    ViewModel.SelectedValues = {startDate, endDate}
                ElseIf ViewModel.Operator = OperatorType.Diferente Then
                    ViewModel.Operator = OperatorType.DifferentMultiple
                ElseIf ViewModel.Operator = OperatorType.Igual Then
                    ViewModel.Operator = OperatorType.EqualMultiple
                End If
            Else
                ' With zero or one value, the multi-valued forms and Between fall back to their
                ' single-value operators.
                If ViewModel.Operator = OperatorType.DifferentMultiple Then
                    ViewModel.Operator = OperatorType.Diferente
                ElseIf {OperatorType.EqualMultiple, OperatorType.Between}.Contains(ViewModel.Operator) Then
                    ViewModel.Operator = OperatorType.Igual
                End If
            End If
        End If
    End Sub

    Public Shared Function AbrirModificarFiltro(p As PredicateBase, Optional Report As ICommonReport = Nothing) As Boolean
        ' Edits p in place and reports whether the window was accepted.
        Return CType(Edit(p, Nothing, Report), Boolean)
    End Function

    Public Shared Function AbrirModificarFiltroColumna(exp As SydadexExpression) As Boolean
        ' A WhereClause holding exactly one predicate is edited as that predicate. Otherwise the
        ' whole WhereClause is passed in.
        Dim pred = If(exp.WhereClause IsNot Nothing AndAlso exp.WhereClause.Predicados.Count = 1, exp.WhereClause.Predicados.Single, exp.WhereClause)
        Return CType(Edit(pred, exp, Nothing), Boolean)
    End Function

    Public Shared Function Edit(p As PredicateBase, parentExpression As SydadexExpression, report As ICommonReport)
        Dim panel As New PanelPropiedadesFiltro(p, parentExpression, report)
        ' Until the window is accepted, p is not touched, because the view model edits a
        ' serialized copy.
        If Paneles.VentanaBase.MostrarVentana(panel) Then
            Dim nuevo = panel.ViewModel.CurrentPredicate
            ' Copies the edited content into the existing object instead of substituting it, so
            ' holders of p keep their reference.
            ModificarFiltro(p, nuevo)

            If parentExpression IsNot Nothing Then
                ' For a column filter, the filter type chosen in the panel is written back to the
                ' parent expression.
                parentExpression.FilterType = panel.ViewModel.ParentFilterType
            End If

            Return True
        Else
            Return False
        End If
    End Function

    ''' <param name="plantilla">
    ''' Filtro que establece opciones del formulario, generalmente se supone que es un filtro vacío.
    ''' </param>
    Public Shared Function AbrirNuevoFiltro(plantilla As PredicateBase, Optional Report As ICommonReport = Nothing) As PredicateBase
        ' The template only seeds the form. Edits land on the view model's copy, which is returned
        ' on accept, and Nothing is returned on cancel.
        Dim panel As New PanelPropiedadesFiltro(plantilla, Nothing, Report)
        If Paneles.VentanaBase.MostrarVentana(panel) Then
            Return panel.ViewModel.CurrentPredicate
        Else
            Return Nothing
        End If
    End Function

    ' Actualiza las propiedades del filtro original manteniendo el mismo objeto y padre (como lo referencía el representante de catalogo)
    ' para evitar el uso de múltiples eventos Replace de los padres
    Friend Shared Sub ModificarFiltro(source As PredicateBase, newPredicate As PredicateBase)
        ' The whole copy is bracketed by BeginUpdate and EndUpdate on source. If source is neither
        ' a MultiPredicate nor a Predicate, only EditView is copied.
        source.BeginUpdate()
        If TypeOf source Is MultiPredicate Then
            ModificarMultipredicado(source, newPredicate)
        ElseIf TypeOf source Is Predicate AndAlso TypeOf newPredicate Is PredicateBase Then
            ModificarPredicado(source, newPredicate)
        End If
        ' Debemos dejar esto fijado desde aquí para poder activar si hay cambios en esta propiedad
        source.EditView = newPredicate.EditView
        source.EndUpdate()
    End Sub

    Private Shared Sub ModificarMultipredicado(source As MultiPredicate, final As PredicateBase)
        Dim mFinal = TryCast(final, MultiPredicate)
        ' Same object with a parent: the union type, children, enabled flag and sheets are copied
        ' across.
        If mFinal IsNot Nothing AndAlso source.Padre IsNot Nothing Then
            source.UnionType = mFinal.UnionType
            source.Predicados.ReplacePredicates(mFinal.Predicados)
            source.IsEnabled = mFinal.IsEnabled
            source.SheetsFiltered = mFinal.SheetsFiltered
        ElseIf mFinal IsNot Nothing AndAlso source.Padre Is Nothing AndAlso source.UnionType = mFinal.UnionType AndAlso mFinal.IsEnabled Then
            source.Predicados.ReplacePredicates(mFinal.Predicados)
        ElseIf source.Padre IsNot Nothing Then
            ' A non-multi result under a parent replaces source in that parent.
            source.Padre.Replace(source, final)
        Else
            ' At the root with any other result, for example a different union type, the result
            ' becomes the sole child of source.
            source.Predicados.Clear()
            source.Predicados.Add(final)
        End If
    End Sub

    Private Shared Sub ModificarPredicado(source As Predicate, Final As PredicateBase)
        ' Single to single: the operator, value, expressions, inner where clause, enabled flag and
        ' sheets are copied onto the same object.
        If TypeOf Final Is Predicate Then
            Dim pFinal = DirectCast(Final, Predicate)
            source.Operator = pFinal.Operator
            source.Value = Final.Value
            source.Expresiones.AsignarExpresiones(pFinal.Expresiones)
            source.WhereClause.UpdateMultiPredicate(pFinal.WhereClause)
            source.IsEnabled = Final.IsEnabled
            source.SheetsFiltered = Final.SheetsFiltered
        ElseIf TypeOf Final Is MultiPredicate Then
            Dim mFinal = DirectCast(Final, MultiPredicate)
            If TypeOf source.ParentExpression Is MultiPredicate Then
                Dim mPadre = DirectCast(source.ParentExpression, MultiPredicate)
                ' Splices the result's children in place of source when the union types match. For
                ' example, A inside an AND group edited to an enabled B AND C leaves B and C where
                ' A was. Otherwise the whole result is nested in the parent as one item.
                If mFinal.IsEnabled AndAlso mPadre.UnionType = mFinal.UnionType Then
                    mPadre.Predicados.ReplaceForRange(source, mFinal.Predicados)
                Else
                    mPadre.Predicados.Replace(source, mFinal)
                End If
            Else
                ' A single predicate edited into a multi-predicate is supported only when its
                ' parent is a MultiPredicate. Any other parent throws, with the parent type and
                ' its SQL in the message.
                Throw New NotImplementedException(String.Format(ValmeZo.Language.Literals.TheParentTypeIsParameterWithSydadexSqlColonParameter, source.ParentExpression?.GetType().ToString(), source.ParentExpression?.SydadexSql()))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Holds the editable copy and keeps the formula text, CurrentPredicate, the operator and the
    ''' bound value lists consistent as the user switches views.
    ''' </summary>
    Friend Class PredicateViewModel
        Inherits NotifyPropertyChanged

#Region "constructor & privadas"
        Private ReadOnly OriginalPredicate As PredicateBase
        Private ReadOnly Panel As PanelPropiedadesFiltro
        Public ReadOnly Property ParentExpression As SydadexExpression
            Get
                Return _ParentExpression
            End Get
        End Property
        Private _ParentExpression As SydadexExpression
        ''' <summary>
        ''' Es el tipo del filtro que contiene a CurrentPredicate. Se utiliza en caso de que CurrentPredicate no sea un predicate.
        ''' </summary>
        Public Property ParentFilterType As FilterType
            Get
                Return _ParentFilterType
            End Get
            Set(value As FilterType)
                _ParentFilterType = value
                RaisePropertyChanged()
            End Set
        End Property
        Private _ParentFilterType As FilterType

        ''' <summary>
        ''' A per-instance number taken from the shared Contador in the constructor.
        ''' </summary>
        Private ReadOnly GUID As Integer
        Private Shared Contador As Integer = 0
#End Region

#Region "Vistas"
        Public Property EditView As PredicateEditView
            Get
                Return _EditView
            End Get
            Set(ByVal value As PredicateEditView)
                ' Any bound value list that does not belong to the new view is unbound first.
                If BindedValueLists.Contains(Panel.ValueListSimple) AndAlso value <> PredicateEditView.SimpleSelection Then
                    UnBindSelectedValues(Panel.ValueListSimple)
                End If
                If BindedValueLists.Contains(Panel.ValueListMultiple) AndAlso value <> PredicateEditView.MultipleSelection Then
                    UnBindSelectedValues(Panel.ValueListMultiple)
                End If
                ' Before load, or when the value is unchanged, _EditView is left alone and only
                ' the list bindings below are updated.
                If value <> EditView AndAlso Panel.IsLoaded Then
                    ' A non-formula view cannot be entered while the text does not parse into a
                    ' predicate. The old view is kept, and PropertyChanged is still raised so
                    ' bound controls show it again.
                    If value <> PredicateEditView.AdvancedFormula AndAlso CurrentPredicate Is Nothing Then
                        UserInteraction.Box(ValmeZo.Language.Literals.TheDefinitionContainsSyntaxError)
                    Else
                        If CurrentPredicate IsNot Nothing Then
                            ChangeOperatorAccordingView(value)
                            Dim nuevoSql = CurrentPredicate.SydadexSqlWithoutUnnecessaryGuids
                            ' The text is replaced only when it is not equivalent, so the user's
                            ' formatting survives. Writing _SQL directly skips the SQL setter,
                            ' which would reparse and replace CurrentPredicate.
                            If Not nuevoSql.EsEquivalente(_SQL) Then
                                _SQL = nuevoSql
                                RaisePropertyChanged("SQL")
                            End If
                        End If
                        _EditView = value
                    End If
                    RaisePropertyChanged()
                End If

                ' The binding follows the requested value, even when the change was refused above.
                If value = PredicateEditView.SimpleSelection Then BindSelectedValues(Panel.ValueListSimple)
                If value = PredicateEditView.MultipleSelection Then BindSelectedValues(Panel.ValueListMultiple)
            End Set
        End Property
        Private _EditView As PredicateEditView

        Private Sub BindSelectedValues(list As ControlListValores)
            ' The list receives the current values first. It then gets a two-way binding that
            ' writes back on every change, and is recorded so EditView can unbind it later.
            list.SelectedValues = SelectedValues
            list.SetBinding(ControlListValores.SelectedValuesProperty, New System.Windows.Data.Binding("SelectedValues") With {.Mode = System.Windows.Data.BindingMode.TwoWay, .UpdateSourceTrigger = System.Windows.Data.UpdateSourceTrigger.PropertyChanged})
            BindedValueLists.Add(list)
        End Sub
        Private BindedValueLists As New List(Of ControlListValores)
        Private Sub UnBindSelectedValues(list As ControlListValores)
            list.ClearBinding(ControlListValores.SelectedValuesProperty)
            BindedValueLists.Remove(list)
        End Sub
        Private Sub ChangeOperatorAccordingView(view As PredicateEditView)
            ' OperatorType.EqualMultiple con un solo valor se convierte a simple
            If view = PredicateEditView.SimpleSelection Then
                ' For example, EqualMultiple with three values keeps its operator when switching
                ' to simple selection. With one value or fewer, or with any other operator, it
                ' becomes Igual.
                If [Operator] <> OperatorType.EqualMultiple OrElse SelectedValues.Count <= 1 Then
                    [Operator] = OperatorType.Igual
                    Exit Sub
                End If
            End If
            ' The multiple view always forces EqualMultiple. The other views leave the operator
            ' unchanged.
            If view = PredicateEditView.MultipleSelection Then [Operator] = OperatorType.EqualMultiple
        End Sub
#End Region

#Region "Variables de SQL"
        Public ReadOnly Property Expresiones As Expresiones
            Get
                ' Nothing when CurrentPredicate is a multi-predicate or there is no predicate.
                Dim p = TryCast(CurrentPredicate, Predicate)
                If p Is Nothing Then Return Nothing
                Return p.Expresiones
            End Get
        End Property
        ''' <summary>
        ''' <b>NO</b> es una SqlVariable, es la lista de valores para los operadores multivaluados, se representa mediante la colección Filtro.Expresiones
        ''' </summary>
        Public Property SelectedValues As IEnumerable(Of Object)
            Get
                Dim exps = Expresiones
                ' Returns a new list snapshot of Valores, not a live collection.
                If exps Is Nothing Then Return Nothing Else Return exps.Valores.ToList
            End Get
            Set(value As IEnumerable(Of Object))
                ' For example, Igual receiving {1, 2} becomes EqualMultiple before the values are
                ' stored. A Nothing value leaves the operator unchanged.
                If [Operator].EsSimple() AndAlso value?.Count > 1 Then
                    ChangeSimpleOperatorToMultiple()
                End If
                Dim id = GUID
                ' Ignored when CurrentPredicate is not a single Predicate.
                Expresiones?.AsignarExpresiones(value)
                RaisePropertyChanged()
            End Set
        End Property
        Private Sub ChangeSimpleOperatorToMultiple()
            ' Only Igual and Diferente have multi-valued counterparts here. Other operators are
            ' left as they are.
            If [Operator] = OperatorType.Igual Then
                [Operator] = OperatorType.EqualMultiple
            ElseIf [Operator] = OperatorType.Diferente Then
                [Operator] = OperatorType.DifferentMultiple
            End If
        End Sub
        Public ReadOnly Property BusinessItem As ICommonBusinessItem
            Get
                Return CurrentPredicate?.BusinessItem
            End Get
        End Property
        Public ReadOnly Property DataType As Type
            Get
                ' Object when there is no business item, so date handling is skipped.
                If BusinessItem IsNot Nothing Then
                    Return BusinessItem.GetDataType
                Else
                    Return GetType(Object)
                End If
            End Get
        End Property
        Public Property [Operator] As OperatorType
            Get
                Dim p = TryCast(CurrentPredicate, Predicate)
                ' Without a single Predicate, the getter returns the enum's default value and the
                ' setter does nothing.
                If p Is Nothing Then Return Nothing
                Return p.Operator
            End Get
            Set(value As OperatorType)
                Dim p = TryCast(CurrentPredicate, Predicate)
                If p Is Nothing Then Exit Property
                p.Operator = value
                RaisePropertyChanged()
            End Set
        End Property
#End Region

#Region "CurrentPredicate & SQL"
        ' El modelo trabaja con un predicate interno (_CurrentPredicate) que copiamos del original al
        ' comenzar a editarlo, al guardar los cambios se copia todo el contenido del Predicate interno
        ' al Predicate original, para ello se toman precauciones como copiar las propiedades Catalgolo
        ' y ParentExpression debido a que es necesario enlazar estos elementos para que cuando el Predicate
        ' original sea reemplazado con lista.Replace() las propiedades Key y Nombre sean actualizadas.

        ''' <summary>
        ''' Filtro (o multifiltro) que contiene el origen de datos de la instrucción en el formulario,
        ''' compatible con el valor SydadexSQL introducido.
        ''' </summary>
        Public Property CurrentPredicate As PredicateBase
            Get
                Return _CurrentPredicate
            End Get
            Set(ByVal value As PredicateBase)
                ' SheetsFiltered survives reparsing. When the predicate is cleared by text that
                ' does not parse, the sheets are kept in _Sheets and given back to the next
                ' predicate. A direct replacement copies them across.
                If value Is Nothing AndAlso _CurrentPredicate IsNot Nothing Then _Sheets = _CurrentPredicate.SheetsFiltered
                If _CurrentPredicate Is Nothing AndAlso value IsNot Nothing AndAlso _Sheets IsNot Nothing Then
                    value.SheetsFiltered = _Sheets
                    _Sheets = Nothing
                ElseIf _CurrentPredicate IsNot Nothing AndAlso value IsNot Nothing Then
                    value.SheetsFiltered = _CurrentPredicate.SheetsFiltered
                End If
                ' The new predicate carries the current view, so saving preserves it.
                If value IsNot Nothing Then value.EditView = EditView

                _CurrentPredicate = value

                ' All of these properties are computed from CurrentPredicate, so each one is
                ' notified.
                RaisePropertyChanged()
                RaisePropertyChanged("IsMultiPredicate")
                RaisePropertyChanged("MultiPredicate")
                RaisePropertyChanged("Operator")
                RaisePropertyChanged("Expresiones")
                RaisePropertyChanged("BusinessItem")
                RaisePropertyChanged("IsSimpleSelectionViewEnabled")
                RaisePropertyChanged("IsMultipleSelectionViewEnabled")
                RaisePropertyChanged("IsAdvancedOperatorsViewEnabled")
                RaisePropertyChanged("LeftPart")
                RaisePropertyChanged("DataType")
            End Set
        End Property
        Private _CurrentPredicate As PredicateBase
        Private _Sheets As IEnumerable(Of String)

        Public Property SQL As String
            Get
                Return _SQL
            End Get
            Set(value As String)
                ' An identical value is ignored, so no reparse and no new predicate are produced.
                If _SQL = value Then Exit Property
                _SQL = value

                ActualizarExpresion()
            End Set
        End Property
        Private _SQL As String
        Private Sub ActualizarExpresion()
            Try
                ' Parses with the original's catalog. A predicate becomes the new
                ' CurrentPredicate, re-linked to the original's parents. Any other expression sets
                ' it to Nothing.
                Dim exp = SQL.ToExpression(OriginalPredicate.Catalog)

                'es necesario en representante
                exp.SydadexSql()
                If exp.IsPredicate Then

                    CurrentPredicate = Predicate.CreatePredicate(exp)
                    EstablecerPadresACurrentExpression()

                Else
                    CurrentPredicate = Nothing
                End If

            Catch ex As Exception
                ' A parse failure on empty text for a multi-predicate original yields an empty
                ' MultiPredicate. Any other failure yields Nothing, which blocks the selection
                ' views.
                If SQL.IsNullOrEmpty AndAlso TypeOf OriginalPredicate Is MultiPredicate Then
                    CurrentPredicate = New MultiPredicate
                    EstablecerPadresACurrentExpression()
                Else
                    CurrentPredicate = Nothing
                End If
            End Try
        End Sub

        Private Sub EstablecerPadresACurrentExpression()
            ' CurrentPredicate must not be Nothing here. The copy takes the original's parent.
            CurrentPredicate.ParentExpression = OriginalPredicate.ParentExpression
            ' The catalog and ParameterDependent are set explicitly only when the original's
            ' differ from those reachable through the parent.
            If OriginalPredicate.Catalog IsNot Nothing AndAlso OriginalPredicate.Catalog IsNot OriginalPredicate.ParentExpression?.Catalog Then
                CurrentPredicate.Catalog = OriginalPredicate.Catalog
            End If
            If OriginalPredicate.ParameterDependent IsNot Nothing AndAlso OriginalPredicate.ParameterDependent IsNot OriginalPredicate.ParentExpression?.ParameterDependent Then
                CurrentPredicate.ParameterDependent = OriginalPredicate.ParameterDependent
            End If
        End Sub

#End Region

#Region "Enabling providers"
        Public ReadOnly Property IsSimpleSelectionViewEnabled() As Boolean
            Get
                ' Requires a single Predicate whose business item has a list of values. The
                ' multiple-selection flag reuses this same test.
                Return TypeOf CurrentPredicate Is Predicate AndAlso CurrentPredicate.BusinessItem IsNot Nothing AndAlso CurrentPredicate.BusinessItem.HasListOfValues
            End Get
        End Property
        Public ReadOnly Property IsMultipleSelectionViewEnabled() As Boolean
            Get
                Return IsSimpleSelectionViewEnabled
            End Get
        End Property
        Public ReadOnly Property IsAdvancedOperatorsViewEnabled() As Boolean
            Get
                ' Always true for a multi-predicate. For a single predicate, its business item
                ' must not be EsFiltro.
                Return TypeOf CurrentPredicate Is MultiPredicate OrElse (CurrentPredicate IsNot Nothing AndAlso CurrentPredicate.BusinessItem IsNot Nothing AndAlso Not CurrentPredicate.BusinessItem.EsFiltro)
            End Get
        End Property
#End Region

        Public ReadOnly Property LeftPart() As String
            Get
                If TypeOf CurrentPredicate Is Predicate Then
                    Return DirectCast(CurrentPredicate, Predicate).LeftPartLegible
                Else
                    Return String.Empty
                End If
            End Get
        End Property

        Public ReadOnly Property Catalog As ICommonCatalog
            Get
                Return OriginalPredicate.Catalog
            End Get
        End Property
        Public ReadOnly Property IsMultiPredicate As Boolean
            Get
                Return TypeOf CurrentPredicate Is MultiPredicate
            End Get
        End Property
        Public ReadOnly Property MultiPredicate() As MultiPredicate
            Get
                Return TryCast(CurrentPredicate, MultiPredicate)
            End Get
        End Property
        Public Property IsEnabled() As Boolean
            Get
                ' With no predicate, Nothing converts to False.
                Return CurrentPredicate?.IsEnabled
            End Get
            Set(value As Boolean)
                If CurrentPredicate IsNot Nothing Then
                    CurrentPredicate.IsEnabled = value
                    RaisePropertyChanged()
                End If
            End Set
        End Property
        Public ReadOnly Property Report As ICommonReport
            Get
                Return _Report
            End Get
        End Property
        Private _Report As ICommonReport

        Public Sub New(original As PredicateBase, parentExpression As SydadexExpression, report As ICommonReport, panel As PanelPropiedadesFiltro)
            GUID = Contador
            Contador += 1

            Me.Panel = panel
            _Report = report

            ' Written to the backing field, so no bindings or conversions run before the panel
            ' exists.
            Me._EditView = original.EditView

            ' Asignamos los orígenes del modelo
            Me.OriginalPredicate = original
            ' A serialize round trip gives an independent copy, so edits do not reach the original
            ' until ModificarFiltro.
            Me.CurrentPredicate = original.SydadexSerialize().SydadexDeserialize(Of PredicateBase)()
            ' Establecemos padres al CurrentPredicate para que el SQL compruebe alias en subformularios
            EstablecerPadresACurrentExpression()
            If parentExpression IsNot Nothing Then
                _ParentExpression = parentExpression
                Me.ParentFilterType = parentExpression.FilterType
            End If
            ' Falls back to the full SydadexSql when the form without unnecessary GUIDs is empty.
            Me._SQL = OriginalPredicate.SydadexSqlWithoutUnnecessaryGuids

            If Me.SQL.IsNullOrEmpty() Then Me._SQL = OriginalPredicate.SydadexSql()

            ' Conversión de Between a selección múltiple en predicados de tipo fecha
            If [Operator] = OperatorType.Between AndAlso DataType Is GetType(Date) AndAlso SelectedValues.Count = 2 Then
                If CDate(SelectedValues(0)).Year = CDate(SelectedValues(1)).Year Then
                    ' Forzamos seleccionar todas las fechas intermedias entre los dos extremos (p.e. del año completo)
                    [Operator] = OperatorType.EqualMultiple
                    Me.SelectedValues = DatesBetween(CDate(SelectedValues.First()), CDate(SelectedValues.Last())).Cast(Of Object)
                End If
            End If
        End Sub
    End Class
End Class
End Namespace
