Imports System.Runtime.CompilerServices

''' <summary>
''' The kind of a business item of a catalog (as BusinessItemTypeJs names them): a folder has no
''' definition, a filter is defined by a predicate, a measure is aggregated (by its aggregation
''' function or by its definition), and any other item is a dimension.
''' </summary>
Public Module ExtensionesDeBusinessItemKind
    <Extension>
    Public Function EsCarpeta(bi As IBusinessItem) As Boolean
        Dim item = TryCast(bi, ICommonBusinessItem)
        Return item IsNot Nothing AndAlso item.Definition Is Nothing
    End Function

    <Extension>
    Public Function EsFiltro(bi As IBusinessItem) As Boolean
        Dim item = TryCast(bi, ICommonBusinessItem)
        Return item?.Definition IsNot Nothing AndAlso item.Definition.IsPredicate
    End Function

    <Extension>
    Public Function EsIndicador(bi As IBusinessItem) As Boolean
        Dim item = TryCast(bi, ICommonBusinessItem)
        If item Is Nothing OrElse bi.EsCarpeta OrElse bi.EsFiltro Then Return False
        If item.AggregationFunction <> AggregationTypes.Default AndAlso item.AggregationFunction <> AggregationTypes.None Then Return True
        Return item.AggregationFunction = AggregationTypes.Default AndAlso item.Definition.IsMeasure
    End Function

    <Extension>
    Public Function EsDimension(bi As IBusinessItem) As Boolean
        Return TypeOf bi Is ICommonBusinessItem AndAlso Not bi.EsCarpeta AndAlso Not bi.EsFiltro AndAlso Not bi.EsIndicador
    End Function

    ''' <summary>
    ''' The item as Sydadex SQL names it whatever its name: its Guid in brackets.
    ''' </summary>
    <Extension>
    Public Function NameWithGuid(bi As IBusinessItem) As String
        Return $"[{bi.Guid}]"
    End Function

    ''' <summary>
    ''' The variables (@NAME) the item's definition uses.
    ''' </summary>
    <Extension>
    Public Function SqlVariables(bi As ICommonBusinessItem) As IEnumerable(Of String)
        Return bi.Definition.SqlVariables
    End Function
End Module
