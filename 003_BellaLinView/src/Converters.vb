Imports BellaLin.View
Imports System.Globalization
Imports System.Runtime.CompilerServices
Imports System.Windows.Data
Imports System.Windows.Media

''' <summary>
''' Column formats as composite format patterns, as grids and schedulers show them, and the
''' texts the views build.
''' </summary>
Public Module ExtensionesDeFormato

    ''' <summary>
    ''' "N2" gives "{0:N2}"; a format that already is a pattern stays as it is, and none gives "{0}".
    ''' </summary>
    <Extension>
    Public Function DisplayFormatToFormatPattern(format As String) As String
        If String.IsNullOrEmpty(format) Then Return "{0}"
        If format.Contains("{0") Then Return format
        Return "{0:" & format & "}"
    End Function

    ''' <summary>
    ''' A colour of its own for each text, made from the text's hash code.
    ''' </summary>
    <Extension>
    Public Function ToColorFromHashCode(text As String) As Color
        Dim hash = text.GetHashCode
        Return Color.FromRgb(CByte((hash >> 16) And &HFF), CByte((hash >> 8) And &HFF), CByte(hash And &HFF))
    End Function

    ''' <summary>
    ''' The text followed by count empty lines.
    ''' </summary>
    <Extension>
    Public Function EmptyLine(text As String, count As Integer) As String
        Return text & String.Concat(Enumerable.Repeat(Environment.NewLine, count))
    End Function

End Module

Namespace Global.DorsaVel.Converters

    ''' <summary>
    ''' A column's format as the display pattern of a grid's total.
    ''' </summary>
    Public Class DisplayFormatToFormatPatternConverter
        Implements IValueConverter

        Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
            Return TryCast(value, String).DisplayFormatToFormatPattern
        End Function

        Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
            Throw New NotSupportedException()
        End Function
    End Class

    Public Class InverseBooleanConverter
        Implements IValueConverter

        Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
            Return Not CBool(value)
        End Function

        Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
            Return Not CBool(value)
        End Function
    End Class

    ''' <summary>
    ''' True when the value equals the parameter; checking it gives the parameter back.
    ''' </summary>
    Public Class AreEqualConverter
        Implements IValueConverter

        Public Shared ReadOnly Property Singleton As New AreEqualConverter

        Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
            Return Equals(value, parameter)
        End Function

        Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
            Return If(CBool(value), parameter, Binding.DoNothing)
        End Function
    End Class

End Namespace
