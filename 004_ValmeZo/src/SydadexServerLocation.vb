' Identifies a file on a server by a single InvariantAddress, the only data the type holds.
' CatalogDefinition reads its file name and location from that address, and
' ServerFileDefinition.Initialize replaces such a location with the one
' InvariantAddress.ToUriLocation gives.
Imports Sydadex.Sql

<SDL("SYDADEX SERVER LOCATION", SerializationModes.OnlyProperties)>
<Obsolete("Es necesario implementar IFileLocation mientras se actualizan los servidores")>
Public Class SydadexServerLocation
  Implements IFileLocation

  ''' <summary>
  ''' Must be set before use: CatalogDefinition and ServerFileDefinition dereference it without a
  ''' Nothing check.
  ''' </summary>
  Public Property InvariantAddress As Uri

#Region "IFileLocation'Unsupported'Implementation"
  Public ReadOnly Property FileName As String Implements IFileLocation.FileName
    Get
      Throw New NotImplementedException
    End Get
  End Property

  Public ReadOnly Property IsReadOnly As Boolean Implements IFileLocation.IsReadOnly
    Get
      Throw New NotImplementedException
    End Get
  End Property

  Public ReadOnly Property Localizator As String Implements IFileLocation.Localizator
    Get
      Throw New NotImplementedException
    End Get
  End Property

  Public Function ReadAllBytes() As Byte() Implements IReadableFileLocation.ReadAllBytes
    Throw New NotImplementedException
  End Function

  Public Sub WriteBytes(bytes() As Byte) Implements IFileLocation.WriteBytes
    Throw New NotImplementedException
  End Sub

  Public Sub UpdateReadOnlyState() Implements IFileLocation.UpdateReadOnlyState
    Throw New NotImplementedException
  End Sub

  Public Function Exists() As Boolean Implements IFileLocation.Exists
    Throw New NotImplementedException
  End Function

  Public Sub Delete() Implements IFileLocation.Delete
    Throw New NotImplementedException
  End Sub

  Public Function ParentDirectory() As IDirectoryLocation Implements IFileLocation.ParentDirectory
    Throw New NotImplementedException
  End Function
#End Region
End Class
