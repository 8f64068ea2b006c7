' Holds a server's setup: name, install folder, bindings, address, log database, switches for
' logging and HTTPS redirection, and Google auth keys.
Imports System.IO
Imports Sydadex.Sql

Public Interface IServerConfiguration

    Property ServerName As String
    <SerializeAsString>
    Property InstallDirectory As DirectoryInfo
    Property Bindings As IEnumerable(Of BindingConfiguration)
    Property ServerAddress As Uri

    Property LogDataBase As IDataSource
    Property IsLogEnabled As Boolean
    Property UseHttpsRedirection As Boolean
    Property GoogleAuthKeys As GoogleAuthKeys
End Interface
