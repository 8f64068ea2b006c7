''' <summary>
''' The descriptive fields that site authors and categories share.
''' </summary>
Public Interface IMetaDato
    Property Description As String
    Property Title As String
    Property Name As String
    Property Url As String
    Property Image As String
    Property Code As String
End Interface
