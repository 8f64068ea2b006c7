''' <summary>
''' Anything that can return its query as a Sydadex SQL string.
''' </summary>
Public Interface ISydadexSqlStringQuery

    Function SydadexSql() As String

End Interface
