Imports Sydadex.Sql

''' <summary>
''' Mutable settings object whose only behavior is Save; every property is read and written through
''' IServerConfiguration.
''' </summary>
Public Class ServerConfiguration
    Implements IServerConfiguration

    Public Property ServerName As String Implements IServerConfiguration.ServerName
    Public Property InstallDirectory As IO.DirectoryInfo Implements IServerConfiguration.InstallDirectory
    Public Property Bindings As IEnumerable(Of BindingConfiguration) Implements IServerConfiguration.Bindings
    Public Property ServerAddress As Uri Implements IServerConfiguration.ServerAddress

    Public Property LogDataBase As IDataSource Implements IServerConfiguration.LogDataBase
    ''' <summary>
    ''' Independent of LogDataBase; nothing here checks that a database is set when logging is on.
    ''' </summary>
    Public Property IsLogEnabled As Boolean Implements IServerConfiguration.IsLogEnabled
    Public Property UseHttpsRedirection As Boolean Implements IServerConfiguration.UseHttpsRedirection
    Public Sub Save()
        ' Stored under the IServerConfiguration type rather than the concrete class, at the
        ' location held by Files.ServerConfiguration.
        Files.ServerConfiguration.SaveObject(Of IServerConfiguration)(Me)
    End Sub

    Public Property GoogleAuthKeys As GoogleAuthKeys Implements IServerConfiguration.GoogleAuthKeys

End Class
