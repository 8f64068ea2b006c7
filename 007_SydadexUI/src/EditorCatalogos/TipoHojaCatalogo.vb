' Enumerates the values Hoja, Editor and Jerarquia for the catalogue editor.
Namespace EditorCatalogos
Friend Enum TipoHojaCatalogo
    Hoja
    Editor
    Jerarquia
End Enum
End Namespace
