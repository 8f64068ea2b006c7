' WPF control that hosts the predicate boxes of a MultiPredicate for a sheet or panel, with its
' template loaded from a XAML resource dictionary. When the MultiPredicate, the Sheet or the
' MultiPredicate's update event changes, it recounts the visible RibbonPredicateBox children on
' the dispatcher and publishes the count in VisiblePredicatesCount, which may only flow out
' through a OneWayToSource binding. Drops go to the MultiPredicate together with the box under the
' pointer, and right-click builds a context menu from the MultiPredicate unless the dashboard is
' read-only.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Data
Imports System.Windows.Input
Imports System.Windows.Threading
Imports DevExpress.Xpf.Bars
Imports ValmeZo
Imports Sydadex.Sql

Namespace Reports
    Public Class PredicatesContainer
        Inherits Control

#Region "Dependency properties"

        Private Shared ReadOnly IsReadOnlyProperty As DependencyProperty = _
            DependencyProperty.Register("IsReadOnly", GetType(Boolean), GetType(PredicatesContainer))
        Public Property IsReadOnly As Boolean
            Get
                Return CBool(GetValue(IsReadOnlyProperty))
            End Get
            Set(value As Boolean)
                SetValue(IsReadOnlyProperty, value)
            End Set
        End Property

        ''' <summary>
        ''' Effective read-only state: the local IsReadOnly or the owning dashboard's flag, taking
        ''' the dashboard from Panel when both Panel and Sheet are set.
        ''' </summary>
        Public ReadOnly Property ActualIsReadOnly As Boolean
            Get
                If Panel IsNot Nothing Then
                    Return IsReadOnly OrElse Panel.Dashboard.IsReadOnly
                ElseIf Sheet IsNot Nothing Then
                    Return IsReadOnly OrElse Sheet.Dashboard.IsReadOnly
                Else
                    Return IsReadOnly
                End If
            End Get
        End Property

        Public Shared ReadOnly MaxCalculatedWidthProperty As DependencyProperty = _
            DependencyProperty.Register("MaxCalculatedWidth", GetType(Double), GetType(PredicatesContainer), _
                                        New FrameworkPropertyMetadata(400.0))
        Public Property MaxCalculatedWidth As Double
            Get
                Return CDbl(GetValue(MaxCalculatedWidthProperty))
            End Get
            Set(value As Double)
                SetValue(MaxCalculatedWidthProperty, value)
            End Set
        End Property
        Public Shared ReadOnly RowCountProperty As DependencyProperty = _
            DependencyProperty.Register("RowCount", GetType(Integer), GetType(PredicatesContainer), _
                                        New FrameworkPropertyMetadata(3))

        Public Property RowCount As Integer
            Get
                Return CInt(GetValue(RowCountProperty))
            End Get
            Set(value As Integer)
                SetValue(RowCountProperty, value)
            End Set
        End Property

        Public Shared ReadOnly MultiPredicateProperty As DependencyProperty = _
            DependencyProperty.Register("MultiPredicate", GetType(MultiPredicate), GetType(PredicatesContainer), _
                                        New FrameworkPropertyMetadata( _
                                        Sub(a, b) OnMultipredicateChanged(CType(a, PredicatesContainer), b)))
        Public Property MultiPredicate As MultiPredicate
            Get
                Return CType(GetValue(MultiPredicateProperty), MultiPredicate)
            End Get
            Set(value As MultiPredicate)
                SetValue(MultiPredicateProperty, value)
            End Set
        End Property
        ''' <summary>
        ''' Moves the update subscription from the old MultiPredicate to the new one, so a replaced
        ''' MultiPredicate no longer triggers recounts here, then recounts once for the new value.
        ''' </summary>
        Private Shared Sub OnMultipredicateChanged(pc As PredicatesContainer, e As DependencyPropertyChangedEventArgs)
            If e.OldValue IsNot Nothing Then
                RemoveHandler CType(e.OldValue, MultiPredicate).SolicitudActualizarEvent, AddressOf pc.OnMultipredicateSolicitudActualizar
            End If
            If e.NewValue IsNot Nothing Then
                AddHandler pc.MultiPredicate.SolicitudActualizarEvent, AddressOf pc.OnMultipredicateSolicitudActualizar
            End If
            pc.CalculateVisiblePredicates()
        End Sub

        Public Shared ReadOnly SheetProperty As DependencyProperty = _
            DependencyProperty.Register("Sheet", GetType(ICommonSheet), GetType(PredicatesContainer), _
                                        New FrameworkPropertyMetadata( _
                                        Sub(a, b) OnSheetChanged(CType(a, PredicatesContainer), b)))
        Public Property Sheet As ICommonSheet
            Get
                Return CType(GetValue(SheetProperty), ICommonSheet)
            End Get
            Set(value As ICommonSheet)
                SetValue(SheetProperty, value)
            End Set
        End Property
        Private Shared Sub OnSheetChanged(pc As PredicatesContainer, e As DependencyPropertyChangedEventArgs)
            pc.CalculateVisiblePredicates()
        End Sub

        Private Shared ReadOnly PanelProperty As DependencyProperty = _
            DependencyProperty.Register("Panel", GetType(ICommonPanel), GetType(PredicatesContainer))
        Public Property Panel As ICommonPanel
            Get
                Return CType(GetValue(PanelProperty), ICommonPanel)
            End Get
            Set(value As ICommonPanel)
                SetValue(PanelProperty, value)
            End Set
        End Property

        ''' <summary>
        ''' Registered as an ordinary property but kept read-only by the code: the CLR setter
        ''' throws, OnApplyTemplate rejects any binding except OneWayToSource, and the value is only
        ''' written through SetValue in CalculateVisiblePredicates.
        ''' </summary>
        Private Shared ReadOnly VisiblePredicatesCountProperty As DependencyProperty = _
            DependencyProperty.Register("VisiblePredicatesCount", GetType(Integer), GetType(PredicatesContainer), New FrameworkPropertyMetadata())
        Public Property VisiblePredicatesCount As Integer
            Get
                Return CInt(GetValue(VisiblePredicatesCountProperty))
            End Get
            Set(value As Integer)
                Throw New SydadexException(String.Format(Common.Language.Literals.ThePropertyParameterIsReadOnlyAndItsValueCannotBeSetExternally, "VisiblePredicatesCount"))
            End Set
        End Property
#End Region

#Region "Propiedades de solo lectura"
        ''' <summary>
        ''' Dashboard of the Sheet if set, otherwise of the Panel, and Nothing when neither is set;
        ''' ActualIsReadOnly checks them in the opposite order.
        ''' </summary>
        Public ReadOnly Property Dashboard As ICommonDashboard
            Get
                If Sheet IsNot Nothing Then
                    Return Sheet.Dashboard
                ElseIf Panel IsNot Nothing Then
                    Return Panel.Dashboard
                Else
                    Return Nothing
                End If
            End Get
        End Property
#End Region

        ''' <summary>
        ''' Runs once per type: loads the template XAML from the DorsaVel assembly and makes the
        ''' resource keyed by this type the default Template.
        ''' </summary>
        Shared Sub New()
            Dim rd As New ResourceDictionary With {.Source = New Uri("pack://application:,,,/DorsaVel;component/EditorConsulta/Controls/PredicatesContainerTemplate.xaml", UriKind.Absolute)}
            TemplateProperty.OverrideMetadata(GetType(PredicatesContainer), New FrameworkPropertyMetadata(rd(GetType(PredicatesContainer))))
        End Sub

        Public Sub New()
            ' Enables OnDrop, which hands dropped items to the MultiPredicate.
            AllowDrop = True
        End Sub

        Public Overrides Sub OnApplyTemplate()
            MyBase.OnApplyTemplate()

            ' Checks the binding on VisiblePredicatesCount once the template is applied; a binding
            ' in any other mode than OneWayToSource throws. If ParentBinding is Nothing, the
            ' lifted comparison yields Nothing, which If treats as False, so no exception is
            ' raised.
            Dim be = GetBindingExpression(VisiblePredicatesCountProperty)
            If be IsNot Nothing Then
                Dim myBinding = be.ParentBinding
                If myBinding?.Mode <> BindingMode.OneWayToSource Then
                    Throw New SydadexException(String.Format(Common.Language.Literals.ThePropertyParameterIsReadOnlyAndCannotBeSetByBinding, "VisiblePredicatesCount"))
                End If
            End If
        End Sub

        Private Sub OnMultipredicateSolicitudActualizar(sender As Object, e As EventArgs)
            CalculateVisiblePredicates()
        End Sub
        Private Sub CalculateVisiblePredicates()
            ' Counting is queued at Input priority, which the dispatcher runs after pending layout
            ' and render work, so boxes created or hidden by the new data are included; each quick
            ' change queues its own recount.
            Dispatcher.BeginInvoke(
                Sub()
                    ' Writes through SetValue directly, bypassing the throwing setter; e.g. three
                    ' boxes of which one is Collapsed give a count of 2.
                    SetValue(VisiblePredicatesCountProperty, PredicateBoxes.Where(Function(rpb) rpb.Visibility = Visibility.Visible).Count)
                End Sub,
                DispatcherPriority.Input)
        End Sub

        Private Function PredicateBoxes() As IEnumerable(Of RibbonPredicateBox)
            Return VisualTreeChilds(Of RibbonPredicateBox)()
        End Function
        Protected Overrides Sub OnDrop(e As DragEventArgs)
            ' Handled is set before any check, so the drop never goes on to parent elements, even
            ' when the MultiPredicate is missing or rejects it.
            e.Handled = True
            If MultiPredicate IsNot Nothing AndAlso MultiPredicate.AllowDrop(e) Then
                Dim ribbonTarget As RibbonPredicateBox = Nothing
                ' The target box is found by walking up from the element under the pointer; a drop
                ' outside any box passes Nothing as the target predicate to DropItem.
                If TypeOf e.OriginalSource Is DependencyObject Then
                    ribbonTarget = CType(e.OriginalSource, DependencyObject).VisualTreeAncestor(Of RibbonPredicateBox)
                End If
                MultiPredicate.DropItem(ribbonTarget?.PredicateBase, e, Sheet)
            End If
        End Sub

        Protected Overrides Sub OnPreviewMouseUp(e As MouseButtonEventArgs)
            MyBase.OnPreviewMouseUp(e)
            ' A menu is built only when there is no dashboard or it is editable; a read-only
            ' dashboard clears it so an earlier menu is not shown. ActualIsReadOnly still passes
            ' local read-only state, and a missing MultiPredicate also clears the menu.
            If Dashboard Is Nothing OrElse Not Dashboard.IsReadOnly Then
                BarManager.SetDXContextMenu(Me, MultiPredicate?.CreateFirstLevelPopupMenu(ActualIsReadOnly, Sheet))
            Else
                BarManager.SetDXContextMenu(Me, Nothing)
            End If
        End Sub

#Region "Catalogos"
        Private Sub OnCatalogLanguageChanged(cat As ICommonCatalog, lang As Languages)
            ' Forwards catalog language changes to the predicate of each box currently in the
            ' visual tree.
            For Each rpb In PredicateBoxes()
                rpb.PredicateBase.OnCatalogLanuageChanged(cat, lang)
            Next
        End Sub
#End Region

#Region "Handlers"
        Private Sub OnLoaded() Handles Me.Loaded
            ' Subscribed only while loaded and removed on Unloaded, so only loaded containers
            ' forward language changes; a container loaded again subscribes again.
            AddHandler CatalogSelectedLanguageChanged, AddressOf OnCatalogLanguageChanged
        End Sub
        Private Sub OnUnloaded() Handles Me.Unloaded
            RemoveHandler CatalogSelectedLanguageChanged, AddressOf OnCatalogLanguageChanged
        End Sub
#End Region
    End Class
End Namespace
