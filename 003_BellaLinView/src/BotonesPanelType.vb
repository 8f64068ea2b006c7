' Base for ribbon split buttons that each stand for one family of panel types, given by the
' derived SuperTypes. The drop-down lists every type in the family and sets PanelType through a
' shared command. Each change of PanelType, from the menu or a binding, re-evaluates the check
' state. When the new type is in the family, it is remembered and its image is shown. Pressing the
' button itself reapplies the remembered type, so a family can be re-entered with one click.
Imports System.Windows
Imports BellaLin.Models
Imports DorsaVel
Imports DevExpress.Xpf.Bars

Public MustInherit Class BotonesPanelType
    Inherits BarSplitCheckItem

#Region "PanelType"
    ''' <summary>
    ''' Stays Nothing until a type of this family has been set; types outside the family never
    ''' overwrite it.
    ''' </summary>
    Private _PreviousPanelType As PanelType?

    ''' <summary>
    ''' Every change, whatever its source, goes through PanelType_Changed.
    ''' </summary>
    Public Shared ReadOnly PanelTypeProperty As DependencyProperty =
        DependencyProperty.Register("PanelType",
                                    GetType(PanelType),
                                    GetType(BotonesPanelType),
                                    New FrameworkPropertyMetadata(AddressOf PanelType_Changed))

    Public ReadOnly Property PreViousPanelType As PanelType
        Get
            ' With nothing remembered yet, the first super type's DefaultPanelType is used.
            Return If(_PreviousPanelType Is Nothing, SuperTypes.First.DefaultPanelType, _PreviousPanelType)
        End Get
    End Property

    Public Sub New()
        CambiarPanelTypeCommand = New Comando(Sub(newType) CambiarPanelType(newType))
        ' Aligns IsChecked with the initial PanelType before any change callback has run.
        ComprobarChecked()
        ' Clicking the main part of the button reapplies the last family type, or the default.
        Command = New Comando(Sub() SetPreviousPanelType)
        ' The drop-down offers each type of the family.
        Dim menu As New PopupMenu
        ' For BotonGraficosBarras, this yields each PanelType whose SuperType is GráficoBarras,
        ' labelled by its enum name and passed as the command parameter.
        For Each tipo In [Enum].GetValues(GetType(PanelType)).Cast(Of PanelType).Where(Function(t) SuperTypes.Contains(t.SuperType))
            menu.Items.Add(New BarButtonItem With {.Content = tipo.ToString, .Command = CambiarPanelTypeCommand, .CommandParameter = tipo})
        Next
        PopupControl = menu
    End Sub


    Public Property PanelType As PanelType
        Get
            Return GetValue(PanelTypeProperty)
        End Get
        Set(value As PanelType)
            SetValue(PanelTypeProperty, value)
        End Set
    End Property

    Private Shared Sub PanelType_Changed(obj As DependencyObject, e As DependencyPropertyChangedEventArgs)
        ' Checks or unchecks on every change. Only in-family types update the memory and
        ' LargeGlyph, so after switching to another family the button still shows its own last
        ' type.
        Dim boton = CType(obj, BotonesPanelType)
        boton.ComprobarChecked()
        If boton.Seleccionado Then
            boton._PreviousPanelType = boton.PanelType
            boton.LargeGlyph = boton.PanelType.Image32
        End If
    End Sub

#End Region

    Protected MustOverride ReadOnly Property SuperTypes As IEnumerable(Of PanelSuperType)

    Private Sub ComprobarChecked()
        IsChecked = Seleccionado
    End Sub

    Private ReadOnly Property Seleccionado As Boolean
        Get
            ' True when the current PanelType's super type is one of this button's families.
            Return SuperTypes.Contains(PanelType.SuperType)
        End Get
    End Property


#Region "CambiarPanelTypeCommand"

    ''' <summary>
    ''' Shared by all menu items; each item's CommandParameter supplies the PanelType to set.
    ''' </summary>
    Public Property CambiarPanelTypeCommand As Comando

    Private Sub CambiarPanelType(newType As PanelType)
        PanelType = newType
    End Sub

#End Region

    Private Sub SetPreviousPanelType()
        PanelType = PreViousPanelType
    End Sub

End Class
