Imports System.Runtime.CompilerServices
Imports ValmeZo

''' <summary>
''' Images of data types, expressions and business items in trees and lists. The tree ships one
''' plain field image for all of them.
''' </summary>
Public Module ExtensionesDeIconos
    Private Const FieldImage = "/Resources/img/16x16/db_field.png"

    <Extension>
    Public Function Icon(type As SqlDbType) As ImageSource
        Return Recursos.BitmapImage(FieldImage)
    End Function

    <Extension>
    Public Function Icon(expression As ExpressionFilterable) As ImageSource
        Return Recursos.BitmapImage(FieldImage)
    End Function

    <Extension>
    Public Function Icon(expression As SydadexExpression) As ImageSource
        Return Recursos.BitmapImage(FieldImage)
    End Function

    <Extension>
    Public Function Icono(item As ICommonBusinessItem) As ImageSource
        Return Recursos.BitmapImage(FieldImage)
    End Function
End Module
