' Runs user-written code as a series of engine actions, optionally on its own connection.
' CreateActions parses Code into instructions and turns each one into an action. Invoke runs them
' in order and adds each query's DataTable to Tables. ChangeSydadexSql replaces the code and then
' calls ForgetSubActions.
Imports Sydadex.Sql
Imports System.Collections.ObjectModel

Public Class ExecuteSydadexSqlCodeAction
    Inherits EngineAction

    ''' <summary>
    ''' Código SydadexSql escrito por el usuario
    ''' </summary>
    Public Property Code As SqlString

    ''' <summary>
    ''' Conexión
    ''' </summary>
    Public Property Connection As IDataSource

    ''' <summary>
    ''' Descripción
    ''' </summary>
    Public Property Description As String

    ''' <summary>
    ''' Tablas devueltas por el código
    ''' </summary>
    Public ReadOnly Tables As New ObservableCollection(Of DataTable)


    Public Sub New(code As String, Optional conn As IDataSource = Nothing)
        Me.Code = code
        Me.Connection = conn
    End Sub
    Public Sub New(code As SqlString, Optional conn As IDataSource = Nothing)
        Me.Code = code
        Me.Connection = conn
    End Sub

    'Tables
    Protected Overrides Sub Invoke(ByVal engine As EngineContext, ByVal logger As SydadexLogger)
        ' The engine's connection is swapped only while this code runs and is restored in Finally,
        ' even when an action throws.
        Dim originConnection = engine.Connection
        If Connection IsNot Nothing Then
            engine.Connection = Connection
        End If
        Try
            For Each instruction In SubActions()
                ' Query actions go through ExecuteQueryAction.ExecuteQuery so that their result
                ' table can be added to Tables, which is only ever appended to here; other actions
                ' run normally.
                If TypeOf instruction Is ExecuteQueryAction Then
                    Dim dt = ExecuteQueryAction.ExecuteQuery(instruction, engine)
                    Tables.Add(dt)
                Else
                    instruction.Execute(engine)
                End If
            Next
        Finally
            engine.Connection = originConnection
        End Try
    End Sub
    Protected Overridable Function ParseCode() As IEnumerable(Of IInstruccion)
        Return Code.ToInstructions
    End Function
    Public Sub ChangeSydadexSql(newSydadexSql As String)
        Code = newSydadexSql
        ForgetSubActions()
    End Sub

    Public Overrides Function ToString() As String
        ' Falls back to the base text when no description is set.
        If Description.IsNullOrEmpty Then
            Return MyBase.ToString
        Else
            Return Description
        End If
    End Function

    Protected Overrides Iterator Function CreateActions() As IEnumerable(Of EngineAction)
        Dim instructions = ParseCode()
        ' A null parse result yields no actions, so Invoke then runs nothing.
        If instructions IsNot Nothing Then
            For Each instruction In instructions
                ' Instructions that map directly to an engine action are used as that action. The
                ' rest are wrapped as query or instruction actions, testing for queries first, as
                ' ExecuteInstructionAction does.
                If instruction.IsAction(Of EngineAction)() Then
                    Yield instruction.ToAction(Of EngineAction)()
                Else
                    If TypeOf instruction Is IQueryInstruction Then
                        Yield New ExecuteQueryAction(instruction)
                    Else
                        Yield New ExecuteInstructionAction(instruction)
                    End If
                End If
            Next
        End If
    End Function

End Class
