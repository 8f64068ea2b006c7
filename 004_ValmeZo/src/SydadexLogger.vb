' Collects log messages. Every public WriteLine overload funnels into the private one, which
' echoes to the console for console engines, writes the text to LogWriter when set, and appends to
' the observable Messages.
Imports System.Collections.ObjectModel
Imports Sydadex.Sql

Public Class SydadexLogger
    Public ReadOnly Property Messages As New ObservableCollection(Of LogMessage)
    Private ReadOnly _engine As EngineContext

    Sub New(engine As EngineContext)
        Me._engine = engine
    End Sub

    Public Property LogWriter As IO.TextWriter

    Public Sub WriteLine(ex As Exception)
        ' Only the exception's Message is logged, styled as an error.
        Me.WriteLine(ex.Message, MessageStyleEnum.Error)
    End Sub

    Public Sub WriteLine(text As String)
        Me.WriteLine(text, MessageStyleEnum.Informative)
    End Sub

    Public Sub WriteLine(text As String, style As MessageStyleEnum)
        Me.WriteLine(New LogMessage(text, style))
    End Sub

    Private Sub WriteLine(message As LogMessage)
        If Me._engine.IsConsole Then
            Me.WriteConsole(message)
        End If
        Me.LogWriter?.WriteLine(message.Text)
        Me.Messages.Add(message)
    End Sub

    Private Sub WriteConsole(message As LogMessage)
        ' The previous color is restored afterwards; styles other than these three print in the
        ' current color.
        Dim cbefore = Console.ForegroundColor
        If message.TextStyle = MessageStyleEnum.Informative Then
            Console.ForegroundColor = ConsoleColor.White
        ElseIf message.TextStyle = MessageStyleEnum.Error Then
            Console.ForegroundColor = ConsoleColor.Red
        ElseIf message.TextStyle = MessageStyleEnum.Success Then
            Console.ForegroundColor = ConsoleColor.Green
        End If
        Console.WriteLine(message.Text)
        Console.ForegroundColor = cbefore
    End Sub

    ''' <summary>
    ''' Writes to a new randomly named .log file in the given engine's log directory, waiting one
    ''' second first; nothing is written when there is no directory.
    ''' </summary>
    Public Sub WriteInTempFile(text As String, engine As EngineContext)
        Dim dir = engine.ActualLogDirectory
        If dir IsNot Nothing Then
            Threading.Thread.Sleep(1000)
            dir.Combine(Maths.CreateGuid(12) + ".log").WriteText(text)
        End If
    End Sub

End Class
