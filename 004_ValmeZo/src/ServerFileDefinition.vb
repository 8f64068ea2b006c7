' Base for catalog and report definitions arranged in a tree: an instance built from a directory
' has no Location and acts as a folder, while one built from a file keeps its location and file
' name. Paths are built by walking up Parent, which the subclasses' Items setters assign.
' Initialize swaps a SydadexServerLocation for the location derived from its InvariantAddress.
Imports Sydadex.Sql

Public MustInherit Class ServerFileDefinition
  Implements IFileDefinition
  Implements IInitialize

  Public Property Name As String Implements INameable.Name
  Public Property Guid As String Implements IFileDefinition.Guid
  Public Property FileName As String Implements IFileDefinition.FileName
  Public Property Location As IReadableFileLocation Implements IFileDefinition.Location

  Public ReadOnly Property PathName As String Implements IGenericPath(Of String, ServerFileDefinition).PathName
    Get
      If Me.IsDirectory Then
        Return Me.Name
      Else
        Return Me.FileName
      End If
    End Get
  End Property

  Public ReadOnly Property FullPath As String Implements IGenericPath(Of String, ServerFileDefinition).FullPath
    Get
      ' A parent with an empty PathName ends the walk, so a nameless root folder is left out: a
      ' file a.rep under it yields a.rep, while under a folder Ventas it yields Ventas/a.rep.
      If Parent Is Nothing OrElse Parent.PathName.IsNullOrempty Then
        Return PathName
      Else
        Return Parent.FullPath + "/" + PathName
      End If
    End Get
  End Property
  Public ReadOnly Property NameWithoutOrderString As String Implements ILocalChildrenable(Of ServerFileDefinition).NameWithoutOrderString
    Get
      Dim n As String = Name
      If n Is Nothing Then Return Nothing
      Return n.QuitarNomenclaturaDeOrden()
    End Get
  End Property

  Public Overridable ReadOnly Property IsReadOnly As Boolean Implements IDocumentLocation.IsReadOnly
    Get
      If TypeOf Location Is IFileLocation Then
        Return CType(Location, IFileLocation).IsReadOnly
      Else
        Return True
      End If
    End Get
  End Property

  <NoSerialize>
  Public Property Parent As ServerFileDefinition Implements ILocalChildrenable(Of ServerFileDefinition).Parent


  ''' <summary>
  ''' A definition made from a directory has no Location; one made from a file has.
  ''' </summary>
  Public ReadOnly Property IsDirectory As Boolean
    Get
      Return Location Is Nothing
    End Get
  End Property
#Region "Constructors"

  Public Sub New()
  End Sub

  Public Sub New(dir As IDirectoryLocation)
    Me.Name = dir.DirectoryName
  End Sub


  Public Sub New(file As IReadableFileLocation)
    Me.Location = file
    Me.FileName = file.FileName
  End Sub
  Public Sub New(file As IReadableFileLocation, directory As IDirectoryLocation)
    Me.New(file)
  End Sub

#End Region

  Public Function ReadAllText() As String
    ' Location is Nothing on directory definitions, so this call is only for file-based ones.
    Return Location.ReadAllText
  End Function

  Public Sub Initialize() Implements IInitialize.Initialize
    If TypeOf Location Is SydadexServerLocation Then
      Location = CType(Location, SydadexServerLocation).InvariantAddress.ToUriLocation
    End If
  End Sub
End Class
