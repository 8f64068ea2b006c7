Imports Sydadex.Sql

Public Enum SydadexAuthenticationMode
    ''' <summary>
    ''' None is 0, the value an unset mode holds.
    ''' </summary>
    None
    Windows
    Google
End Enum
