Namespace Paneles
    ''' <summary>
    ''' What PanelSeleccionObjeto shows and which items start selected. Covariant, so the options of
    ''' any reference type reach the panel as options of Object.
    ''' </summary>
    Public Interface IPanelSeleccionObjetoOptions(Of Out T)
        Property Title As String
        Property StartSize As Size
        ReadOnly Property SelectedItem As T
        ReadOnly Property SelectedItems As IEnumerable(Of T)
        ReadOnly Property ItemsSource As IEnumerable(Of T)
        Property ImagePath As String
        Property ItemTemplate As DataTemplate
        Property ShowFilter As Boolean
    End Interface
End Namespace
