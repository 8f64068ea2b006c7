Imports System.Runtime.CompilerServices

Partial Public Module ExtensionesDeTiposOperador
    ''' <summary>
    ''' The operators that compare with a list of values, and so take any number of operands.
    ''' </summary>
    <Extension()> Public Function EsLista(op As OperatorType) As Boolean
        Return op = OperatorType.In Or
               op = OperatorType.InList Or
               op = OperatorType.OutOfTheList
    End Function
End Module
