Namespace Recursos

    ''' <summary>
    ''' Proveedores de acceso a datos
    ''' </summary>
    ''' <remarks>El orden influye eb el listado que se presenta. A partir de V4
    ''' solo se debe usar SqlClient</remarks>
    Public Enum TiposProveedor
        ''' <summary>
        ''' SqlClient has value 0, so it is what an unset provider field holds.
        ''' </summary>
        SqlClient
        OleDB
        ODBC
    End Enum

    ''' <summary>
    ''' Tipos de autentificación: windows o de otro tipo
    ''' </summary>
    Public Enum TiposAutentificacion
        Windows
        Otro
    End Enum

End Namespace
