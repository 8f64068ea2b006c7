' Declares an interface whose implementers return a title string and a TipoHojaCatalogo value.
Namespace EditorCatalogos
Interface ucIHoja
    Function Titulo() As String
    Function TipoHoja() As TipoHojaCatalogo

End Interface
End Namespace
