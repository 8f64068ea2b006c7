Imports System.Runtime.CompilerServices
Imports BellaLin.Models
Imports DevExpress.Xpf.PivotGrid

''' <summary>
''' The panel's places of the pivot table's totals, as the pivot grid names them.
''' </summary>
Public Module PivotTableTotalsLocations

    <Extension>
    Public Function ToFieldRowTotalsLocation(location As PivotTableRowTotalsLocation) As FieldRowTotalsLocation
        ' Near and Tree map to their namesakes; any other value, including one outside the enum,
        ' falls through to Far.
        Select Case location
            Case PivotTableRowTotalsLocation.Near : Return FieldRowTotalsLocation.Near
            Case PivotTableRowTotalsLocation.Tree : Return FieldRowTotalsLocation.Tree
            Case Else : Return FieldRowTotalsLocation.Far
        End Select
    End Function

    <Extension>
    Public Function ToFieldColumnTotalsLocation(location As PivotTableColumnTotalsLocation) As FieldColumnTotalsLocation
        ' Only Near maps to Near; every other value of the column location becomes Far.
        Return If(location = PivotTableColumnTotalsLocation.Near, FieldColumnTotalsLocation.Near, FieldColumnTotalsLocation.Far)
    End Function

End Module
