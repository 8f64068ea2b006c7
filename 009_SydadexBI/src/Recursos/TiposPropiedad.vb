Namespace Recursos

    ''' <summary>
    ''' El tipo de datos y, por tanto, la forma de edición que permite la propiedad
    ''' </summary>
    ''' <remarks>Las propiedades cuyos nombres contienen ###, que en runtime serán sustituidos por
    ''' números, son editadas como si fueran texto o color</remarks>
    Public Enum TiposPropiedad
        ''' <summary>
        ''' Members number from 0 in this order, so reordering changes each kind's value.
        ''' </summary>
        Entero
        Booleano
        Texto
        Color
        Fuente
        NumeroDecimal
        Enumeracion
    End Enum

End Namespace
