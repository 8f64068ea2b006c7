''' <summary>
''' Posibles estilos de mesnaje basados en bootstrap alerts
''' </summary>
Public Enum MessageStyleEnum
    ''' <summary>
    ''' Important is 0, so an unset style is Important.
    ''' </summary>
    Important
    Informative
    Success
    [Error]

End Enum
