''' <summary>
''' Page fields shared by pages, inherited by ISection: name, title, description, URL, image and
''' code.
''' </summary>
Public Interface ICommonPageProperties
    Property Name As String
    Property Title As String
    Property Description As String
    Property Url As String
    Property Image As String
    Property Code As String
End Interface
