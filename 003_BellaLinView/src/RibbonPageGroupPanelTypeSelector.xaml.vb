Imports System.Windows
Imports DevExpress.Xpf.Ribbon
Imports BellaLin.Models

Public Class RibbonPageGroupPanelTypeSelector
    Inherits RibbonPageGroup

    ''' <summary>
    ''' Registered with no metadata, so it has no change callback and its default is the type's
    ''' default.
    ''' </summary>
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
