Public Interface ILocation

    Function Exists() As Boolean

    Sub Delete()

    ''' <summary>
    ''' Shared by files and directories. The parent is always a directory location.
    ''' </summary>
    Function ParentDirectory() As IDirectoryLocation

    Property Path As String
    ReadOnly Property Uri As Uri
    Function Name() As String
    ReadOnly Property Localizator As String
End Interface
