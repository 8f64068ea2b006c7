' Describes a catalog file or a folder of catalogs as a tree node: folders hold children through
' Items, and each child points back through Parent. File-based instances take Name and Guid from
' properties in the file's text.
Imports Sydadex.Sql

<SerializationPriority(SerializationPriorities.High)>
Public Class CatalogDefinition
  Inherits ServerFileDefinition
  Implements ICatalogDefinition

  Private _Items As IEnumerable(Of ICatalogDefinition)
  Public Property Items As IEnumerable(Of ICatalogDefinition) Implements ILocalCollectionGroup(Of CatalogDefinition, ICatalogDefinition).Items
    Get
      Return _Items
    End Get
    Set(value As IEnumerable(Of ICatalogDefinition))
      ' Each child gets this instance as Parent before the collection is stored; an item that is
      ' not a ServerFileDefinition makes the DirectCast throw.
      value.EmptyIfNull.ForEach(Sub(cat) DirectCast(cat, ServerFileDefinition).Parent = Me)
      _Items = value
    End Set
  End Property

#Region "Constructors"

  Public Sub New()
  End Sub
  <Obsolete("Borrar este constructor cuando todos los RegisteredServers se hayan migrado")>
  Public Sub New(catalogs As List(Of CatalogDefinition))
    Me.Items = catalogs
  End Sub
  <Obsolete("Borrar este constructor cuando todos los RegisteredServers se hayan migrado")>
  Public Sub New(catalogList As OldCatalogList)
    Me.Items = catalogList.Catalogs?.Items
  End Sub
  Public Sub New(uri As SydadexServerLocation)
    Me.FileName = uri.InvariantAddress.GetFilename()
    Me.Location = uri.InvariantAddress.ToUriLocation
    ' Must follow the Location assignment, because the read goes through Location.
    RefreshNameAndGuid()
  End Sub

  Public Sub New(dir As IDirectoryLocation)
    MyBase.New(dir)
    Me.BuildItems(dir)
  End Sub

  Protected Sub New(file As IReadableFileLocation, readNameAndGuid As Boolean)
    MyBase.New(file)
    If readNameAndGuid Then
      RefreshNameAndGuid()
    End If

  End Sub

  Public Sub New(file As IReadableFileLocation)
    Me.New(file, True)
  End Sub
  Public Sub New(file As IReadableFileLocation, directory As IDirectoryLocation)
    MyBase.New(file, directory)
    RefreshNameAndGuid()
  End Sub

#End Region

  Private Sub RefreshNameAndGuid()
    ' A failed read yields Nothing and leaves Name and Guid as they were; otherwise both are
    ' overwritten, with Nothing as the fallback.
    Dim contenido As String = [Try](Function() [ReadAllText](), Nothing)
    If contenido.IsNotNullOrEmpty Then
      Me.Guid = contenido.TryReadProperty(Of String)("Guid", Nothing)
      Me.Name = contenido.TryReadProperty(Of String)("Name", Nothing)
    End If

  End Sub


End Class
