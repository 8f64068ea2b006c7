' Helpers for ISydadexConsulta queries: reading their SQL text, tags and columns, turning them
' into an IInstruccion, running them and choosing the data source. To execute, the EngineContext
' first binds values into the query. The query is then converted to an instruction and passed to
' ExecuteQueryAction as a SqlStm.
Imports System.Runtime.CompilerServices
Imports System.Data
Imports Sydadex.Sql

''' <summary>
''' Conjunto de métodos de ampliación que se utilizan para crear o manipular queries
''' </summary>
Public Module ExtensionesDeSydadexConsulta

    ''' <summary>
    ''' Devuelve el sql que genera el query
    ''' </summary>
    <Extension()>
    Public Function SQL(Query As ISydadexConsulta) As String
        ' If the text cannot be turned into an instruction, the result is Nothing. Single throws
        ' when the instruction yields zero statements or more than one.
        Dim instr = Query.SydadexSql.TryToInstruction
        If instr Is Nothing Then Return Nothing
        Return instr.SentenciasSQL(Nothing).Single
    End Function

    <Extension()>
    Public Function Tags(consulta As ISydadexConsulta) As StringDictionary(Of Object)

        Dim instr = TryCast(consulta, IInstruccion)
        ' A query that is not an instruction, or has no tags, gets a new empty dictionary on each
        ' call, so entries added to it are not kept.
        If instr?.Tags IsNot Nothing Then Return instr.Tags
        Return New StringDictionary(Of Object)

    End Function

    <Extension()>
    Public Function GetSydadexColumn(consulta As ISydadexConsulta, dc As DataColumn) As ISydadexColumn

        If dc Is Nothing Then Return Nothing
        Return consulta.Columns.Where(Function(c) c.Alias.EsIgualA(dc.ColumnName)).FirstOrDefault

    End Function

    ''' <summary>
    ''' Si query es una instruccíon la devuelve. Sino intenidar parsear el Query.SydadexSql() y devuelve 
    ''' el primer elemento instruccion
    ''' </summary>
    <Extension()>
    Public Function ToInstruction(query As ISydadexConsulta) As IInstruccion
        If TypeOf query Is IInstruccion Then
            Return CType(query, IInstruccion)
        Else
            Return query.SydadexSql.ParseSingleSentence(Nothing, Nothing)
        End If
    End Function
    <Extension()>
    Public Function Execute(Query As ISydadexConsulta, engine As EngineContext) As DataTable
        Query = engine.ApplyValues(Query).Cast(Of ISydadexConsulta)
        ' The CType throws if the instruction is not a SqlStm.
        Return ExecuteQueryAction.Execute(CType(Query.ToInstruction, SqlStm), engine, Nothing)
    End Function
    <Extension()>
    Public Function ToExpressionDictionary(query As ISydadexConsulta, engine As EngineContext) As ExpressionDictionary
        If query Is Nothing Then Return Nothing
        Dim dt = query.Execute(engine)
        ' An empty result still gives a dictionary, built from a new unfilled row of the same
        ' table instead of Nothing.
        If dt.Rows.Count > 0 Then
            Return dt.Rows(0).ToExpressionDictionary
        Else
            Return dt.NewRow.ToExpressionDictionary
        End If
    End Function

    <Extension()>
    Public Function ActualConnection(query As ISydadexConsulta, engine As ISharedContext) As IDataSource
        If query Is Nothing Then Return Nothing
        ' The query's own catalog comes first. For catalog queries the engine's catalog comes
        ' next, and the engine connection is the fallback.
        If query.Catalog IsNot Nothing Then Return query.Catalog.DataSource
        If query.IsCatalogQuery Then
            If query.Catalog IsNot Nothing Then Return query.Catalog.DataSource
            If engine.Catalog IsNot Nothing Then Return engine.Catalog.DataSource
        End If
        Return engine.Connection
    End Function

End Module
