''' <summary>
''' Base for file and directory locations: existence, deletion and parent directory.
''' </summary>
Public Interface ILocation

    Function Exists() As Boolean

    Sub Delete()

    Function ParentDirectory() As IDirectoryLocation

    ReadOnly Property Localizator As String
End Interface
