' Two query data-input enumerations; ModosDataInput numbers its modes 0 to 2 and fixes Desconocido
' at 9.
Namespace Consultas
    Public Enum ModosDataInput
        Libre
        Combo
        Popup
        Desconocido = 9
    End Enum
    Public Enum TiposDataInput
        Libre
        LovObjeto
        LovLibre
        LovObjetoPk
        PopupObjeto
    End Enum
End Namespace
