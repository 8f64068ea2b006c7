Imports System.Runtime.CompilerServices
Imports ValmeZo
Imports DevExpress.Data

''' <summary>
''' A column's aggregation as the total a grid shows for it.
''' </summary>
Public Module ExtensionesDeAggregationTypes

    ''' <summary>
    ''' Maps the five aggregations a grid can total. Any other AggregationTypes value gets
    ''' SummaryItemType.None, so that column shows no total.
    ''' </summary>
    <Extension>
    Public Function DevExpressSummaryItemType(aggregation As AggregationTypes) As SummaryItemType
        Select Case aggregation
            Case AggregationTypes.Sum : Return SummaryItemType.Sum
            Case AggregationTypes.Min : Return SummaryItemType.Min
            Case AggregationTypes.Max : Return SummaryItemType.Max
            Case AggregationTypes.Count : Return SummaryItemType.Count
            Case AggregationTypes.Avg : Return SummaryItemType.Average
            Case Else : Return SummaryItemType.None
        End Select
    End Function

End Module
