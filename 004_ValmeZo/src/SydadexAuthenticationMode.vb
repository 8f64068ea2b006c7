Imports Sydadex.Sql

Public Enum SydadexAuthenticationMode
    ''' <summary>
    ''' None is 0, the value an unset mode holds.
    ''' </summary>
    None
    Windows
    Google
    ''' <summary>
    ''' A site's own login form: the user of a request is the one its session cookie authenticated.
    ''' </summary>
    Form
End Enum
