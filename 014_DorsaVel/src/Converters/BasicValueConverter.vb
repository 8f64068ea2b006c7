' WPF converters for data binding. Single-value converters turn enums, image types and expressions
' into image sources or serialized text. One multi-value converter reads a hyperlink value from a
' grid row. A markup extension hands out a single cached instance for each converter type. Most
' converters return Nothing for input of the wrong type instead of throwing, and most are one-way,
' with ConvertBack throwing NotImplementedException.
Imports System.Collections.Concurrent
Imports System.Windows.Data
Imports System.Windows.Markup
Imports System.Windows.Media.Imaging
Imports DevExpress.Xpf.Grid
Imports ValmeZo
Imports Sydadex.Sql
Imports DorsaVel.Reports

Namespace Converters

#Region " IValueConverter "
Public Class EnumToImageSourceConverter
    Implements IValueConverter
    ''' <summary>
    ''' A value that is not an enum fails the assignment and ends in the Catch, giving Nothing. Any
    ''' parameter other than 16 or 24, including Nothing, selects the 32 image.
    ''' </summary>
    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As Globalization.CultureInfo) As Object Implements IValueConverter.Convert
        Try
            Dim e As System.Enum = value
            Select Case parameter
                Case 16 : Return e.Image16
                Case 24 : Return e.Image24
                Case Else : Return e.Image32
            End Select
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As Globalization.CultureInfo) As Object Implements IValueConverter.ConvertBack
        Throw New NotImplementedException()
    End Function
End Class

Public Class ImageBytesToImageSourceConverter
    Implements IValueConverter
    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As Globalization.CultureInfo) As Object Implements IValueConverter.Convert
        ' Two-way: ConvertBack turns a BitmapImage back into image bytes and gives Nothing for
        ' anything else.
        Return If(TypeOf value Is IImageBytes, DirectCast(value, IImageBytes).ToImageSource, Nothing)
    End Function
    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As Globalization.CultureInfo) As Object Implements IValueConverter.ConvertBack
        Return TryCast(value, BitmapImage)?.ToImageBytes
    End Function
End Class

Public Class Images32ToBitmapImageConverter
    Implements IValueConverter
    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As Globalization.CultureInfo) As Object Implements IValueConverter.Convert
        Return If(TypeOf value Is Images32, CType(value, Images32).ToBitmapImage, Nothing)
    End Function
    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As Globalization.CultureInfo) As Object Implements IValueConverter.ConvertBack
        Throw New NotImplementedException()
    End Function
End Class

Public Class Images16ToBitmapImageConverter
    Implements IValueConverter
    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As Globalization.CultureInfo) As Object Implements IValueConverter.Convert
        Return If(TypeOf value Is Images16, CType(value, Images16).ToBitmapImage, Nothing)
    End Function
    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As Globalization.CultureInfo) As Object Implements IValueConverter.ConvertBack
        Throw New NotImplementedException()
    End Function
End Class

Public Class SydadexExpressionToBitmapImageConverter
    Implements IValueConverter
    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As Globalization.CultureInfo) As Object Implements IValueConverter.Convert
        ' Shows the expression's Icon. Other values give Nothing.
        Return If(TypeOf value Is SydadexExpression, CType(value, SydadexExpression).Icon, Nothing)
    End Function
    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As Globalization.CultureInfo) As Object Implements IValueConverter.ConvertBack
        Throw New NotImplementedException()
    End Function
End Class

Public Class SydadexSerializeConverter
    Implements IValueConverter
    ''' <summary>
    ''' Nothing stays Nothing. When the parameter equals SerializationModes.OneLine, the text is
    ''' passed through EnUnaLinea.
    ''' </summary>
    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As Globalization.CultureInfo) As Object Implements IValueConverter.Convert
        If value Is Nothing Then Return Nothing
        Dim s = Sydadex.Sql.ExtensionesDeObject.SydadexSerialize(value)
        If SerializationModes.OneLine.IsEqual(parameter) Then s = s.EnUnaLinea
        Return s
    End Function
    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As Globalization.CultureInfo) As Object Implements IValueConverter.ConvertBack
        ' Deserialization runs inside [Try], so text that cannot be parsed returns Nothing to the
        ' source instead of throwing.
        Return If(TypeOf value Is String, [Try](Of Object)(Function() CStr(value).SydadexDeserialize, Nothing), Nothing)
    End Function
End Class
#End Region

#Region " IMultiValueConverter "
Public Class CellDataFindHyperlinkConverter
    Implements IMultiValueConverter
    ''' <summary>
    ''' Shared so it can be used outside a binding. It reads the column's hyperlink alias if one is
    ''' defined, otherwise the column's own alias. DBNull gives Nothing and any other value gives
    ''' its string. For example, HyperlinkColumnAlias "Url" with row value "a" returns "a".
    ''' </summary>
    Public Shared Function HyperlinkFromCellData(cellData As GridCellData, row As DataRowView) As Object
        Dim colvw = CType(cellData.Column, SydadexGridColumn).ColumnaViewModel
        Dim value As Object = Nothing
        If colvw.HasHyperlinkFieldDefined Then
            value = row(colvw.HyperlinkColumnAlias)
        Else
            value = row(colvw.AliasInterno)
        End If
        Return If(value Is DBNull.Value, Nothing, value?.ToString)
    End Function
    Public Function Convert(value() As Object, targetType As Type, parameter As Object, culture As Globalization.CultureInfo) As Object Implements IMultiValueConverter.Convert
        Try
            ' The first binding must give the GridCellData and the last the DataRowView. Any other
            ' shape, or a column that is not an SydadexGridColumn, ends in the Catch and gives
            ' Nothing.
            Return HyperlinkFromCellData(CType(value.First, GridCellData), value.Last)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Public Function ConvertBack(value As Object, targetTypes() As Type, parameter As Object, culture As Globalization.CultureInfo) As Object() Implements IMultiValueConverter.ConvertBack
        Throw New NotImplementedException()
    End Function
End Class
#End Region

Public Class ConverterHandlerExtension
    Inherits MarkupExtension

    ''' <summary>
    ''' One instance per converter type, shared by every binding that uses it, so any state a
    ''' converter holds is shared as well.
    ''' </summary>
    Private Shared Converters As New ConcurrentDictionary(Of Type, Object)
    Private ReadOnly ConverterType As Type
    Private Shared Function [Get](converterType As Type) As Object
        Try
            ' GetOrAdd may run the factory more than once in a race, but only one instance is
            ' stored. A failure is wrapped with the type's name.
            Return Converters.GetOrAdd(converterType, Function(t) NewConverter(converterType))
        Catch ex As Exception
            Throw New SydadexException(String.Format(Language.Literals.ErrorGettingParameter, converterType?.Name), ex)
        End Try
    End Function
    Private Shared Function [Get](Of T)() As T
        Return [Get](GetType(T))
    End Function
    ''' <summary>
    ''' Typed access for code. The constraint keeps T to converter classes.
    ''' </summary>
    Public Shared Function GetValueConverter(Of T As {Class, IValueConverter})() As T
        Return [Get](Of T)()
    End Function
    Public Shared Function GetMultiValueConverter(Of T As {Class, IMultiValueConverter})() As T
        Return [Get](Of T)()
    End Function
    ''' <summary>
    ''' Public and non-public parameterless constructors are both accepted. A type without one fails
    ''' here, and [Get] reports the failure as SydadexException.
    ''' </summary>
    Private Shared Function NewConverter(type As Type) As Object
        '' Obtengo el constructor sin parametros
        Dim constr = type.GetConstructor(Reflection.BindingFlags.Instance Or
                                             Reflection.BindingFlags.NonPublic Or
                                             Reflection.BindingFlags.Public, Nothing, Type.EmptyTypes, Nothing)
        Return constr.Invoke({})
    End Function

    ''' <summary>
    ''' The converter type is passed as the extension's argument. ProvideValue returns the cached
    ''' instance for it.
    ''' </summary>
    Public Sub New(t As Type)
        MyBase.New
        Me.ConverterType = t
    End Sub

    Public Overrides Function ProvideValue(serviceProvider As IServiceProvider) As Object
        Return [Get](ConverterType)
    End Function
End Class

''' <summary>
''' Returns the value unchanged in both directions.
''' </summary>
Public Class DebugBindingObjectConverter
    Implements IValueConverter
    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As Globalization.CultureInfo) As Object Implements IValueConverter.Convert
        Return value
    End Function
    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As Globalization.CultureInfo) As Object Implements IValueConverter.ConvertBack
        Return value
    End Function
End Class

End Namespace
