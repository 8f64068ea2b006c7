''' <summary>
''' Holds a user name and a password, both settable strings, for a drive.
''' </summary>
Public Interface IDriveCredentials
    Property User As String
    Property Password As String
End Interface
