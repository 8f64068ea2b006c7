''' <summary>
''' Helpers of expressions, called by this module's name.
''' </summary>
Public Module ExtensionesDeExpression
    ''' <summary>
    ''' The expression a variable stands for among the variables.
    ''' </summary>
    Public Function VariableExpression(expression As IExpression, variables As ISydadexDictionary(Of String, IExpression)) As IExpression
        Return Sydadex.Sql.ExtensionesDeIExpression.VariableExpression(expression, variables)
    End Function
End Module
