' WPF control that shows one PredicateBase inside a predicate container, with its template loaded
' from a XAML resource dictionary. It lets the user drag the predicate out, shows a tooltip
' produced by the predicate, and on right-click attaches a context menu built by the predicate for
' either the panel or the current sheet, passing the effective read-only state.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports System.Windows.Media
Imports DevExpress.Xpf.Bars
Imports ValmeZo
Imports Sydadex.Sql

Namespace Reports
    Public Class RibbonPredicateBox
        Inherits Control

        ''' <summary>
        ''' Shared brushes for predicate backgrounds in normal, global and disabled state; as public
        ''' shared fields, any change to one of them affects every box.
        ''' </summary>
        Public Shared BackgroundPredicate As New SolidColorBrush(Color.FromRgb(255, 255, 200))
        Public Shared BackgroundPredicateGlobal As New SolidColorBrush(Color.FromRgb(255, 255, 130))
        Public Shared BackgroundPredicateDisabled As New SolidColorBrush(Color.FromRgb(200, 200, 200))

#Region "Dependency Properties"
        Private Shared ReadOnly IsReadOnlyProperty As DependencyProperty = _
            DependencyProperty.Register("IsReadOnly", GetType(Boolean), GetType(RibbonPredicateBox))
        Public Property IsReadOnly As Boolean
            Get
                Return CBool(GetValue(IsReadOnlyProperty))
            End Get
            Set(value As Boolean)
                SetValue(IsReadOnlyProperty, value)
            End Set
        End Property
        ''' <summary>
        ''' Same rule as the container: local IsReadOnly or the dashboard's flag, with Panel's
        ''' dashboard taking precedence over CurrentSheet's.
        ''' </summary>
        Public ReadOnly Property ActualIsReadOnly As Boolean
            Get
                If Panel IsNot Nothing Then
                    Return IsReadOnly OrElse Panel.Dashboard.IsReadOnly
                ElseIf CurrentSheet IsNot Nothing Then
                    Return IsReadOnly OrElse CurrentSheet.Dashboard.IsReadOnly
                Else
                    Return IsReadOnly
                End If
            End Get
        End Property
        Private Shared ReadOnly PredicateBaseProperty As DependencyProperty = _
            DependencyProperty.Register("PredicateBase", GetType(PredicateBase), GetType(RibbonPredicateBox), _
                                        New FrameworkPropertyMetadata(Sub(a, b) OnPredicateBaseChanged(CType(a, RibbonPredicateBox), b)))
        Public Property PredicateBase As PredicateBase
            Get
                Return CType(GetValue(PredicateBaseProperty), PredicateBase)
            End Get
            Set(value As PredicateBase)
                SetValue(PredicateBaseProperty, value)
            End Set
        End Property
        Private Shared Sub OnPredicateBaseChanged(rpb As RibbonPredicateBox, e As DependencyPropertyChangedEventArgs)

        End Sub

        Private Shared ReadOnly CurrentSheetProperty As DependencyProperty = _
            DependencyProperty.Register("CurrentSheet", GetType(ICommonSheet), GetType(RibbonPredicateBox), _
                                        New FrameworkPropertyMetadata(Sub(a, b) OnPredicateBaseChanged(CType(a, RibbonPredicateBox), b)))
        Public Property CurrentSheet As ICommonSheet
            Get
                Return CType(GetValue(CurrentSheetProperty), ICommonSheet)
            End Get
            Set(value As ICommonSheet)
                SetValue(CurrentSheetProperty, value)
            End Set
        End Property

        Private Shared ReadOnly PanelProperty As DependencyProperty = _
            DependencyProperty.Register("Panel", GetType(ICommonPanel), GetType(RibbonPredicateBox), New FrameworkPropertyMetadata(Sub(a, b) OnPredicateBaseChanged(CType(a, RibbonPredicateBox), b)))
        Public Property Panel As ICommonPanel
            Get
                Return CType(GetValue(PanelProperty), ICommonPanel)
            End Get
            Set(value As ICommonPanel)
                SetValue(PanelProperty, value)
            End Set
        End Property

#End Region

#Region "Propiedades publicas"
        ''' <summary>
        ''' Opens the filter properties editor for this box's predicate, passing the current sheet's
        ''' report, or Nothing when no sheet is set.
        ''' </summary>
        Public Property PropertiesCommand As New Comando(Sub()
                                                             PanelPropiedadesFiltro.AbrirModificarFiltro(PredicateBase, CurrentSheet?.Report)
                                                         End Sub)
#End Region

#Region "Constructores"
        ''' <summary>
        ''' Runs once per type and sets the resource keyed by RibbonPredicateBox in the loaded
        ''' dictionary as the default Template.
        ''' </summary>
        Shared Sub New()
            Dim rd As New ResourceDictionary With {.Source = New Uri("pack://application:,,,/DorsaVel;component/EditorConsulta/Controls/RibbonPredicateBoxTemplate.xaml", UriKind.Absolute)}
            TemplateProperty.OverrideMetadata(GetType(RibbonPredicateBox), New FrameworkPropertyMetadata(rd(GetType(RibbonPredicateBox))))
        End Sub

        Public Sub New()
            ' Dragging is allowed only while a PredicateBase is set.
            _DragDropHelper = New DragDropHelper(Me, Function() PredicateBase IsNot Nothing)
            ' A non-null placeholder is needed because WPF raises ToolTipOpening only when ToolTip
            ' is set; OnToolTipOpening then replaces it with the real text or cancels it.
            ToolTip = "x"
        End Sub
#End Region

#Region "Métodos"
        Protected Overrides Sub OnPreviewMouseMove(e As MouseEventArgs)
            ' The helper decides from the mouse movement whether a drag starts, and the dragged
            ' data is the PredicateBase together with its type.
            If DragDropHelper IsNot Nothing AndAlso DragDropHelper.CanDoDragDrop(e) Then
                DragDropHelper.DoDragDrop(GetType(PredicateBase), PredicateBase)
            End If
        End Sub
        Protected Overrides Sub OnPreviewMouseRightButtonUp(e As MouseButtonEventArgs)
            ' The menu is cleared first so a box without a predicate never shows a stale menu;
            ' Panel wins over CurrentSheet when both are set, and the base handler runs after the
            ' menu is attached.
            PopupMenu = Nothing
            If PredicateBase IsNot Nothing Then
                If Panel IsNot Nothing Then
                    PopupMenu = PredicateBase.CreatePopupMenu(ActualIsReadOnly, Panel, Me)
                Else
                    PopupMenu = PredicateBase.CreatePopupMenu(ActualIsReadOnly, CurrentSheet, Me)
                End If
            End If
            MyBase.OnPreviewMouseRightButtonUp(e)
        End Sub

        Protected Overrides Sub OnToolTipOpening(e As ToolTipEventArgs)
            ' An empty or missing text suppresses the tooltip by marking the event handled;
            ' otherwise the placeholder is replaced with the predicate's text before the base
            ' opens it.
            Dim tip = PredicateBase?.GetToolTip()
            If tip.IsNullOrEmpty Then
                e.Handled = True
                Return
            End If

            ToolTip = tip
            MyBase.OnToolTipOpening(e)
        End Sub
#End Region

#Region "Fields"
        Private _DragDropHelper As DragDropHelper
        Private _PopupMenu As PopupMenu
#End Region


#Region "Properties"
        Public ReadOnly Property DragDropHelper As DragDropHelper
            Get
                Return _DragDropHelper
            End Get
        End Property
        ''' <summary>
        ''' Setting the menu also attaches it to this control as its DevExpress context menu, and
        ''' Nothing detaches it.
        ''' </summary>
        Private Property PopupMenu As PopupMenu
            Get
                Return _PopupMenu
            End Get
            Set(value As PopupMenu)
                _PopupMenu = value
                BarManager.SetDXContextMenu(Me, value)
            End Set
        End Property
#End Region
    End Class
End Namespace
