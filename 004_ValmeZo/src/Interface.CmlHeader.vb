Imports Sydadex.Sql

''' <summary>
''' Header shared by components. Query variables live in DataContextVariables, apart from the two
''' expression dictionaries.
''' </summary>
Public Interface ICmlHeader
    ''' <summary>
    ''' Localización
    ''' </summary>
    Property Route As RouteString

    ''' <summary>
    ''' Colección variables del componente
    ''' </summary>
    Property Variables As ExpressionDictionary

    ''' <summary>
    ''' Same type as Variables but kept as its own dictionary.
    ''' </summary>
    Property OptionalVariables As ExpressionDictionary


    ''' <summary>
    ''' Colección de variables que son consultas. Se tuvieron que separar porque se alojan dentro del apartado "Datacontext" del reporte
    ''' </summary>
    Property DataContextVariables As IEnumerable(Of ISydadexConsulta)

    ''' <summary>
    ''' Colección de elementos usados en la gestión de permisos
    ''' </summary>
    ''' <value>Lista de grupos de usuarios de Windows que tienen en su seguridad este componente activado</value>
    Property Auth As List(Of Authorization)

    ''' <summary>
    ''' Identifica dónde viven los ficheros de componente. Hay tres valores posibles:
    ''' <list type="bullet">
    ''' <item>
    ''' <description>Base.Los almacena en la base de datos</description>
    ''' </item>
    ''' <item>
    ''' <description>App_Data. <see cref="Base"/></description>
    ''' </item>
    ''' </list>
    ''' </summary>
    Property Template As ComponentsLocation

    ''' <summary>
    ''' Two independent flags. Nothing in this contract stops both being True.
    ''' </summary>
    Property IsWebDirectory As Boolean
    Property IsResourcesDirectory As Boolean


    ''' <summary>
    ''' Enlace con el componente raíz:no lo conocen nunca todos los hijos porque no están cargados
    ''' </summary>
    Property IsRoot As Boolean


End Interface
