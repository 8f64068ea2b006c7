' Abstract base for the column property pages, shown as DevExpress page view items. Each page
' reports which column view it belongs to, a save order that defaults to 0 and a validate and save
' pair. RibbonButton is a dependency property that holds the ribbon item linked to the page.
Imports System.Windows
Imports DevExpress.Xpf

Namespace Reports

    Public MustInherit Class PanelColumnModuleBase
        Inherits WindowsUI.PageViewItem

        Public Shared ReadOnly RibbonButtonProperty As DependencyProperty = DependencyProperty.Register(NameOf(RibbonButton), GetType(Bars.BarItem), GetType(PanelColumnModuleBase))

        Public Property RibbonButton As Bars.BarItem
            Get
                Return GetValue(RibbonButtonProperty)
            End Get
            Set(value As Bars.BarItem)
                SetValue(RibbonButtonProperty, value)
            End Set
        End Property

        Public MustOverride ReadOnly Property LinkedView As VistasPropiedadesColumna

        Private _SaveOrder As Integer = 0

        ''' <summary>
        ''' PanelColumnGeneralModule overrides this to return 10.
        ''' </summary>
        Public Overridable ReadOnly Property SaveOrder As Integer
            Get
                Return _SaveOrder
            End Get
        End Property

        ''' <summary>
        ''' Pages can show their own messages before returning False, as the general page does.
        ''' </summary>
        Public MustOverride Function CanSaveChanges() As Boolean

        Public MustOverride Sub SaveChanges()
    End Class

End Namespace
