' Extension methods that move an Excel table column and keep its XML mapping and AutoFilter, plus
' helpers that read a column's filter and apply it again. MoverA saves the map, XPath and filter,
' cuts the cells into a newly inserted column, binds that column again, restores the filter
' through ReestablecerFiltro and deletes the old column.
Imports Microsoft.Office.Interop.Excel
Imports System.Runtime.CompilerServices

Imports ValmeZo
Imports ValmeZo.Language
Module ExtensionesDeListColumn


	<Extension>
	Public Sub MoverA(lc As ListColumn, posicion As Int32)

		' posicion is zero-based, while ListColumns.Add takes a one-based position, so 0 inserts
		' the new column first.
		Dim newColumn As ListColumn = lc.ListObject().ListColumns.Add(posicion + 1)
		Dim MyXmlMap As XmlMap = lc.XPath.Map
		Dim myXPath As String = lc.XPath.Value()
		Dim filter As Filter = lc.Filtro()
		lc.XPath.Clear()
		lc.Range.Cut(newColumn.Range.PrimeraCelda)
		newColumn.XPath.SetValue(MyXmlMap, myXPath)
		newColumn.ReestablecerFiltro(filter)
		lc.Delete()
	End Sub

	<Extension>
	Public Function Filtro(lc As ListColumn) As Filter
		Try
			Return lc.ListObject().AutoFilter.Filters(lc.Index)
		Catch ex As Exception
			Return Nothing
		End Try

	End Function

	<Extension>
	Public Function ListObject(lc As ListColumn) As ListObject
		Return lc.Range.ListObject
	End Function

	<Extension>
	Public Sub ReestablecerFiltro(lc As ListColumn, f As Filter)
		If f IsNot Nothing Then
			Try
				Dim value1
				Try
					value1 = f.Criteria1
					' A criterion such as "=Madrid" under operator 0 or xlFilterValues becomes the
					' one-item array {"Madrid"} before it is applied again.
					If TypeOf value1 Is String AndAlso value1.ToString.StartsWith("=") AndAlso (f.Operator = 0 OrElse f.Operator = XlAutoFilterOperator.xlFilterValues) Then value1 = New String() {value1.ToString.Substring(1)}
				Catch
					value1 = Nothing
				End Try
				Dim value2
				Try
					value2 = f.Criteria2
				Catch
					value2 = Nothing
				End Try
				Dim operador As XlAutoFilterOperator
				Try
					operador = f.Operator
					If operador = 0 Then operador = XlAutoFilterOperator.xlFilterValues ' solo en el caso de que el valor no esté asignado
				Catch
					' If the operator can't be read, the filter is not applied again and no
					' warning is shown.
					Return
				End Try

				lc.Range.AutoFilter(lc.Index, value1, operador, value2, True)
			Catch ex As Exception
				UserInteraction.BoxWarning(String.Format(Literals.CouldNotReestablishTheFilterThatThereWasInTheCoulumnParameter, lc.Name))
			End Try
		End If

	End Sub

End Module
