' Locates a directory on a server as a base ServerUri plus a relative Path, from which the full
' Uri, the localizator string and the directory name are derived. Data may carry a
' SydadexServerDrive instead of ServerUri; Initialize moves the drive's Url into ServerUri and
' clears the drive, so it must run before any derived member is read.
Imports Sydadex.Sql

<SDL("SYDADEX SERVER DIRECTORY LOCATION", SerializationModes.OnlyProperties)>
<Obsolete("BORRAR PRONTO")>
Public Class SydadexServerDirectoryLocation
  Implements IDirectoryLocation
  Implements IInitialize

  Public Property ServerUri As Uri
  Public Property SydadexServerDrive As SydadexServerDrive
  Public Property Path As String

#Region "IDirectoryInfo"
  <NoSerialize>
  Public ReadOnly Property Uri As Uri
    Get
      Return PathUri
    End Get
  End Property
  <NoSerialize>
  Public ReadOnly Property PathUri As Uri
    Get
      Dim suri = ServerUri
      If suri Is Nothing Then Return Nothing
      ' Nothing when no ServerUri is set; Uri, Localizator, Name and DirectoryName all rest on
      ' this value and so also return Nothing then.
      Return suri.CombineUrl(Path)
    End Get
  End Property
  <NoSerialize>
  Protected ReadOnly Property Name As String
    Get
      Dim pathuri = Me.PathUri
      If pathuri Is Nothing Then Return Nothing
      ' Last segment of PathUri, computed the same way as DirectoryName.
      Return pathuri.GetFilename
    End Get
  End Property

#Region "'Compatibilidad hacia atrás"
  Public ReadOnly Property Localizator As String Implements IDirectoryLocation.Localizator
    Get
      ' The null-conditional keeps a missing ServerUri from throwing.
      Return Uri?.AbsoluteUri
    End Get
  End Property
  Public ReadOnly Property DirectoryName As String Implements IDirectoryLocation.DirectoryName
    Get
      Dim pathuri = Me.PathUri
      If pathuri Is Nothing Then Return Nothing
      Return pathuri.GetFilename
    End Get
  End Property

  Public Function ParentDirectory() As IDirectoryLocation Implements IDirectoryLocation.ParentDirectory
    Throw New NotImplementedException
  End Function
#End Region
#End Region

  Public Sub New()
  End Sub

  Public Sub Delete() Implements IDirectoryLocation.Delete
    Throw New NotImplementedException
  End Sub

  Public Function Exists() As Boolean Implements IDirectoryLocation.Exists
    Throw New NotImplementedException
  End Function

  Public Sub Create() Implements IDirectoryLocation.Create
    Throw New NotImplementedException
  End Sub

  Public Function Combine(filePath As String) As IFileLocation Implements IDirectoryLocation.Combine
    Throw New NotImplementedException
  End Function

  Public Function CombineDirectory(directoryPath As String) As IDirectoryLocation Implements IDirectoryLocation.CombineDirectory
    Throw New NotImplementedException
  End Function
  <Obsolete("Actualmente lo hace el cliente desde la raiz, lo ideal sería que el servidor devolviera los ficheros desde la ruta proporcionada")>
  Public Function GetFiles(pattern As String, mode As IO.SearchOption) As IEnumerable(Of IFileLocation) Implements IDirectoryLocation.GetFiles
    Throw New NotImplementedException
  End Function

  Public Function GetDirectories() As IEnumerable(Of IDirectoryLocation) Implements IDirectoryLocation.GetDirectories
    Throw New NotImplementedException
  End Function

  Public Function GenerateAccessiblePath() As AccessiblePath Implements IDirectoryLocation.GenerateAccessiblePath
    Throw New NotImplementedException
  End Function

  Public ReadOnly Property Drive As IDrive Implements IDirectoryLocation.Drive
    Get
      ' Returns Nothing once Initialize has run on an instance that had a drive, since Initialize
      ' clears it.
      Return Me.SydadexServerDrive
    End Get
  End Property

  Public Sub Initialize() Implements IInitialize.Initialize
    If SydadexServerDrive IsNot Nothing Then
      ' ServerUri is overwritten even if already set, and the drive is dropped, so this step runs
      ' only once per drive.
      ServerUri = SydadexServerDrive.Url
      Me.SydadexServerDrive = Nothing
    End If
  End Sub
End Class
