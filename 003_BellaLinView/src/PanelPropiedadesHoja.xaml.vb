Imports BellaLin.Models
Imports ValmeZo
Imports DorsaVel

''' <summary>
''' Edits a sheet's properties in a panel: the constructor fills the propagation-mode combo and
''' hands the sheet to EstablecerViewModel, and GuardarCambios refuses a null or empty Nombre with a
''' message before deferring to the base save.
''' </summary>
Public Class PanelPropiedadesHoja
    Inherits Wpf.Paneles.PanelBase

    <ModelProperty> Public Property Nombre As String

    <ModelProperty> Public Property PropagationMode As PropagationMode

    <ModelProperty> Public Property Image As IImageBytes

    Public Sub New(hoja As Sheet)
        MyBase.New(Common.Language.Literals.SheetProperties)
        InitializeComponent()
        ' The combo offers every PropagationMode value.
        cbModoPropagacion.ItemsSource = EnumItem(Of PropagationMode).GetValues
        Me.EstablecerViewModel(hoja, False)
        Me.IsHeightSizable = False
    End Sub

    Public Overrides Function GuardarCambios() As Boolean
        ' Only a null or empty name is rejected. Whitespace-only names pass.
        If String.IsNullOrEmpty(Nombre) Then
            UserInteraction.Box(Common.Language.Literals.ThePanelNameCannotBeLeftBlank)
            ' False reports the failed save, and the base save never runs.
            Return False
        End If
        Return MyBase.GuardarCambios()
    End Function
End Class
