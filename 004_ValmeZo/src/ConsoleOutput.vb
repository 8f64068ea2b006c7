''' <summary>
''' Writes lines to the console, errors in red, warnings in yellow and successes in green.
''' </summary>
Public MustInherit Class ConsoleOutput
    Implements IStatic

    ''' <summary>
    ''' The private constructor keeps the class from being created or inherited outside it, so only
    ''' its shared members are used.
    ''' </summary>
    Private Sub New()
    End Sub

    Public Shared Sub WriteLine(text As String)
        Console.WriteLine(text)
    End Sub

    Private Shared Sub WriteLine(text As String, color As ConsoleColor)
        ' The previous colour is saved and restored in Finally, so a failing write does not leave
        ' later console output coloured.
        Dim previous = Console.ForegroundColor
        Console.ForegroundColor = color
        Try
            Console.WriteLine(text)
        Finally
            Console.ForegroundColor = previous
        End Try
    End Sub

    Public Shared Sub WriteLineError(text As String)
        WriteLine(text, ConsoleColor.Red)
    End Sub

    Public Shared Sub WriteLineError(ex As Exception)
        ' ToString gives the exception's type, message and stack trace, with any inner exceptions.
        WriteLineError(ex.ToString)
    End Sub

    Public Shared Sub WriteLineYellow(text As String)
        WriteLine(text, ConsoleColor.Yellow)
    End Sub

    Public Shared Sub WriteLineGreen(text As String)
        WriteLine(text, ConsoleColor.Green)
    End Sub
End Class
