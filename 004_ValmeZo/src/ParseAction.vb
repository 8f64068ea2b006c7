' Turns Sydadex SQL text into instructions. The engine's replacements are applied to the text
' first, and the replaced text is stored in SydadexSQL. Parse sets the private input through an
' object initializer and runs the action with Get.
Imports Sydadex.Sql

Public Class ParseAction
    Inherits EngineAction(Of IEnumerable(Of IInstruccion))

    Public Sub New()

    End Sub

    Private Property SydadexSqlToParse As String

    Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)
        ' Replacements are applied before parsing, so placeholders are resolved in the text that
        ' is parsed and logged.
        Me.SydadexSQL = SydadexSqlToParse.ApplyReplacements(engine)

        Try
            Me.Result = Me.SydadexSQL.ToInstructions
        Catch ex As Exception
            ' The logged text is the version after replacements, not the raw input.
            logger.WriteLine(String.Format(Language.Literals.ErrorParsingThisSentenceColonParameter, Me.SydadexSQL), MessageStyleEnum.Error)

            Throw
        End Try
    End Sub

    Public Shared Function Parse(sydadexSql As String, engine As EngineContext) As IEnumerable(Of IInstruccion)
        Return New ParseAction With {.SydadexSqlToParse = sydadexSql}.Get(engine)
    End Function

    Public Shared Function ParseSingle(sydadexSql As String, engine As EngineContext) As IInstruccion
        ' Single throws unless parsing yields exactly one instruction.
        Return Parse(sydadexSql, engine).Single
    End Function
End Class
