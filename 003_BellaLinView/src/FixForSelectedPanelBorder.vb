' Behavior that makes a DockPane recompute its actual border brush whenever its BorderBrush or
' FloatingActiveBorderBrush changes. It reaches the pane's non-public UpdateActualBorderBrush
' through reflection and passes the pane's LayoutPanel to it. The subscriptions are added in
' OnAttached and removed in OnDetaching.
Imports System.ComponentModel
Imports System.Reflection
Imports System.Windows.Controls
Imports DevExpress.Mvvm.UI.Interactivity
Imports DevExpress.Xpf.Docking
Imports DevExpress.Xpf.Docking.VisualElements

Public Class FixForSelectedPanelBorder
    Inherits Behavior(Of DockPane)

    ''' <summary>
    ''' Looked up once and shared by every instance of the behavior.
    ''' </summary>
    Private Shared updateActualBorderBrush As MethodInfo = GetType(DockPane).GetMethod("UpdateActualBorderBrush", BindingFlags.Instance Or BindingFlags.NonPublic)

    Private Sub OnBorderBrushChanged(sender As Object, e As EventArgs)
        ' Skips the call when there is no associated pane or its layout item is not a LayoutPanel.
        If TryCast(AssociatedObject?.LayoutItem, LayoutPanel) Is Nothing Then Return
        updateActualBorderBrush.Invoke(AssociatedObject, {TryCast(AssociatedObject.LayoutItem, LayoutPanel)})
    End Sub

    Protected Overrides Sub OnAttached()
        MyBase.OnAttached()
        ' Both brush properties feed the same handler.
        DependencyPropertyDescriptor.FromProperty(Control.BorderBrushProperty, GetType(DockPane)).AddValueChanged(AssociatedObject, AddressOf OnBorderBrushChanged)
        DependencyPropertyDescriptor.FromProperty(DockPane.FloatingActiveBorderBrushProperty, GetType(DockPane)).AddValueChanged(AssociatedObject, AddressOf OnBorderBrushChanged)
    End Sub

    Protected Overrides Sub OnDetaching()
        DependencyPropertyDescriptor.FromProperty(Control.BorderBrushProperty, GetType(DockPane)).RemoveValueChanged(AssociatedObject, AddressOf OnBorderBrushChanged)
        DependencyPropertyDescriptor.FromProperty(DockPane.FloatingActiveBorderBrushProperty, GetType(DockPane)).RemoveValueChanged(AssociatedObject, AddressOf OnBorderBrushChanged)
        ' The base detaching runs last, so AssociatedObject is still set while the handlers are
        ' removed.
        MyBase.OnDetaching()
    End Sub
End Class
