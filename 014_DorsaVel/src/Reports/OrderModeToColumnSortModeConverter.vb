' Translates between OrderMode and the grid's ColumnSortOrder in both directions, so a grid
' column's sort indicator can bind to an OrderMode value.
Imports System.Globalization
Imports System.Windows.Data
Imports ValmeZo
Imports DevExpress.Data

Namespace Reports
Public Class OrderModeToColumnSortModeConverter
	Implements IValueConverter

	Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
		Select Case CType(value, OrderMode)
			Case OrderMode.Ascending
				Return ColumnSortOrder.Ascending
			Case OrderMode.Descending
				Return ColumnSortOrder.Descending
			' Every value other than Ascending or Descending maps to None, so only those two
			' survive a round trip through Convert and ConvertBack.
			Case Else
				Return ColumnSortOrder.None
		End Select
	End Function
	Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
		Select Case CType(value, ColumnSortOrder)
			Case ColumnSortOrder.Ascending
				Return OrderMode.Ascending
			Case ColumnSortOrder.Descending
				Return OrderMode.Descending
			Case Else
				Return OrderMode.None
		End Select
	End Function

End Class
End Namespace
