' Bar container item that exposes a DataPanel and a collection of query column view models as
' dependency properties, so markup can set or bind them. Any other behaviour comes from its XAML,
' loaded by InitializeComponent.
Imports BellaLin.Models
Imports DorsaVel.Reports
Imports DevExpress.Xpf.Bars
Imports System.Windows

''' <summary>
''' Lógica de interacción para ControlColumnasGraficos.xaml
''' </summary>
Public Class ControlColumnasGraficos
    Inherits BarLinkContainerItem

    ''' <summary>
    ''' Registered without default metadata, so Panel reads Nothing until it is set.
    ''' </summary>
    Public Shared ReadOnly PanelProperty As DependencyProperty = DependencyProperty.Register("Panel", GetType(DataPanel), GetType(ControlColumnasGraficos))
    ''' <summary>
    ''' Also has no default value; ColumnsSource is Nothing until set or bound.
    ''' </summary>
    Public Shared ReadOnly ColumnsSourceProperty As DependencyProperty = DependencyProperty.Register("ColumnsSource", GetType(QueryColumnViewModelCollection), GetType(ControlColumnasGraficos))

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Property Panel As DataPanel
        Get
            Return GetValue(PanelProperty)
        End Get
        Set(ByVal value As DataPanel)
            SetValue(PanelProperty, value)
        End Set
    End Property

    Public Property ColumnsSource As QueryColumnViewModelCollection
        Get
            Return GetValue(ColumnsSourceProperty)
        End Get
        Set(ByVal value As QueryColumnViewModelCollection)
            SetValue(ColumnsSourceProperty, value)
        End Set
    End Property

End Class
