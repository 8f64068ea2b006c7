' Executes the file named by Name in one of two ways. A job file is deserialized into a single
' engine action, which becomes the sub-action that Invoke runs. Any other file has replacements
' applied to its text, is deserialized into instructions, and is run through an
' ExecuteSqlCodeAction.
Imports Sydadex.Sql

''' <summary>
''' Ejecuta un archivo
''' </summary>
<SDL("EXECUTE FILE")>
<Category("Ejecución")>
Public Class ExecuteFileAction
    Inherits EngineAction

    Public Sub New()
    End Sub

    Public Property Name As IO.FileInfo

    Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)
        If IsJob() Then
            SubActions.Execute(engine)
            Return
        End If
        ' A job file that does not exist fails IsJob and so reaches this check, which raises
        ' FileNotFoundException with the file name.
        If Not Name.Exists Then
            Throw New IO.FileNotFoundException(Name.ToString)
        End If
        Dim instructions = Name.ReadAllText.ApplyReplacements(engine).SydadexDeserialize(Of IEnumerable(Of IInstruccion))()
        Dim act As New ExecuteSqlCodeAction With {.Code = instructions}
        act.Execute(engine)
    End Sub

    Private Function IsJob() As Boolean
        Return Name.ExistsNow AndAlso Name.FileExtension = FileExtensions.job
    End Function

    Public Overrides Function ToString() As String
        Return Name.Name
    End Function

    Protected Overrides Iterator Function CreateActions() As IEnumerable(Of EngineAction)
        If IsJob() Then
            Yield Name.SydadexDeserialize(Of EngineAction)()
        End If
    End Function

End Class
