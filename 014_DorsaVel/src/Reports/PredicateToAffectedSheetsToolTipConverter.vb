' Builds the tooltip text saying which sheets of a report a filter applies to, from the report and
' a list of sheet Guids.
Imports ValmeZo

Namespace Reports
    Public Class PredicateToAffectedSheetsToolTipConverter
        Implements System.Windows.Data.IMultiValueConverter

        Public Function Convert(values() As Object, targetType As Type, parameter As Object, culture As Globalization.CultureInfo) As Object Implements System.Windows.Data.IMultiValueConverter.Convert
            Dim report = TryCast(values(0), ICommonReport)
            Dim sheets = TryCast(values(1), IEnumerable(Of String))

            ' No report gives no tooltip; a missing list means all sheets, an empty list means
            ' none, one Guid gives that sheet's name, and several give their names joined by
            ' commas, e.g. two Guids resolving to Sales and Costs produce the multi-sheet message
            ' with "Sales, Costs".
            If report Is Nothing Then
                Return Nothing
            ElseIf sheets Is Nothing Then
                Return Language.Literals.ThisFilterAppliesAllSheets
            ElseIf sheets.Count = 0 Then
                Return Language.Literals.ThisFilterDoesNotApplyAnySheet
            ElseIf sheets.Count = 1 Then
                Return String.Format(Language.Literals.ThisFilterAppliesOnlyThisSheetColonParameter, report.SheetNameFromGuid(sheets.Single))
            Else
                Return String.Format(Language.Literals.ThisFilterAppliesToTheFollowingSheetsColonParameter, String.Join(", ", sheets.Select(Function(sheetGuid As String) report.SheetNameFromGuid(sheetGuid))))
            End If
        End Function

        Public Function ConvertBack(value As Object, targetTypes() As Type, parameter As Object, culture As Globalization.CultureInfo) As Object() Implements System.Windows.Data.IMultiValueConverter.ConvertBack
            Throw New NotImplementedException()
        End Function
    End Class
End Namespace
