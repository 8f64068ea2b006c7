''' <summary>
''' Describes a named file within a tree of ServerFileDefinition items, with a String path, a Guid,
''' a file name and a readable location.
''' </summary>
Public Interface IFileDefinition
    Inherits INameable
    Inherits IGenericPath(Of String, ServerFileDefinition)
    Inherits ILocalChildrenable(Of ServerFileDefinition)
    Inherits IDocumentLocation
    Property Guid As String
    Property FileName As String
    Property Location As IReadableFileLocation
End Interface
