Imports ValmeZo

Namespace Controls
Partial Public Class PanelSeleccionarValoresLOV
    Inherits DorsaVel.Paneles.PanelBase

    Public Property [Object] As ICommonBusinessItem

    ''' <summary>
    ''' Obj supplies the choices and is exposed through Object, while selectedValues is only handed
    ''' to the control as the starting selection.
    ''' </summary>
    Public Sub New(Obj As ICommonBusinessItem, selectedValues As IEnumerable(Of Object))
        MyBase.New(Common.Language.Literals.SelectValues)
        InitializeComponent()
        Me.Object = Obj
        ' Obj must not be Nothing, because ListOfValues is called on it here to fill the choices.
        ControlValores.ItemsSource = Obj.ListOfValues()
        StartSize = New System.Windows.Size(275, 400)
        AcceptIconVisible = False
        CerrarSinPreguntar = True
        ' The DataContext wraps this panel itself in a Clon, not Obj.
        DataContext = New Clon(Me)
        ' Set after InitializeComponent, which creates ControlValores. SelectedValues later
        ' returns the control's current selection, not this initial list.
        ControlValores.SelectedValues = selectedValues
    End Sub

    Public Function SelectedValues() As IEnumerable(Of Object)
        Return ControlValores.SelectedValues
    End Function

End Class
End Namespace
