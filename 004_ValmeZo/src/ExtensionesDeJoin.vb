Imports System.Runtime.CompilerServices

Public Module ExtensionesDeJoin
    ''' <summary>
    ''' Checks the join in the database: every row of the table that must find its partner (the
    ''' second one in a right join, the first one otherwise) does find one through the join's
    ''' columns, or its predicate when it names no columns. Rows without a partner give a warning
    ''' with their number; a query that fails gives an error. The duration is in seconds.
    ''' </summary>
    <Extension>
    Public Function Check(join As JoinBase, ds As IDataSource) As JoinVerification
        Dim watch = Stopwatch.StartNew
        Try
            Dim sql = join.VerificationSql
            Dim orphans = Convert.ToInt64(ds.ExecuteSelect(sql).Rows(0)(0))
            Dim seconds = watch.Elapsed.TotalSeconds
            If orphans = 0 Then Return New JoinVerification(Language.Literals.ThisJoinHasReferentialIntegrityInDatabase, ExecutionResultType.Correct, seconds)
            Return New JoinVerification($"{Language.Literals.NumberOfRecordsColon} {orphans}", ExecutionResultType.Warning, seconds)
        Catch ex As Exception
            Return New JoinVerification($"{Language.Literals.ThereIsSomeErrorInTheJoinDefinition}{Environment.NewLine}{ex.Message}", ExecutionResultType.Error, watch.Elapsed.TotalSeconds)
        End Try
    End Function

    ''' <summary>The SELECT that Check runs: how many rows of the table that must find a partner find none.</summary>
    <Extension>
    Public Function VerificationSql(join As JoinBase) As String
        Dim right = join.JoinType = JoinType.RightJoin
        Dim source = DirectCast(If(right, join.Table2, join.Table1), ICommonTable)
        Dim target = DirectCast(If(right, join.Table1, join.Table2), ICommonTable)
        Dim sourceAlias = If(right, join.TableAlias2, join.TableAlias1).EncorchetaSiToca
        Dim targetAlias = If(right, join.TableAlias1, join.TableAlias2).EncorchetaSiToca
        Dim sourceColumns = If(right, join.UsingColumnsTable2, join.UsingColumnsTable1)
        Dim targetColumns = If(right, join.UsingColumnsTable1, join.UsingColumnsTable2)
        Dim condition As String
        If sourceColumns IsNot Nothing AndAlso sourceColumns.Any Then
            condition = String.Join(" AND ", sourceColumns.Zip(targetColumns, Function(s, t) $"{sourceAlias}.{s.EncorchetaSiToca} = {targetAlias}.{t.EncorchetaSiToca}"))
        Else
            condition = join.Predicate.SydadexSql
        End If
        Return $"SELECT COUNT(*) FROM {source.TableName} AS {sourceAlias} WHERE NOT EXISTS (SELECT 1 FROM {target.TableName} AS {targetAlias} WHERE {condition})"
    End Function
End Module
