' Adds a bindable Predicate dependency property to a DevExpress bar sub-item, so XAML can attach a
' Common.PredicateBase object to the menu item; the class itself never reads the value.
Imports System.Windows
Imports DevExpress.Xpf.Bars

Namespace Reports
Public Class BarItemPredicateEnabledDisabled
        Inherits BarSubItem

    Public Shared ReadOnly PredicateProperty As DependencyProperty = DependencyProperty.Register(
        NameOf(Predicate), GetType(Common.PredicateBase), GetType(BarItemPredicateEnabledDisabled))

    Public Property Predicate As Common.PredicateBase
        Get
            Return GetValue(PredicateProperty)
        End Get
        Set
            SetValue(PredicateProperty, Value)
        End Set
    End Property
End Class
End Namespace
