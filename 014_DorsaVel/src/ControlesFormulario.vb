Imports System.Windows.Controls
Imports System.Windows.Controls.Primitives

''' <summary>Text box that shows Watermark as its hint while it is empty.</summary>
Public Class WatermarkTextBox
    Inherits TextBox

    ''' <summary>
    ''' Each new Watermark value is copied into the ToolTip. The callback is the only code that runs
    ''' on a change, and it casts to TextBox, so it also works for subclasses such as
    ''' TextBoxWatermark.
    ''' </summary>
    Public Shared ReadOnly WatermarkProperty As DependencyProperty = DependencyProperty.Register("Watermark", GetType(String), GetType(WatermarkTextBox),
        New PropertyMetadata(Nothing, Sub(d, e) CType(d, TextBox).ToolTip = e.NewValue))

    Public Property Watermark As String
        Get
            Return CStr(GetValue(WatermarkProperty))
        End Get
        Set(value As String)
            SetValue(WatermarkProperty, value)
        End Set
    End Property
End Class

''' <summary>The same hinted text box under its other name.</summary>
Public Class TextBoxWatermark
    Inherits WatermarkTextBox
End Class

''' <summary>Form block: a header over one field.</summary>
Public Class BloqueFormularioUnitario
    Inherits HeaderedContentControl
End Class

''' <summary>Password box with a button that shows the password as plain text while pressed.</summary>
Public Class BotonShowPasswordTextBox
    Inherits ContentControl

    ''' <summary>
    ''' Binds two-way by default, so a binding gets the typed password back without Mode=TwoWay.
    ''' Every change, whether from a binding or from typing, goes through MostrarPassword.
    ''' </summary>
    Public Shared ReadOnly PasswordProperty As DependencyProperty = DependencyProperty.Register("Password", GetType(String), GetType(BotonShowPasswordTextBox),
        New FrameworkPropertyMetadata(Nothing, FrameworkPropertyMetadataOptions.BindsTwoWayByDefault, Sub(d, e) CType(d, BotonShowPasswordTextBox).MostrarPassword(CStr(e.NewValue))))

    Private ReadOnly Caja As New PasswordBox
    ''' <summary>
    ''' Read-only plain-text copy of the password. It starts collapsed and takes the box's place
    ''' only while the toggle button is checked.
    ''' </summary>
    Private ReadOnly Texto As New TextBox With {.Visibility = Visibility.Collapsed, .IsReadOnly = True}
    Private ReadOnly Boton As New ToggleButton With {.Content = "*", .Width = 22}

    Public Sub New()
        Dim panel As New DockPanel
        ' The button is docked right and added first, so the password box and text box share the
        ' space left of it.
        DockPanel.SetDock(Boton, Dock.Right)
        panel.Children.Add(Boton)
        panel.Children.Add(Caja)
        panel.Children.Add(Texto)
        Content = panel
        ' Typing flows box to Password to MostrarPassword, which fills Texto. The value comparison
        ' in MostrarPassword stops the box from being written back with what it already holds.
        AddHandler Caja.PasswordChanged, Sub() Password = Caja.Password
        AddHandler Boton.Checked, Sub() Mostrar(True)
        AddHandler Boton.Unchecked, Sub() Mostrar(False)
    End Sub

    Public Property Password As String
        Get
            Return CStr(GetValue(PasswordProperty))
        End Get
        Set(value As String)
            SetValue(PasswordProperty, value)
        End Set
    End Property

    Private Sub MostrarPassword(value As String)
        ' Writing the same password back into the PasswordBox would raise PasswordChanged again,
        ' so the box is written only when a binding brought a different value.
        If Caja.Password <> value Then Caja.Password = value
        Texto.Text = value
    End Sub

    Private Sub Mostrar(visible As Boolean)
        ' Exactly one of the two is visible at a time: Texto while the button is pressed, Caja
        ' otherwise.
        Texto.Visibility = If(visible, Visibility.Visible, Visibility.Collapsed)
        Caja.Visibility = If(visible, Visibility.Collapsed, Visibility.Visible)
    End Sub
End Class
