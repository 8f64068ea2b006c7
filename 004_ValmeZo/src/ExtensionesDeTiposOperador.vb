' Classifies OperatorType values into groups and maps each operator to a text pattern and a
' localized description. The group tests feed MinimoSubInstrucciones, and its counts match the
' placeholders in Pattern: {0} is the operand, {1} the value or list and {2} the second Between
' bound. So Between needs two values, IsNull, IsNotNull and NoInstruction need none, and the rest
' need one. Adding an enum member needs a Pattern case, or Pattern throws; Description falls back
' to the member's name.
Imports System.Runtime.CompilerServices
Imports Sydadex.Sql
Imports ValmeZo.Language

<Extension()>
Partial Public Module ExtensionesDeTiposOperador

    ''' <summary>
    ''' Equality tests only; every other comparison, list or pattern operator returns False.
    ''' </summary>
    <Extension()> Public Function EsSimple(op As OperatorType) As Boolean

        Return op = OperatorType.Equals Or
               op = OperatorType.NotEquals

    End Function

    ''' <summary>
    ''' True for That, ThatNot, InSubcquery and NotInSubquery.
    ''' </summary>
    <Extension()> Public Function EsEspecial(op As OperatorType) As Boolean

        Return op.EsQue Or
               op.EsSubConsulta

    End Function

    <Extension()> Public Function EsQue(op As OperatorType) As Boolean

        Return op = OperatorType.That Or
               op = OperatorType.ThatNot

    End Function

    <Extension()> Public Function EsSubConsulta(op As OperatorType) As Boolean

        Return op = OperatorType.InSubcquery Or
               op = OperatorType.NotInSubquery

    End Function

    <Extension()> Public Function EsEntre(op As OperatorType) As Boolean

        Return op = OperatorType.Between

    End Function

    ''' <summary>
    ''' These are exactly the operators whose patterns use only {0}.
    ''' </summary>
    <Extension()> Public Function EsSinInstrucciones(op As OperatorType) As Boolean

        Return op = OperatorType.IsNull Or
               op = OperatorType.IsNotNull Or
               op = OperatorType.NoInstruction

    End Function

    ''' <summary>
    ''' Only the negation of EsLista; any operator that EsLista rejects has a maximum count.
    ''' </summary>
    <Extension()> Public Function TieneMaximoDeInstrucciones(op As OperatorType) As Boolean

        Return Not op.EsLista
    End Function

    <Extension()> Public Function MinimoSubInstrucciones(op As OperatorType) As Integer

        ' Between is checked first, though it is not a no-instruction operator, so the order does
        ' not change results.
        If op.EsEntre Then
            Return 2
        ElseIf op.EsSinInstrucciones Then
            Return 0
        Else
            Return 1
        End If
    End Function

    ''' <summary>
    ''' Placeholders are numbered from zero; filled with x, 1 and 5, the Between pattern yields x
    ''' BETWEEN 1 AND 5.
    ''' </summary>
    <Extension()> Public Function Pattern(op As OperatorType) As String

        Select Case op
            Case OperatorType.NotEquals
                Return "{0} <> {1}"
            Case OperatorType.Equals
                Return "{0} = {1}"
            Case OperatorType.GreaterThanOrEqualTo
                Return "{0} >= {1}"
            Case OperatorType.GreaterThan
                Return "{0} > {1}"
            Case OperatorType.LessThanOrEqualTo
                Return "{0} <= {1}"
            Case OperatorType.LessThan
                Return "{0} < {1}"
            Case OperatorType.LikePattern
                Return "{0} LIKE {1}"
            Case OperatorType.NotLikePattern
                ' Negated forms put NOT before the whole expression, as in NOT x LIKE 'a%',
                ' instead of between operand and keyword.
                Return "NOT {0} LIKE {1}"
            Case OperatorType.IsNotNull
                Return "{0} IS NOT NULL"
            Case OperatorType.IsNull
                Return "{0} IS NULL"
            ' List and subquery membership produce the same IN text from this method.
            Case OperatorType.InList, OperatorType.InSubcquery
                Return "{0} IN ({1})"
            Case OperatorType.OutOfTheList, OperatorType.NotInSubquery
                Return "NOT {0} IN ({1})"
            Case OperatorType.Between
                Return "{0} BETWEEN {1} AND {2}"
            Case OperatorType.That
                Return "{0} THAT ({1})"
            Case OperatorType.ThatNot
                Return "NOT {0} THAT ({1})"
            Case OperatorType.Contains
                Return "{0} CONTAINS ({1})"
            Case OperatorType.NotContains
                Return "NOT {0} CONTAINS ({1})"
            Case OperatorType.StartsWith
                Return "{0} STARTS WITH ({1})"
            Case OperatorType.NotStartsWith
                Return "NOT {0} STARTS WITH ({1})"
            Case OperatorType.EndsWith
                Return "{0} ENDS WITH ({1})"
            Case OperatorType.NotEndsWith
                Return "NOT {0} ENDS WITH ({1})"
            ' The bare operand, matching the zero minimum in MinimoSubInstrucciones.
            Case OperatorType.NoInstruction
                Return "{0}"
            Case Else
                ' Unlisted members throw NotImplementedException, so every new OperatorType needs
                ' a case here.
                Throw New System.NotImplementedException
        End Select

    End Function

    ''' <summary>
    ''' Maps each operator to its text from Literals; unlike Pattern, it does not throw for an
    ''' unlisted member.
    ''' </summary>
    <Extension()> Public Function Description(op As OperatorType) As String

        Select Case op
            Case OperatorType.Equals
                Return Literals.Equal
            Case OperatorType.InList
                Return Literals.InTheList
            Case OperatorType.NotEquals
                Return Literals.Distinct
            Case OperatorType.OutOfTheList
                Return Literals.OutOfTheList
            Case OperatorType.LessThan
                Return Literals.LessThan
            Case OperatorType.GreaterThan
                Return Literals.GreaterThan
            Case OperatorType.LessThanOrEqualTo
                Return Literals.LessThanOrEqualTo
            Case OperatorType.GreaterThanOrEqualTo
                Return Literals.GreaterThanOrEqualTo
            Case OperatorType.Between
                Return Literals.Between
            Case OperatorType.Contains
                Return Literals.Contains
            Case OperatorType.NotContains
                Return Literals.NotContains
            Case OperatorType.StartsWith
                Return Literals.StartsWith
            Case OperatorType.NotStartsWith
                Return Literals.NotStartsWith
            Case OperatorType.EndsWith
                Return Literals.EndsWith
            Case OperatorType.NotEndsWith
                Return Literals.NotEndsWith
            Case OperatorType.LikePattern
                Return Literals.LikePattern
            Case OperatorType.NotLikePattern
                Return Literals.NotLikePattern
            Case OperatorType.IsNull
                Return Literals.IsNull
            Case OperatorType.IsNotNull
                Return Literals.IsNotNull
            Case OperatorType.That
                Return Literals.That
            Case OperatorType.ThatNot
                Return Literals.ThatNot
            Case OperatorType.InSubcquery
                Return Literals.InSubQuery
            Case OperatorType.NotInSubquery
                Return Literals.NotInSubquery
            Case Else
                ' NoInstruction and any other unlisted member come back as their enum name, e.g.
                ' "NoInstruction".
                Return op.ToString
        End Select

    End Function

End Module
