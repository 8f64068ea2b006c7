Imports Sydadex.Sql
<SDL("TO DO")>
<Category("Obsoleto")>
Public Class ToDoAction
    Inherits EngineAction

    Public Property Name As String

    ''' <summary>
    ''' The body is empty, so running this step neither changes the engine context nor writes to the
    ''' log.
    ''' </summary>
    Protected Overrides Sub Invoke(ByVal jobEngine As EngineContext, ByVal logger As SydadexLogger)
    End Sub
End Class
