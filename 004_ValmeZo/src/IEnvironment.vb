Imports Sydadex.Sql

''' <summary>
''' Replacements is a mutable List, so callers can add or remove entries directly.
''' </summary>
<SDL("ENVIROMENT")>
Public Interface IEnvironment

#Region "Properties"

    ''' <summary>
    ''' Nombre Identificativo del entorno
    ''' </summary>
    Property Name() As String

    ''' <summary>
    ''' Colección de reemplazos a aplicar en un entorno.
    ''' </summary>
    Property Replacements As List(Of IReplacement)

    ''' <summary>
    ''' Fuente de datos del entorno. Suele hacer referencia a fuentes definidas en la conexión de proyecto
    ''' </summary>
    Property Datasource As IDataSource

    Property BackgroundColor As NamedColor

#End Region

End Interface
