' Drops a view if it exists by running DROP VIEW IF EXISTS with the view's full name on the
' action's Connection. The shared DropView overloads build the action and hand it to the engine,
' and Connection is read only when Invoke runs.
Imports Sydadex.Sql

Public Class DropViewIfExists : Inherits EngineAction

    Sub New(ByVal view As IIdentifier)
        Me.View = view
    End Sub

    Function DropSentence() As String
        Return $"DROP VIEW IF EXISTS {Me.View.FullName}"
    End Function

    Protected Overrides Sub Invoke(ByVal engine As EngineContext, ByVal logger As SydadexLogger)
        Connection.ExecuteNonQuerySydadexSql(DropSentence(), engine)
    End Sub

    Public Overrides Function ToString() As String
        Return DropSentence()
    End Function

    Public Shared Sub DropView(ByVal view As IIdentifier, ByVal engine As EngineContext)
        ' Passes Nothing as the connection, so Invoke calls ExecuteNonQuerySydadexSql on a Nothing
        ' Connection.
        DropView(view, Nothing, engine)
    End Sub

    Public Shared Sub DropView(ByVal view As IIdentifier, ByVal conn As IDataSource, ByVal engine As EngineContext)
        Dim action As New DropViewIfExists(view) With {.Connection = conn}

        engine.Execute(action)
    End Sub

    Private Property View As IIdentifier
    Private _Connection As IDataSource

    ''' <summary>
    ''' Plain backing-field property, so it can be set through an initializer after construction.
    ''' </summary>
    Public Property Connection As IDataSource
        Get
            Return _Connection
        End Get
        Set(value As IDataSource)
            _Connection = value
        End Set
    End Property
End Class
