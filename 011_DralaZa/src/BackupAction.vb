' Backs up each database on a connection whose name matches DatabasePattern, with one
' BackupDatabaseAction per match. CreateActions builds those sub-actions from Databases. Invoke
' checks for an output directory, logs the settings and runs each sub-action in turn. When
' OutDirectory is not set, the output directory is the engine's backup directory plus the machine
' name and instance name. Databases and ActualOutputDirectory read Connection directly, so they
' need it set even though ActualConnection falls back to the engine's connection.
Imports System.IO
Imports ValmeZo
Imports Sydadex.Sql

<SDL("BACKUP")>
<Category("Sql Server")>
Public Class BackupAction
    Inherits EngineAction
    Implements IBackableAction

    Public Property BackupEnabled As Boolean = True Implements IBackableAction.BackupEnabled

    'Override for connection Engine
    Public Property Connection As IDataSource

    'recibe *, AdventureWorks, Tienda%, (e incluso !Tienda) Etr Null/WhiteSpaces = *
    Public Property DatabasePattern As String = "*"

    Public Property BakLocation As IDirectoryLocation

    Public Property ZipFiles As Boolean = True

    Public Property Rotation As RotationDefinition

    ''' <summary>
    ''' Falls back to the engine's BakLocation, and returns Nothing when engine is Nothing.
    ''' </summary>
    Function ActualBakLocation(ByVal engine As EngineContext) As IDirectoryLocation
        If BakLocation IsNot Nothing Then
            Return BakLocation
        Else
            Return engine?.BakLocation
        End If
    End Function

    Function ActualOutputDirectory(ByVal engine As EngineContext) As DirectoryInfo
        If OutDirectory Is Nothing Then
            ' Keeps only the text before the first "#", e.g. "SQL01#2" gives "SQL01"; a name with
            ' no "#" is used whole.
            Dim instanceName = Me.Connection.InstanceName.Split("#").First
            Return engine.BakDirectory.
            CombineDirectory(Me.Connection.MachineName).
            CombineDirectory(instanceName)
        Else
            Return OutDirectory
        End If
    End Function

    ''' <summary>
    ''' As the default property, backup(engine) yields the action's own Connection or, if that is
    ''' Nothing, the engine's.
    ''' </summary>
    Default Public ReadOnly Property ActualConnection(engine As EngineContext) As IDataSource
        Get
            Return If(Me.Connection, engine.Connection)
        End Get
    End Property

    Protected Overrides Sub Invoke(ByVal engine As EngineContext, logger As SydadexLogger)
        ' The directory is worked out again on the next line, so both calls must give the same
        ' result.
        If ActualOutputDirectory(engine) Is Nothing Then
            Throw New QueryException(Language.Literals.BakDirectoryNotSpecified, Nothing)
        End If
        logger.WriteLine(Language.Literals.BackupStartsAtColon & " " & ActualOutputDirectory(engine).FullName)
        logger.WriteLine(Language.Literals.ServerNameColon & " " & ActualConnection(engine).ServerName)
        logger.WriteLine(Language.Literals.DataBasePatternBetweenParenthesesColon & " " & Me.DatabasePattern)
        logger.WriteLine(Language.Literals.DatabaseColon & " " & String.Join(", ", Me.Databases))
        ' With no Rotation set, the null-conditional logs only the label.
        logger.WriteLine(Language.Literals.RotationSchemeColon & " " & Me.Rotation?.SydadexSerialize.EnUnaLinea)
        ' Casting to BackupDatabaseAction requires every sub-action to be one, which CreateActions
        ' guarantees.
        For Each action As BackupDatabaseAction In Me.SubActions
            action.Execute(engine)
        Next
    End Sub

    Friend Function Databases() As IEnumerable(Of String)
        ' Supports the wildcard forms described on DatabasePattern.
        Return Me.Connection.Databases _
            .Where(Function(db) db.MatchWildCards(Me.DatabasePattern))
    End Function

    Protected Overrides Function CreateActions() As IEnumerable(Of EngineAction)
        Return Me.Databases _
            .Select(Function(db) New BackupDatabaseAction(Me, db)) _
            .ToList
    End Function

    ''' <summary>
    ''' When set, replaces the directory derived from machine and instance name.
    ''' </summary>
    <NoSerialize>
    Public Property OutDirectory As DirectoryInfo

    Public Overrides Function ToString() As String
        ' Falls back to the base text when Connection is Nothing or formatting throws.
        Try
            Return String.Format(Language.Literals.ServerBackupParameterBetweenParentheses, Me.Connection.ServerName)
        Catch ex As Exception
            Return MyBase.ToString
        End Try
    End Function

End Class
