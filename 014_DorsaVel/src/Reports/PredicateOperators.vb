' Supplies the fixed, ordered list of comparison operators for building a filter. Each entry pairs
' an OperatorType with its Description text. Nothing entries sit between groups of operators, so
' any caller that walks the list must allow for empty slots.
Imports ValmeZo
Imports Sydadex.Sql

Imports OperatorType = Sydadex.Sql.OperatorType

Namespace Reports
''' <summary>
'''  Operators list for EditorConsulta and PanelParameters
''' </summary>
Public Class PredicateOperators

#Region " Filter operators "

    ''' <summary>
    ''' Private, so the class is used only through its shared property.
    ''' </summary>
    Private Sub New()
    End Sub

    Public Shared ReadOnly Property Operators() As IEnumerable(Of EnumItem(Of OperatorType))
        Get
            ' Each call builds a new array, and the entries come back in the order written here.
            Dim ctor As Func(Of OperatorType, EnumItem(Of OperatorType)) = Function(t) New EnumItem(Of OperatorType)(t, t.Description)
            Return {
                    ctor(OperatorType.Equals),
                    ctor(OperatorType.Different),
                    ctor(OperatorType.Less),
                    ctor(OperatorType.LessOrEqual),
                    Nothing,
                    ctor(OperatorType.More),
                    ctor(OperatorType.MoreOrEqual),
                    ctor(OperatorType.Between),
                    ctor(OperatorType.InList),
                    ctor(OperatorType.Exists),
                    Nothing,
                    ctor(OperatorType.Starts),
                    ctor(OperatorType.Ends),
                    ctor(OperatorType.Contains),
                    ctor(OperatorType.NotStarts),
                    ctor(OperatorType.NotEnds),
                    ctor(OperatorType.NotContains),
                    ctor(OperatorType.IsNull),
                    ctor(OperatorType.IsNotNull),
                    Nothing,
                    ctor(OperatorType.Today),
                    ctor(OperatorType.Yesterday),
                    Nothing,
                    ctor(OperatorType.ThisYear),
                    ctor(OperatorType.PreviousYear),
                    ctor(OperatorType.ThisMonth),
                    ctor(OperatorType.PreviousMonth)
            }
        End Get
    End Property
#End Region

End Class
End Namespace
