Imports Sydadex.Sql

''' <summary>
''' CubeItems is a List and each item has its own Subitems, so items form a tree. Filters exist
''' twice: as a query in Predicates and as a list in CubePredicates.
''' </summary>
<SDL("CUBE")>
Public Interface ICube
    ''' <summary>
    ''' Identificador único para un cubo
    ''' </summary>
    Property Guid() As String

    ''' <summary>
    ''' Localización de los metadatos utilizados por el asistente para generar el cubo
    ''' </summary>
    Property SourceCatalogLocation() As FileLocation

    ''' <summary>
    ''' conexión en la que están los datos del cubo
    ''' </summary>
    Property Connection As IDataSource

    ''' <summary>
    ''' Elementos que componen el cubo (Ahora mismo tablas)
    ''' </summary>
    Property CubeItems() As List(Of ICubeItem)

    ''' <summary>
    ''' Filtros a aplicar sobre el cubo
    ''' </summary>
    Property Predicates() As ISydadexConsulta

    Property CubePredicates() As IEnumerable(Of IQueryPredicateBase)

    Property SourceCatalog As ICommonCatalog
    ReadOnly Property DataBaseSchema As String
    ReadOnly Property Name As String
    Property CubeLocation As FileLocation
    ReadOnly Property SydadexSqlSentence As String
    Function AtomicQueries() As IEnumerable(Of IAtomicQuery)
    Function FullJoinQuery() As ISydadexConsulta
    Sub Save()
    Sub Delete()
    ReadOnly Property IsSydadexServerSource As Boolean
End Interface
