' Describes a report file or folder as a tree node, like CatalogDefinition, but takes Name from
' the file name rather than the file's text and can be writable through SaveUrl.
Imports Sydadex.Sql

Public Class ReportDefinition
  Inherits ServerFileDefinition
  Implements IReportDefinition

  Private _Items As IEnumerable(Of IReportDefinition)
  Public Property Items As IEnumerable(Of IReportDefinition) Implements ILocalCollectionGroup(Of ReportDefinition, IReportDefinition).Items
    Get
      Return _Items
    End Get
    Set(value As IEnumerable(Of IReportDefinition))
      ' Sets each child's Parent before storing; an item that is not a ServerFileDefinition makes
      ' the cast throw.
      value.EmptyIfNull.ForEach(Sub(rep) DirectCast(rep, ServerFileDefinition).Parent = Me)
      _Items = value
    End Set
  End Property
  Public Property SaveUrl As Uri Implements IReportDefinition.SaveUrl

  Public Overrides ReadOnly Property IsReadOnly As Boolean
    Get
      If TypeOf Location Is IFileLocation Then
        Return CType(Location, IFileLocation).IsReadOnly
      Else
        ' Non-file locations count as writable only when a SaveUrl is known, whereas the base
        ' class always reports them read-only.
        Return SaveUrl Is Nothing
      End If
    End Get
  End Property

#Region "Constructors"

  Public Sub New()
  End Sub
  <Obsolete("Borrar este constructor cuando todos los RegisteredServers se hayan migrado")>
  Public Sub New(reports As List(Of ReportDefinition))
    Me.Items = reports
  End Sub
  <Obsolete("Borrar este constructor cuando todos los RegisteredServers se hayan migrado")>
  Public Sub New(reportList As OldReportList)
    Me.Items = reportList.Reports?.Items
  End Sub

  Public Sub New(dir As IDirectoryLocation)
    MyBase.New(dir)
    Me.BuildItems(dir)
  End Sub

  Public Sub New(file As IReadableFileLocation)
    MyBase.New(file)
    Me.Name = file.FileNameWithoutExtension
  End Sub
  Public Sub New(file As IReadableFileLocation, directory As IDirectoryLocation)
    Me.New(file)
    ' Only Guid is read from the content; Name keeps the file name set by the chained constructor.
    Dim content = file.TryReadAllText
    If content.IsNotNullOrEmpty Then
      Me.Guid = content.TryReadProperty(Of String)("Guid")

    End If
  End Sub

#End Region

End Class
