Public Interface IDirectoryInfo
    Sub Delete()
    Function Exists() As Boolean
    ReadOnly Property Drive As IDrive
End Interface
