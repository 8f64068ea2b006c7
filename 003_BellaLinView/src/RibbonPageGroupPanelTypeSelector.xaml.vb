' A ribbon group that holds one PanelType and shares it with every panel-type button placed in it.
' A two-way binding is created for each button as it is added. A type picked on any button
' therefore reaches the group and, through it, every sibling button, and each re-evaluates whether
' it is checked.
Imports System.Windows
Imports DevExpress.Xpf.Ribbon
Imports BellaLin.Models

Public Class RibbonPageGroupPanelTypeSelector
    Inherits RibbonPageGroup

    ''' <summary>
    ''' Each family's button placed in the group shows the group's type and sets it.
    ''' </summary>
    Public Sub New()
        ' The handler is attached before InitializeComponent, so buttons declared in XAML are
        ' bound too. NewItems is Nothing for removals and resets, and the empty ArrayList then
        ' skips the loop.
        AddHandler Items.CollectionChanged, Sub(sender, e)
                                                For Each boton In If(e.NewItems, New ArrayList).OfType(Of BotonesPanelType)()
                                                    boton.SetBinding(BotonesPanelType.PanelTypeProperty, New Binding(NameOf(PanelType)) With {.Source = Me, .Mode = BindingMode.TwoWay})
                                                Next
                                            End Sub
        InitializeComponent()
    End Sub

    Public Shared ReadOnly PanelTypeProperty As DependencyProperty =
        DependencyProperty.Register("PanelType",
                                    GetType(PanelType),
                                    GetType(RibbonPageGroupPanelTypeSelector))

    Public Property PanelType As PanelType
        Get
            Return GetValue(PanelTypeProperty)
        End Get
        Set(value As PanelType)
            SetValue(PanelTypeProperty, value)
        End Set
    End Property
End Class
