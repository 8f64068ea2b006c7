Imports Sydadex.Sql


Public Class CreateSchemaIfNotExists : Inherits EngineAction

    ''' <summary>
    ''' The constructor does not set Connection; it must be assigned before the action runs.
    ''' </summary>
    Public Property Connection As IDataSource

    Private ReadOnly SchemaName As String


    Public Sub New(schemaName As String)
        Me.SchemaName = schemaName
    End Sub

    Protected Overrides Sub Invoke(engine As EngineContext, ByVal logger As SydadexLogger)
        Dim cs As String = "CREATE SCHEMA IF NOT EXISTS " & SchemaName.EncorchetaSiToca
        Connection.ExecuteNonQuerySydadexSql(cs, engine)
    End Sub

    ''' <summary>
    ''' Returns a <see cref="System.String" /> that represents this instance.
    ''' </summary>
    ''' <returns>
    ''' A <see cref="System.String" /> that represents this instance.
    ''' </returns>
    Public Overrides Function ToString() As String
        ' The schema name is shown unprocessed, so this text can differ from the statement
        ' actually executed.
        Return "CREATE SCHEMA IF NOT EXISTS " & SchemaName
    End Function

End Class
