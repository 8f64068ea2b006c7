' Enumerates the two measurer kinds, MedidorCircular and MedidorLineal.
Namespace Controles
Friend Enum TiposMedidor
    MedidorCircular
    MedidorLineal
End Enum
End Namespace
