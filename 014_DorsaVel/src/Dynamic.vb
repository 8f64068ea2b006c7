Imports ValmeZo

''' <summary>
''' A grid whose rows are declared among its children: each DynamicGridRowDefinition becomes a row
''' (Height Auto or, unset, a share of the rest) that keeps its MinHeight while it is visible.
''' </summary>
Public Class DynamicGrid
    Inherits Grid

    ''' <summary>
    ''' Rows are built in OnInitialized, after XAML has added the children, so every definition is
    ''' already among them.
    ''' </summary>
    Protected Overrides Sub OnInitialized(e As EventArgs)
        MyBase.OnInitialized(e)
        ' ToList copies the definitions first, because the loop removes each one from Children,
        ' and removing items from a live collection while enumerating it would break the loop.
        For Each definition As DynamicGridRowDefinition In Children.OfType(Of DynamicGridRowDefinition).ToList
            ' An unset Height (NaN) gives an Auto row. Any set Height, whatever its number, gives
            ' a one-star share of the rest.
            Dim row As New RowDefinition With {.Height = If(Double.IsNaN(definition.Height), GridLength.Auto, New GridLength(1, GridUnitType.Star))}
            ' The MinHeight is captured now, so later changes to the definition's MinHeight are
            ' not seen. Its Visibility stays the binding source after it is removed, so hiding it
            ' still shrinks the row.
            row.SetBinding(RowDefinition.MinHeightProperty, New Binding(NameOf(Visibility)) With {.Source = definition, .Converter = New DynamicGridRowDefinition.MinHeightWhenVisible(definition.MinHeight)})
            ' Rows are appended after any rows already declared, in the order the definitions
            ' appear among the children.
            RowDefinitions.Add(row)
            ' Removing the definition keeps it from taking a cell or any layout space.
            Children.Remove(definition)
        Next
    End Sub
End Class

Public Class DynamicGridRowDefinition
    Inherits FrameworkElement

    Friend Class MinHeightWhenVisible
        Implements IValueConverter

        Private ReadOnly MinHeight As Double

        Public Sub New(minHeight As Double)
            Me.MinHeight = minHeight
        End Sub

        Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As Globalization.CultureInfo) As Object Implements IValueConverter.Convert
            ' Only Visible returns the stored MinHeight. Hidden and Collapsed give 0, so a row
            ' with MinHeight 40 can close to nothing.
            Return If(Visibility.Visible.Equals(value), MinHeight, 0.0)
        End Function

        Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As Globalization.CultureInfo) As Object Implements IValueConverter.ConvertBack
            Throw New NotSupportedException
        End Function
    End Class
End Class

''' <summary>A line across the grid with an optional title above it.</summary>
Public Class DynamicHLine
    Inherits HeaderedContentControl

    Public Property Text As String
        Get
            ' A Header that is not a string reads as Nothing here.
            Return TryCast(Header, String)
        End Get
        Set(value As String)
            Header = value
        End Set
    End Property

    Public Sub New()
        Content = New Separator
    End Sub
End Class

''' <summary>A field with its label: the literal named LabelFor, or that name where there is none.</summary>
Public Class DynamicLabel
    Inherits HeaderedContentControl

    Private _LabelFor As String

    Public Property LabelFor As String
        Get
            Return _LabelFor
        End Get
        Set(value As String)
            _LabelFor = value
            ' The label is looked up again on every set. A name with no literal shows as the name
            ' itself.
            Header = If(Common.Language.Literals.ResourceManager.GetString(value), value)
        End Set
    End Property
End Class

Public Class DynamicGroupBox
    Inherits GroupBox
End Class

Namespace Controls

    ''' <summary>Edits a font: its family, bold, italic and capitals.</summary>
    Public Class FontOptions
        Inherits UserControl

        Public Shared ReadOnly ValueProperty As DependencyProperty = DependencyProperty.Register("Value", GetType(IFontProperties), GetType(FontOptions), New FrameworkPropertyMetadata(Nothing, FrameworkPropertyMetadataOptions.BindsTwoWayByDefault))

        Public Property Value As IFontProperties
            Get
                Return CType(GetValue(ValueProperty), IFontProperties)
            End Get
            Set(value As IFontProperties)
                SetValue(ValueProperty, value)
            End Set
        End Property

        Public Sub New()
            Dim panel As New StackPanel
            ' The installed font family names are sorted once, when the control is built.
            Dim fontNames As New ComboBox With {.ItemsSource = Fonts.SystemFontFamilies.Select(Function(f) f.Source).OrderBy(Function(f) f).ToList}
            ' The path goes through Value with the control as its source, so replacing Value
            ' rebinds the selection. A FontName that is not in the list shows no selected item.
            fontNames.SetBinding(ComboBox.SelectedItemProperty, New Binding("Value.FontName") With {.Source = Me})
            panel.Children.Add(New Label With {.Content = Common.Language.Literals.FontColon})
            panel.Children.Add(fontNames)
            ' The three check boxes show the property names themselves as captions.
            For Each name As String In {NameOf(IFontProperties.IsBold), NameOf(IFontProperties.IsItalic), NameOf(IFontProperties.AllCapitals)}
                Dim check As New CheckBox With {.Content = name}
                ' Each box binds to the property of Value with the same name, so renaming a
                ' property in IFontProperties changes both its caption and its path.
                check.SetBinding(CheckBox.IsCheckedProperty, New Binding("Value." & name) With {.Source = Me})
                panel.Children.Add(check)
            Next
            Content = panel
        End Sub
    End Class

End Namespace
