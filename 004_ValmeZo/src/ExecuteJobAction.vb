Imports Sydadex.Sql
Imports ValmeZo.Language

''' <summary>
''' Ejecuta un archivo de trabajo
''' </summary>
<SDL("EXECUTE JOB")>
<Category("Ejecución")>
Public Class ExecuteJobAction
    Inherits EngineAction
    Implements IBackableAction

    ''' <summary>
    ''' Set here to match DefaultValue(True). The default is not serialized, so a loaded job
    ''' that omits it still gets True.
    ''' </summary>
    Public Sub New()
        Me.BackupEnabled = True
    End Sub
    ''' <summary>
    ''' Determina si las tablas que serán objetivo de acciones posteriores serán previamente copiadas y respaldadas.
    ''' </summary>
    <DontSerializeDefaultValue>
    <DefaultValue(True)>
    Public Property BackupEnabled As Boolean Implements IBackableAction.BackupEnabled

    ''' <summary>
    ''' Job a ejecutar
    ''' </summary>
    Public Property File As IO.FileInfo

    Protected Overrides Sub Invoke(ByVal jobEngine As EngineContext, ByVal logger As SydadexLogger)
        SubActions.Execute(jobEngine)
    End Sub

    Public Overrides Function ToString() As String
        Return String.Format(Literals.ExecuteParameterBetweenQuotes, Me.File.Name)
    End Function
    ''' <summary>
    ''' The job file becomes the single sub-action that Invoke runs.
    ''' </summary>
    Protected Overrides Iterator Function CreateActions() As IEnumerable(Of EngineAction)
        Yield File.ToEngineAction
    End Function
End Class
