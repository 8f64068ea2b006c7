Imports System.IO
Imports ValmeZo

Public Enum ActiveDirectoryGroupType
    Computer
    Group
    OrganizationalUnit
    Undefined
End Enum
''' <summary>
''' Implementers build the attachment's content as a Stream from the given EngineContext.
''' </summary>
Public Interface IActionAttachment
    Function Stream(ByVal job As EngineContext) As Stream
End Interface
Public Enum ImageInfoTypes
    Image
    Html
End Enum
