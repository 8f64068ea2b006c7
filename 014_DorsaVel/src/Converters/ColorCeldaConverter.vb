' Multi-binding converter that paints a DataGrid cell gray when its DataRow holds null for that
' cell's column. Otherwise it returns the system AppWorkspace brush. values(0) must be the
' DataGridCell and values(1) its row item, in that order.
Imports System.Data
Imports System.Globalization
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Data
Imports System.Windows.Media

Namespace Converters
Public Class ColorCeldaConverter
    Implements IMultiValueConverter

    Public Function Convert(values() As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IMultiValueConverter.Convert
        ' Row items that are not DataRows, including null, skip the check and get the default
        ' brush.
        If values(1) IsNot Nothing AndAlso TypeOf values(1) Is DataRow Then
            Dim celda = CType(values(0), DataGridCell)
            Dim dr = CType(values(1), DataRow)
            ' SortMemberPath is used as the DataRow column name, so each grid column must set it
            ' to the exact field name, or the IsNull lookup fails.
            Dim column As String = celda.Column.SortMemberPath
            If dr.IsNull(column) Then Return New SolidColorBrush(Colors.Gray)
        End If
        Return SystemColors.AppWorkspaceBrush
    End Function

    Public Function ConvertBack(value As Object, targetTypes() As Type, parameter As Object, culture As CultureInfo) As Object() Implements IMultiValueConverter.ConvertBack
        Throw New NotImplementedException()
    End Function
End Class
End Namespace
